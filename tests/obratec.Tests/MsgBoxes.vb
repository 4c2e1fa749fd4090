Imports System.Reflection

''' <summary>
''' Answers the program's message boxes during a test. A timer on the test's thread finds each open
''' message box, records its text and closes it with the next answer given (Yes when none is left).
''' </summary>
Public Class MsgBoxes
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly answers As New Queue(Of DialogResult)
    Private WithEvents timer As New Timer With {.Interval = 50}

    Shared Sub New()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
    End Sub

    Public Sub New(ByVal ParamArray answers() As DialogResult)
        For Each a As DialogResult In answers
            Me.answers.Enqueue(a)
        Next
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name <> "MessageBoxForm" Then Continue For
            Dim textField As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Shown.Add(f.Text & ": " & CStr(textField.GetValue(f)))
            f.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.Yes)
        Next
    End Sub

    ''' <summary>
    ''' All the texts shown, one a line.
    ''' </summary>
    Public ReadOnly Property Text As String
        Get
            Return String.Join(vbLf, Shown)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub
End Class
