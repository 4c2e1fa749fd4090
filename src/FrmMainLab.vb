' Holds the designer-generated half of the main form. It declares the form's controls: buttons,
' labels, panels, picture boxes, check boxes, a month calendar and a billing grid with three text
' columns. It also declares two per-instance fields and the components container. The constructor
' must run InitializeComponent first, because every control field stays Nothing until that call
' creates it. Dispose releases the container before handing off to the base form.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Diagnostics
Imports System.Data.SqlClient
Imports System
Imports System.Drawing.Printing
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmMainLab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-instance counter that starts at 0 each time a new form is created.
    ''' </summary>
    Private m_ChildFormNumber As Integer = 0
    ''' <summary>
    ''' Five fixed text entries, indexed 0 to 4, built once per form instance.
    ''' </summary>
    Dim ads As String() = {"Web Site Designing and Hosting", "Bulk SMS Services", "Social Media Promotions", "Application Development", "Contoso IT Services (www.contoso.example)"}

    ''' <summary>
    ''' Control fields are Nothing until InitializeComponent runs, so no control may be touched
    ''' before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, not for finalization; managed
        ' components are released only on that path.
        If disposing Then
            ' components stays Nothing when no container-owned component was added, so this check
            ' avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not disposing is True, so the base form always releases its handle and
        ' child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields detaches Handles-clause
    ''' handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LabSmplDate As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabRefDtTime As System.Windows.Forms.Label
    Friend WithEvents LabStaff As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LabCashRec As System.Windows.Forms.Label
    Friend WithEvents LabCashTotal As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LabCashBill As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtPAid As System.Windows.Forms.Label
    Friend WithEvents LabTotal As System.Windows.Forms.Label
    Friend WithEvents TxtAddr As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LabBal As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Dtp1 is a MonthCalendar, so dates come from SelectionStart or SelectionRange rather than a
    ''' Value property.
    ''' </summary>
    Friend WithEvents Dtp1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label9 is declared as a Button, so it raises button Click events and behaves as a button.
    ''' </summary>
    Friend WithEvents Label9 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' DgvBill's cells return Object values, so code reading the bill grid must convert them before
    ''' doing arithmetic.
    ''' </summary>
    Friend WithEvents DgvBill As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' slno, iname and scod are the three text box columns declared for the grid.
    ''' </summary>
    Friend WithEvents slno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents scod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents ChkPrintAll As System.Windows.Forms.CheckBox

#End Region

End Class
