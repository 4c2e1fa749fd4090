' Declares the designer-side half of the results form: its buttons, labels, check boxes, message
' panel, timer, picture box and grid column objects, plus private text, size, counter, font and
' pen fields kept on the form instance. Every field here lives as long as the form, so whatever
' one method leaves in them is what the next method sees. Dispose releases the designer's
' component container first and then hands off to the base Form.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports excel = Microsoft.Office.Interop.Excel
Imports System.ComponentModel
Imports System.Management
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmResults
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, not finalization, and components
        ' stays Nothing when the designer added no container-held components, so both checks are
        ' needed before touching it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs whether or not components existed, so the base Form always gets to release its
        ' window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' WithEvents lets a Handles clause in any partial part of this class attach event handlers to
    ''' these controls without calling AddHandler.
    ''' </summary>
    Friend WithEvents BtnRepStatus As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents CmbRepSatatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents LabPatNote As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents PanelMsg As System.Windows.Forms.Panel
    Friend WithEvents PanelMsgLabel As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PanelMsgAnimated As System.Windows.Forms.Label
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents ImgTel As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Each grid column is a separate field, so code can refer to a column object directly rather
    ''' than looking it up by index or name.
    ''' </summary>
    Friend WithEvents tname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tresult As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents munit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nvalues As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents slno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ttype As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tnote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents munit1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nunit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rkey As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents hflag As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' The x/y pairs below are typed String, not numeric, so any position arithmetic on them needs
    ''' a conversion first.
    ''' </summary>
    Private ltech As String
    Private ctech As String
    Private bf As String
    Private lx, ly As String
    Private cx, cy As String
    Private bfx, bfy As String

    ''' <summary>
    ''' At class level Dim declares Private fields, the same access as the Private lines around it.
    ''' </summary>
    Private h_height, f_height As Integer
    Dim rowCount, pageNo, topX, leftX As Int32
    ''' <summary>
    ''' These counters are form fields, not locals, so any two methods that use the same one share
    ''' and overwrite a single value.
    ''' </summary>
    Dim i, j, k, ci, ti, ii As Int32
    ''' <summary>
    ''' These Font and Pen fields are not added to components, so the Dispose override above does
    ''' not release them.
    ''' </summary>
    Dim f, hf, gf As Font
    Dim p As Pen


End Class
