' Declares a Windows Forms form's controls and the fields it keeps between events. The controls
' are text boxes, combo boxes, a DataGrid styled by one table style with four text columns,
' buttons, labels, a tooltip and two PrintDocument objects. The constructor and Dispose follow the
' designer pattern. The remaining fields are a DataTable, loop counters, layout offsets, a page
' size, a row limit and a flag, and they last for the whole life of each form instance. Option
' Strict Off allows late binding and implicit narrowing conversions, so type errors in such code
' show up only at run time.
Option Strict Off
Imports System.Data.OleDb
Imports CodeStructures
Imports System.Data.SqlClient
Imports System.Management

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmNewPatient
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        ' The base Form constructor runs first and InitializeComponent second, so setup code
        ' placed after that call can rely on both having finished.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when disposing is True, which means Dispose was called
        ' explicitly; during finalization managed objects are left alone.
        If disposing Then
            ' components has no initializer, so it stays Nothing until something assigns it, and
            ' this check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whatever disposing is, so the Form still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events with Handles clauses, and Friend
    ''' makes the controls reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Dg As System.Windows.Forms.DataGrid
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnRemove As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LabIName As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtRate As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents BtnSearchG As System.Windows.Forms.Button
    ''' <summary>
    ''' A DataGridTableStyle takes effect only when its MappingName matches the bound table's name,
    ''' and each column style binds to a column through its own MappingName.
    ''' </summary>
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents LabTotal As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents TxtRefNo As System.Windows.Forms.TextBox
    Friend WithEvents LabBal As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnSearchRef As System.Windows.Forms.Button
    Friend WithEvents CmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents TxtMobile As System.Windows.Forms.TextBox
    Friend WithEvents TxtAge As System.Windows.Forms.TextBox
    Friend WithEvents TxtPName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' PDoc and PDocBC are separate PrintDocument objects, so each raises its own PrintPage events
    ''' and can print a different layout.
    ''' </summary>
    Friend WithEvents PDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents CmbDRate As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabNAmt As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LabStaff As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LabYear As System.Windows.Forms.Label
    Friend WithEvents LabRno As System.Windows.Forms.Label
    Friend WithEvents LabSText As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents MsgMobile As System.Windows.Forms.Label
    Friend WithEvents TxtPaidBank As System.Windows.Forms.TextBox
    Friend WithEvents LabPaidBank As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ImgTel As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CmbAgeType As System.Windows.Forms.ComboBox
    Friend WithEvents CmbScheme As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' TxtICode is a Label despite its Txt prefix, so users cannot type into it.
    ''' </summary>
    Friend WithEvents TxtICode As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents PDocBC As System.Drawing.Printing.PrintDocument
#End Region

    ''' <summary>
    ''' This field starts as Nothing rather than an empty string, so code must test for Nothing
    ''' before calling string members on it.
    ''' </summary>
    Dim prn_name As String = Nothing

    ''' <summary>
    ''' i and j are class-level, so they keep their values between calls and any two methods that
    ''' use them share the same counters.
    ''' </summary>
    Dim i, j As Integer
    ''' <summary>
    ''' dt is created once with the form and is reused for the instance's lifetime rather than
    ''' rebuilt per call.
    ''' </summary>
    Dim dt As New DataTable

    ''' <summary>
    ''' All six offsets start at zero and stay there until code assigns them.
    ''' </summary>
    Dim headLeftX As Integer = 0
    Dim billLeftX As Integer = 0
    Dim botLeftX As Integer = 0
    Dim headTopX As Integer = 0
    Dim billTopX As Integer = 0
    Dim botTopX As Integer = 0

    ''' <summary>
    ''' Both page dimensions start at 550, so the default area is square until one is changed.
    ''' </summary>
    Dim pHeight As Integer = 550
    Dim pWidth As Integer = 550

    ''' <summary>
    ''' Const makes the row limit a compile-time value of 5 that cannot change at run time; changing
    ''' it needs a rebuild.
    ''' </summary>
    Const no_of_rows As Integer = 5

    ''' <summary>
    ''' leftX, topx and curr_row have no initializer, so they start at 0 for each new form.
    ''' </summary>
    Dim leftX As Integer
    Dim topx As Integer
    Dim curr_row As Integer

    ''' <summary>
    ''' inAge starts as False, the Boolean default.
    ''' </summary>
    Dim inAge As Boolean

End Class
