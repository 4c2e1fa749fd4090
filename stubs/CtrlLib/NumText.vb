' Stand-in for the CtrlLib control library (its NumText text box), which can't be had here.
' Only what FrmSearchBill's designer sets: a TextBox with ContentType, FocusColor, GetKeyPress,
' NextControl and TextChangeMessage. Behaviour kept to the obvious:
'  - FocusColor (when not Color.Empty) is the back colour while the box has the focus;
'  - Enter moves the focus to NextControl when one is set.
' ContentType (only TextType.All exists: any text), GetKeyPress and TextChangeMessage are only
' stored.
Imports System.Drawing
Imports System.Windows.Forms

Namespace CtrlLib

    Public Enum TextType
        All = 0
    End Enum

    Public Class NumText
        Inherits TextBox

        Private normalBackColor As Color = Color.Empty

        Public Property ContentType As TextType = TextType.All
        Public Property FocusColor As Color = Color.Empty
        Public Property GetKeyPress As Boolean
        Public Property NextControl As Control
        Public Property TextChangeMessage As String

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            If Not FocusColor.IsEmpty Then
                normalBackColor = BackColor
                BackColor = FocusColor
            End If
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            If Not normalBackColor.IsEmpty Then
                BackColor = normalBackColor
                normalBackColor = Color.Empty
            End If
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not e.Handled AndAlso e.KeyCode = Keys.Enter AndAlso NextControl IsNot Nothing Then
                NextControl.Focus()
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        End Sub

    End Class

End Namespace
