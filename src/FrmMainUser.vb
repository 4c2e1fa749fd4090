' Partial form declaration that holds a grid named GVRef with eight text columns, two labels, two
' picture boxes, a five-entry string array and an integer counter. The constructor runs
' InitializeComponent, and Dispose releases the component container before handing off to the base
' form.
Imports System.Data.OleDb
Imports System.Management
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMainUser
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GVRef As System.Windows.Forms.DataGridView
    Friend WithEvents RefDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RefNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox

    Private m_ChildFormNumber As Integer = 0
    ''' <summary>
    ''' The 4 in New String(4) is the upper bound, so the array holds indexes 0 to 4, which matches
    ''' the five initializer strings. Adding a sixth string means raising the bound, or the
    ''' initializer fails to compile.
    ''' </summary>
    Dim ads As String() = New String(4) {"Web Site Designing and Hosting", "Bulk SMS Services", "Social Media Promotions", "Application Development", "Example Business Solutions (www.solutions.example)"}
    Dim i As Integer

    ''' <summary>
    ''' InitializeComponent runs first, so code placed after it in the constructor can use the
    ''' declared controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose, where disposing is True, and only
        ' when it was created. Finalizer calls skip it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's cleanup runs on every call, whatever the outcome of the check above.
        MyBase.Dispose(disposing)
    End Sub

End Class
