' Builds a configurable report viewer whose layout and data source depend on the view type held in
' MyType. setup_Form first hides every optional control, then turns on only the controls one view
' type needs. It either loads the data at once or fills List1 so that a pick there loads it
' through List1_SelectedIndexChanged. DataGrid1 is laid over DgvBillDetails' bounds for every view
' type except BillSummary. The print button previews PDoc for six view types once the grid's data
' source holds at least one row, and the close button disposes the form.
Imports System
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Data
Imports System.Drawing
Imports System.Windows
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports ODBCCLayer.CLayer
Partial Public Class FrmReports
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shown only for the DrReport, DrDeptReport, DrLabXrayECGRef and TestRepots view types, and
    ''' hidden for all others by setup_Form.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MonthlyStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn28 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn29 As System.Windows.Forms.DataGridTextBoxColumn
    ''' <summary>
    ''' Made visible only for the DrReport, DrLabXrayECGRef and BillSummary view types.
    ''' </summary>
    Friend WithEvents ButExp As System.Windows.Forms.Button
    Friend WithEvents DataGridTextBoxColumn30 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents key As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents TextBoxUSG As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Lab1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The grid shown for BillSummary; for every other configured view type its location and size
    ''' serve only as the bounds that DataGrid1 takes over.
    ''' </summary>
    Friend WithEvents DgvBillDetails As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PAGE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PGender As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents damt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PAmt1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BAmt1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bank_amt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CashAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents billed_user As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents can_note As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Holds the three payment filters ("Cash and Bank", "Cash Only", "Bank Only") and is shown
    ''' only for BillSummary, while LabFilter stays hidden in every case.
    ''' </summary>
    Friend WithEvents CmbFilter As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabFilter As System.Windows.Forms.Label
    ''' <summary>
    ''' Reads MyType, so MyType must already hold the intended view type when this runs. Calling it
    ''' twice adds the CmbFilter and List1 entries again, except for the two user views, which clear
    ''' List1 first.
    ''' </summary>
    Sub setup_Form()
        ' Sets the default range to one month ending today; DateAdd moves the month back and keeps
        ' the day, so a day 31 whose previous month has 30 days lands on day 30.
        Dtp2.Value = Today.Date()
        Dtp1.Value = DateAdd(DateInterval.Month, -1, Today.Date())
        ' Resets every optional control to hidden so each case below only has to switch on what it
        ' uses.
        BtnPrintC.Visible = False
        BtnPrintD.Visible = False
        TextBox1.Visible = False
        Panel1.Visible = False
        ButExp.Visible = False
        DataGrid1.Visible = False
        CmbFilter.Visible = False
        LabFilter.Visible = False
        ' View types with a selection list defer loading until the user picks an entry.
        ' BillSummary, MonthlySummary, UserResultSummary, PendingResults and DeptNetColl call
        ' their load routine directly.
        Select Case MyType
            Case FrmRecPayViewType.DrReport
                Lab1.Text = "Select Doctor"
                BtnPrintC.Visible = True
                TextBox1.Visible = True
                Panel1.Visible = True
                Me.Text = "Dr. wise Test  Details"
                ' The fixed "Net Amount" entry is inserted at index 0 after the doctor names are
                ' filled, so names start at index 1.
                fillList(List1, "select drname from dr_tab order by drname")
                List1.Items.Insert(0, "Net Amount")
                ' Widens the footer label by the width of BtnPrintD, which this view type leaves
                ' hidden, so the footer takes over that button's space.
                LabFoot.Width = LabFoot.Width + BtnPrintD.Width
                ButExp.Visible = True
                ' DataGrid1 is given DgvBillDetails' location and size, so it fills the same area.
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
            Case FrmRecPayViewType.DrDeptReport
                Lab1.Text = "Select Doctor"
                BtnPrintC.Visible = True
                TextBox1.Visible = True
                Panel1.Visible = True
                Me.Text = "Doctor wise Test Summary"
                fillList(List1, "select drname from dr_tab order by drname")
                List1.Items.Insert(0, "Net Amount")
                LabFoot.Width = LabFoot.Width + BtnPrintD.Width
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
            Case FrmRecPayViewType.DrLabXrayECGRef
                Lab1.Text = "Select Doctor"
                BtnPrintC.Visible = True
                TextBox1.Visible = True
                Panel1.Visible = True
                Me.Text = "Department wiese Lab, XRay, ECG"
                fillList(List1, "select drname from dr_tab order by drname")
                ' In this view the synthetic first entry is "View All" rather than "Net Amount".
                List1.Items.Insert(0, "View All")
                LabFoot.Width = LabFoot.Width + BtnPrintD.Width
                ButExp.Visible = True
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
            ' Same setup as DrLabXrayECGRef except that TextBox1 and ButExp stay hidden.
            Case FrmRecPayViewType.DrLabXrayECG
                Lab1.Text = "Select Doctor"
                BtnPrintC.Visible = True
                Panel1.Visible = True
                Me.Text = "Department wiese Lab, XRay, ECG"
                fillList(List1, "select drname from dr_tab order by drname")
                List1.Items.Insert(0, "View All")
                LabFoot.Width = LabFoot.Width + BtnPrintD.Width
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
            ' The only view type that shows both print buttons and keeps DgvBillDetails instead of
            ' DataGrid1; it does not widen the footer.
            Case FrmRecPayViewType.BillSummary
                Me.Text = "View Bill Details"
                List1.Visible = False
                Lab1.Visible = False
                BtnPrintD.Visible = True
                BtnPrintC.Visible = True
                Panel1.Visible = False
                ButExp.Visible = True
                CmbFilter.Items.Add("Cash and Bank")
                CmbFilter.Items.Add("Cash Only")
                CmbFilter.Items.Add("Bank Only")
                ' Selecting index 0 makes "Cash and Bank" the default filter before
                ' load_BillSummary runs.
                CmbFilter.SelectedIndex = 0
                CmbFilter.Visible = True
                LabFilter.Visible = False
                DgvBillDetails.Visible = True
                load_BillSummary()
            Case FrmRecPayViewType.MonthlySummary
                Me.Text = "Monthly Summary"
                List1.Visible = False
                Lab1.Visible = False
                BtnPrintD.Visible = False
                BtnPrintC.Visible = True
                Panel1.Visible = False
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
                load_MonthlySummary()
            Case FrmRecPayViewType.UserResultSummary
                Me.Text = "User Result Details"
                List1.Visible = False
                Lab1.Visible = False
                BtnPrintD.Visible = False
                Panel1.Visible = False
                BtnPrintC.Visible = True
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
                load_ueser_Result_summary()
            ' BtnPrintC is never switched on here, so this view has no visible print button.
            Case FrmRecPayViewType.PendingResults
                Me.Text = "Pending Results"
                List1.Visible = False
                Lab1.Visible = False
                Panel1.Visible = False
                BtnPrintD.Visible = False
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
                load_PendingResults()
            Case FrmRecPayViewType.DeptReports
                Lab1.Text = "Select Department"
                Me.Text = "Department wise Test Details"
                ' Departments come from the distinct idept values in test_mas, and "View All" is
                ' inserted ahead of them at index 0.
                fillList(List1, "select distinct idept from test_mas order by idept")
                BtnPrintD.Visible = False
                ' BtnPrintD is hidden just above, so the footer is widened by its width as in the
                ' other list-driven views.
                LabFoot.Width = LabFoot.Width + BtnPrintD.Width
                Panel1.Visible = True
                List1.Items.Insert(0, "View All")
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
            Case FrmRecPayViewType.DeptSummary
                Lab1.Text = "Select Department"
                Me.Text = "Department wise Test Summary"
                fillList(List1, "select distinct idept from test_mas order by idept")
                ' BtnPrintC is shown, but BtnPrint_Click only prints this view when the "View All"
                ' entry at index 0 is selected.
                BtnPrintC.Visible = True
                LabFoot.Width = LabFoot.Width + BtnPrintD.Width
                Panel1.Visible = True
                List1.Items.Insert(0, "View All")
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
            Case FrmRecPayViewType.DeptNetColl
                Me.Text = "Department wise Net Collection"
                List1.Visible = False
                Lab1.Visible = False
                BtnPrintD.Visible = False
                Panel1.Visible = False
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
                load_DeptReport()
            Case FrmRecPayViewType.TestRepots
                Lab1.Text = "Select Test"
                Me.Text = "Test Details"
                ' No synthetic entry is inserted, so every List1 item here is a test name from
                ' test_mas.
                fillList(List1, "select distinct iname from test_mas order by iname")
                BtnPrintD.Visible = False
                LabFoot.Width = LabFoot.Width + BtnPrintD.Width
                Panel1.Visible = True
                TextBox1.Visible = True
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
            Case FrmRecPayViewType.UserResult
                LabFoot.Width = LabFoot.Width + BtnPrintD.Width
                ' List1 is cleared before filling so that only user names from user_mas appear,
                ' with no synthetic first entry.
                List1.Items.Clear()
                fillList(List1, "select distinct uname from user_mas order by uname")
                Me.Text = "User - Results Entry Details"
                Lab1.Text = "Select User"
                List1.Visible = True
                Lab1.Visible = True
                Panel1.Visible = True
                BtnPrintD.Visible = False
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
            Case FrmRecPayViewType.UserBilling
                LabFoot.Width = LabFoot.Width + BtnPrintD.Width
                List1.Items.Clear()
                fillList(List1, "select distinct uname from user_mas order by uname")
                Me.Text = "User - Billing Details"
                Lab1.Text = "Select User"
                List1.Visible = True
                Lab1.Visible = True
                Panel1.Visible = True
                BtnPrintD.Visible = False
                DataGrid1.Location = DgvBillDetails.Location
                DataGrid1.Size = DgvBillDetails.Size
                DataGrid1.Visible = True
            ' An unrecognised view type reports an error and leaves every optional control in the
            ' hidden state set above.
            Case Else
                MsgBox("MyType Error")
                Exit Sub
        End Select
    End Sub
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' Disposing the form closes it and releases its controls.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Handles only BtnPrintC. The row check runs for every view type, but only the six cases below
    ''' open a preview.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrintC.Click
        Dim dt As DataTable
        ' The grid may be bound to a DataTable or a DataSet, and for a DataSet only its first
        ' table is checked; any other source, including no source, ends the handler silently.
        Dim ret As Object = DataGrid1.DataSource
        If TypeOf ret Is DataTable Then
            dt = CType(ret, DataTable)
        ElseIf TypeOf ret Is DataSet Then
            Dim ds As DataSet = CType(ret, DataSet)
            dt = ds.Tables(0)
        Else
            Exit Sub
        End If
        ' An empty table produces a warning instead of an empty preview.
        If dt.Rows.Count <= 0 Then
            MsgBox("Nothing to print", MsgBoxStyle.Exclamation, "Print")
            Exit Sub
        End If


        ' Each printing case opens a modal preview of the shared PDoc and disposes the dialog once
        ' the preview closes. Views outside these cases, such as MonthlySummary and
        ' UserResultSummary, pass the row check and then do nothing.
        Select Case MyType

            Case FrmRecPayViewType.DeptSummary
                ' Index 0 is the "View All" entry that setup_Form inserts for DeptSummary, so only
                ' the all-department summary can be printed.
                If List1.SelectedIndex = 0 Then
                    Dim pd As New PrintPreviewDialog
                    pd.Document = PDoc
                    pd.ShowDialog()
                    pd.Dispose()
                Else
                    MsgBox("Print not available", MsgBoxStyle.Exclamation, "Print")
                End If
            Case FrmRecPayViewType.DrReport
                Dim pd As New PrintPreviewDialog
                pd.Document = PDoc
                pd.ShowDialog()
                pd.Dispose()
            Case FrmRecPayViewType.DrDeptReport
                Dim pd As New PrintPreviewDialog
                pd.Document = PDoc
                pd.ShowDialog()
                pd.Dispose()
            Case FrmRecPayViewType.DrLabXrayECG
                Dim pd As New PrintPreviewDialog
                pd.Document = PDoc
                pd.ShowDialog()
                pd.Dispose()
            Case FrmRecPayViewType.DrLabXrayECGRef
                Dim pd As New PrintPreviewDialog
                pd.Document = PDoc
                pd.ShowDialog()
                pd.Dispose()
            Case FrmRecPayViewType.BillSummary
                Dim pd As New PrintPreviewDialog
                pd.Document = PDoc
                pd.ShowDialog()
                pd.Dispose()
        End Select

    End Sub

    ''' <summary>
    ''' Reloads the view for whichever entry was picked, including the synthetic "Net Amount" or
    ''' "View All" entry at index 0. View types that load in setup_Form have no case here.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        Select Case MyType
            Case FrmRecPayViewType.DrReport
                load_DrReport()

            Case FrmRecPayViewType.DrDeptReport
                load_DrDeptReport()
            Case FrmRecPayViewType.DrLabXrayECG
                load_DrLabXrayECG()
            Case FrmRecPayViewType.DrLabXrayECGRef
                load_DrLabXrayECGRef()
            Case FrmRecPayViewType.DeptReports
                load_DeptReport()
            Case FrmRecPayViewType.DeptSummary
                load_DeptSummary()
            ' For TestRepots, UserBilling and UserResult the list holds only names from the
            ' database, so every index maps to a real test or user.
            Case FrmRecPayViewType.TestRepots
                load_TestReport()
            Case FrmRecPayViewType.UserBilling
                load_User_Bill_Report()
            Case FrmRecPayViewType.UserResult
                load_User_Result_Report()
        End Select
    End Sub
End Class
