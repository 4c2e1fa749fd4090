' Stand-in for the Crystal Reports Windows Forms viewer (CrystalDecisions.Windows.Forms.
' CrystalReportViewer). It shows the ReportSource's RenderText() (see Engine.vb) in a read-only
' multiline text box that fills the control; ReportText gives what is shown. The text is made
' when ReportSource is set and again when the control is created on screen.
Imports System.Drawing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits Control

        Private ReadOnly box As New TextBox()
        Private source As Object

        Public Sub New()
            box.Multiline = True
            box.ReadOnly = True
            box.ScrollBars = ScrollBars.Both
            box.WordWrap = False
            box.Font = New Font(FontFamily.GenericMonospace, 9.0!)
            box.Dock = DockStyle.Fill
            Controls.Add(box)
        End Sub

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                ShowReport()
            End Set
        End Property

        ''' <summary>The text the viewer shows.</summary>
        Public ReadOnly Property ReportText As String
            Get
                Return box.Text
            End Get
        End Property

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            ShowReport()
        End Sub

        Private Sub ShowReport()
            Dim rpt As ReportDocument = TryCast(source, ReportDocument)
            If rpt IsNot Nothing Then
                box.Text = rpt.RenderText()
            ElseIf source Is Nothing Then
                box.Text = ""
            Else
                box.Text = source.ToString()
            End If
        End Sub
    End Class

End Namespace
