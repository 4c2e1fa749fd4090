<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True. On the finalizer path, other
        ' managed objects may already be finalized, so they are left alone. components stays
        ' Nothing when the designer adds nothing to it, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call must run on both paths and come last, so the form's own handle and child
        ' controls are freed after the component container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabTotBill As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents LabDayDue As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

    ''' <summary>
    ''' A field initializer of 0 means the count restarts with each new instance of this form.
    ''' </summary>
    Private m_ChildFormNumber As Integer = 0

    'string shown as advertisements on bottom of the form, add new advertisements below
    Dim ads() As String = {"Web Site Designing and Hosting", "Bulk SMS Services", "Social Media Promotions", "Application Development", "Kestrel Web Works (www.kestrelworks.example)"}
    ''' <summary>
    ''' As an Integer field, this index starts at 0, so ads(0) is the first valid entry. With five
    ''' entries the valid range is 0 to 4. Any code that advances it must wrap it back below
    ''' ads.Length, or ads(i) throws IndexOutOfRangeException. Adding entries to the array raises
    ''' that bound automatically when ads.Length is used rather than a fixed number.
    ''' </summary>
    Dim i As Integer 'index for the above array

    ''' <summary>
    ''' In Visual Basic, the field initializers above (ads, i, m_ChildFormNumber) run after the
    ''' implicit MyBase.New and before InitializeComponent. They are therefore already set when
    ''' controls are created and when any handler fires. InitializeComponent must stay in this
    ''' constructor, because without it no control is built and every WithEvents field above stays
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
