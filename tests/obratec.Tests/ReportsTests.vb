Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' The reports: FrmReports for each report type the main window opens, the doctor statement
''' (FrmRepoDrs) and FrmLabView, each for a date range picked on the form, on bills stored as the
''' billing window stores them. Every test has its own days (in 2041), doctors, users and tests, and
''' one bill just outside its range.
''' </summary>
Public Class ReportsTests
    Implements IDisposable

    ''' <summary>
    ''' Created for each test. Every message box gets Yes, and its text is kept for assertions such
    ''' as "Print not available".
    ''' </summary>
    Private ReadOnly boxes As New MsgBoxes()
    Private ReadOnly main As FrmMain

    ''' <summary>
    ''' Each test gets a fresh main window logged in as Admin; the reports open as its MDI children.
    ''' </summary>
    Public Sub New()
        CLayer.UserName = "Admin"
        CLayer.UserMode = "Admin"
        main = New FrmMain
        main.Show()
    End Sub

    ''' <summary>
    ''' The main window is disposed before the box timer, so any box raised while it closes is still
    ''' answered.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        main.Dispose()
        boxes.Dispose()
    End Sub

    ''' <summary>Opens a report from the main window's menu item or button and picks its date range.</summary>
    Private Function Open(Of T As Form)(ByVal opener As Object, ByVal day1 As Date, ByVal day2 As Date) As T
        ' opener is typed Object, so PerformClick is bound late. This works for both a
        ' ToolStripMenuItem and a Button.
        opener.PerformClick()
        ' Last, so that if the same report type was opened earlier in the test, the newest child
        ' is the one returned.
        Dim f As T = main.MdiChildren.OfType(Of T).Last()
        ' searchAllChildren is True because the pickers may sit inside containers. Index 0 throws
        ' if the form has no control by that name.
        Dim fromTo() As DateTimePicker = {f.Controls.Find("Dtp1", True)(0), f.Controls.Find("Dtp2", True)(0)}
        fromTo(0).Value = day1
        fromTo(1).Value = day2
        Return f
    End Function

    Private Shared Function Report(ByVal f As FrmReports) As DataTable
        ' DataGrid1 is bound either to a DataSet, with DataMember naming the table, or directly to
        ' a DataTable. Any other source makes the cast throw.
        If TypeOf f.DataGrid1.DataSource Is DataSet Then Return CType(f.DataGrid1.DataSource, DataSet).Tables(f.DataGrid1.DataMember)
        Return CType(f.DataGrid1.DataSource, DataTable)
    End Function

    Private Shared Function Col(ByVal dt As DataTable, ByVal name As String) As String()
        ' Values come back as strings in row order. Convert.ToString turns DBNull into "" and a
        ' stored 350 into "350".
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r(name))).ToArray()
    End Function

    ''' <summary>
    ''' TestData.Bill takes test names and amounts as pairs in the ParamArray. The doctor is then
    ''' written onto the patient row.
    ''' </summary>
    Private Shared Sub Bill(ByVal refno As String, ByVal day As Date, ByVal dname As String, ByVal damt As Double, ByVal pamt As Double, ByVal bank As Double, ByVal ParamArray tests() As Object)
        TestData.Bill(refno, day, damt, pamt, bank, tests)
        CLayer.executeUpdate("update patients set dname=? where refno=?", dname, refno)
    End Sub

    Private Shared Sub Dept(ByVal refno As String, ByVal iname As String, ByVal idept As String)
        ' Moves one test of a bill into another department. bill_det keeps its own department, and
        ' the department reports group on that.
        CLayer.executeUpdate("update bill_det set idept=? where billno=? and iname=?", idept, refno, iname)
    End Sub

    ''' <summary>The result of a test entered by a user on a day, as result entry stores it.</summary>
    Private Shared Sub Result(ByVal refno As String, ByVal iname As String, ByVal user As String, ByVal day As Date)
        ' A test with a user and result date set counts as done. One without them is what the
        ' pending report lists.
        CLayer.executeUpdate("update bill_det set scode=?, rdate=? where billno=? and iname=?", user, day, refno, iname)
    End Sub

    Private Shared Sub TestMaster(ByVal iname As String, ByVal idept As String)
        ' Delete then insert, so a rerun leaves a single row. icode repeats the name.
        CLayer.executeUpdate("delete from test_mas where iname=?", iname)
        CLayer.executeUpdate("insert into test_mas(iname,icateg,idept,irate,icost,icode) values(?,'General',?,100,0,?)", iname, idept, iname)
    End Sub

    ''' <summary>
    ''' Replaced on every run, like the test master row, so the user appears once in the pick lists.
    ''' </summary>
    Private Shared Sub User(ByVal name As String)
        CLayer.executeUpdate("delete from user_mas where uname=?", name)
        CLayer.executeUpdate("insert into user_mas values(?,'pw','User')", name)
    End Sub

    Private Shared Sub Doctor(ByVal name As String)
        CLayer.executeUpdate("delete from dr_tab where drname=?", name)
        CLayer.executeUpdate("insert into dr_tab values(?,'9')", name)
    End Sub

    ''' <summary>Runs an export with the Excel stand-in writing into a folder of its own; gives the sheet's lines.</summary>
    Private Shared Function Exported(ByVal export As Action) As String()
        ' Each export gets a fresh folder through OBRATEC_EXCEL_DIR, so Invoice.csv cannot be left
        ' over from an earlier export. The variable is cleared in Finally so later exports do not
        ' reuse the folder.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "obratec-reports-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("OBRATEC_EXCEL_DIR", folder)
        Try
            export()
            Return File.ReadAllLines(Path.Combine(Microsoft.Office.Interop.Excel.Application.CsvFolder, "Invoice.csv"))
        Finally
            Environment.SetEnvironmentVariable("OBRATEC_EXCEL_DIR", Nothing)
        End Try
    End Function

    ''' <summary>
    ''' Clicks a print button, checks that it previews the given document, then prints that document
    ''' to a PostScript file and gives the pages' text (read with ghostscript).
    ''' </summary>
    Private Shared Function Printed(ByVal button As Button, ByVal doc As PrintDocument) As String
        ' Set from inside the tick handler, which captures this local.
        Dim previewed As PrintDocument = Nothing
        ' PerformClick runs the preview's modal loop, which keeps processing this timer's ticks.
        ' The handler records each preview's document and closes it, which lets PerformClick
        ' return. The Using disposes the timer, which stops it.
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each d As PrintPreviewDialog In Application.OpenForms.OfType(Of PrintPreviewDialog).ToList()
                                       previewed = d.Document
                                       d.Close()
                                   Next
                               End Sub
            t.Start()
            button.PerformClick()
        End Using
        ' Same checks that the preview used the very document the test prints next, not a copy.
        Assert.Same(doc, previewed)
        Dim ps As String = Path.GetTempFileName()
        Try
            ' Printing goes to the temp file. StandardPrintController replaces the default
            ' controller's progress dialog, so nothing shows on screen.
            doc.PrinterSettings.PrintToFile = True
            doc.PrinterSettings.PrintFileName = ps
            doc.PrintController = New StandardPrintController()
            doc.Print()
            ' The txtwrite device writes the pages' text to standard output (-sOutputFile=-), and
            ' -dBATCH makes gs exit afterwards. The output is read to the end before WaitForExit,
            ' so a full pipe cannot hang the process.
            Dim gs As New ProcessStartInfo("gs", "-q -dNOPAUSE -dBATCH -sDEVICE=txtwrite -sOutputFile=- """ & ps & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using p As Process = Process.Start(gs)
                Dim text As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Return text
            End Using
        Finally
            File.Delete(ps)
        End Try
    End Function

    <Fact>
    Public Sub BillSummaryListsTheRangesBillsWithTotalsFiltersAndExports()
        ' Arguments are ref no, time, doctor, discount, paid, bank, then test and amount pairs.
        ' 41/101 totals 1000 with 100 off; 41/102 totals 300, paid by bank. In range: total 1300,
        ' discount 100, net 1200, received 500 cash + 200 bank = 700, due 500. 41/103 falls
        ' outside the range.
        Bill("41/101", New Date(2041, 1, 10, 9, 0, 0), "Dr. R01", 100, 500, 0, "R01 CBC", 600, "R01 ESR", 400)
        Bill("41/102", New Date(2041, 1, 12, 18, 0, 0), "Dr. R01", 0, 0, 200, "R01 LFT", 300)
        Bill("41/103", New Date(2041, 1, 13, 8, 0, 0), "Dr. R01", 0, 50, 0, "R01 CBC", 50)
        Dim f As FrmReports = Open(Of FrmReports)(main.BillSummaryDetailToolStripMenuItem, New Date(2041, 1, 10), New Date(2041, 1, 12))
        f.BtnOk.PerformClick()
        Assert.Equal({"41/101", "41/102"}, Col(f.DgvBillDetails.DataSource, "refno"))
        Assert.Equal("Total : 1,300.00  |  Discount : 100.00  |  Net Amt : 1,200.00" & vbCrLf & "Received : 700.00(Bank: 200.00 | Cash: 500.00)  |  Due Amt : 500.00", f.LabFoot.Text)
        Dim sheet() As String = Exported(Sub() f.ButExp.PerformClick())
        Assert.Equal(",Ref.No,Date,Name ,Mob No ,Test,Amount.,Ref.By", sheet(9))
        Assert.Equal(",41/101,10-Jan-41,Mr. 41/101,9000000000,""R01 CBC, R01 ESR, "",    900.00,Dr. R01", sheet(10))
        Assert.Equal("Total,,,,,1200", sheet(12).Substring(1, 14))

        ' Filter index 2 leaves 41/102 alone. Its 300 becomes the total, one line higher at
        ' sheet(11) because there is one row fewer.
        f.CmbFilter.SelectedIndex = 2
        f.BtnOk.PerformClick()
        Assert.Equal({"41/102"}, Col(f.DgvBillDetails.DataSource, "refno"))
        ' A second export totals its own rows only.
        sheet = Exported(Sub() f.ButExp.PerformClick())
        Assert.Equal("Total,,,,,300", sheet(11).Substring(1, 13))

        ' A range with no bills shows zero totals, not the last range's.
        f.Dtp1.Value = New Date(2041, 1, 20)
        f.Dtp2.Value = New Date(2041, 1, 21)
        f.BtnOk.PerformClick()
        Assert.Equal("Total : 0.00  |  Discount : 0.00  |  Net Amt : 0.00" & vbCrLf & "Received : 0.00(Bank: 0.00 | Cash: 0.00)  |  Due Amt : 0.00", f.LabFoot.Text)
    End Sub

    <Fact>
    Public Sub MonthlySummaryTotalsEachMonthOfTheRange()
        ' Feb: 41/201 nets 350 (400 − 50), received 300 + 50 bank = 350, due 0. Mar: 250 + 150 =
        ' 400 net, received 100, due 300. The bill at 23:00 on the last day counts, so the end day
        ' is included whole; the April bill is left out.
        Bill("41/201", New Date(2041, 2, 27, 10, 0, 0), "Dr. R02", 50, 300, 50, "R02 CBC", 400)
        Bill("41/202", New Date(2041, 3, 2, 10, 0, 0), "Dr. R02", 0, 100, 0, "R02 CBC", 250)
        Bill("41/203", New Date(2041, 3, 31, 23, 0, 0), "Dr. R02", 0, 0, 0, "R02 CBC", 150)
        Bill("41/204", New Date(2041, 4, 1, 9, 0, 0), "Dr. R02", 0, 0, 0, "R02 CBC", 999)
        Dim f As FrmReports = Open(Of FrmReports)(main.ToolStripMenuItem9, New Date(2041, 2, 20), New Date(2041, 3, 31))
        f.BtnOk.PerformClick()
        Dim dt As DataTable = Report(f)
        Assert.True(f.DataGrid1.Visible)
        Assert.Equal({"Feb-2041", "Mar-2041"}, Col(dt, "rdate1"))
        Assert.Equal({"350", "400"}, Col(dt, "namt"))
        ' Bank payments count as received, not as due.
        Assert.Equal({"350", "100"}, Col(dt, "pamt1"))
        Assert.Equal({"0", "300"}, Col(dt, "bamt"))
    End Sub

    <Fact>
    Public Sub PendingResultsListsTheTestsWithoutAResult()
        ' Only CBC of 41/301 lacks a result; its ESR has one, and 41/302 falls after the range.
        Bill("41/301", New Date(2041, 5, 3, 10, 0, 0), "Dr. R03", 0, 0, 0, "R03 CBC", 100, "R03 ESR", 100)
        Result("41/301", "R03 ESR", "Admin", New Date(2041, 5, 3, 12, 0, 0))
        Bill("41/302", New Date(2041, 5, 6, 10, 0, 0), "Dr. R03", 0, 0, 0, "R03 LFT", 100)
        Dim f As FrmReports = Open(Of FrmReports)(main.DueReportsToolStripMenuItem, New Date(2041, 5, 1), New Date(2041, 5, 5))
        f.BtnOk.PerformClick()
        Dim dt As DataTable = Report(f)
        Assert.Equal({"41/301"}, Col(dt, "refno"))
        Assert.Equal({"R03 CBC"}, Col(dt, "iname"))
        Assert.Equal("Total Records : 1", f.LabFoot.Text)
    End Sub

    <Fact>
    Public Sub TestReportListsTheBillsOfThePickedTest()
        ' The master row puts the test in List1. Picking it runs the report with no OK click;
        ' 41/403 falls outside the range.
        TestMaster("R04 Lipid Profile", "BIOCHEMISTRY")
        Bill("41/401", New Date(2041, 6, 2, 10, 0, 0), "Dr. R04", 0, 0, 0, "R04 Lipid Profile", 500)
        Bill("41/402", New Date(2041, 6, 3, 10, 0, 0), "Dr. R04", 0, 0, 0, "R04 CBC", 100, "R04 Lipid Profile", 500)
        Bill("41/403", New Date(2041, 6, 9, 10, 0, 0), "Dr. R04", 0, 0, 0, "R04 Lipid Profile", 500)
        Dim f As FrmReports = Open(Of FrmReports)(main.TestWiseSummaryToolStripMenuItem, New Date(2041, 6, 1), New Date(2041, 6, 8))
        f.List1.SelectedItem = "R04 Lipid Profile"
        Assert.Equal({"41/401", "41/402"}, Col(Report(f), "refno"))
        Assert.Equal("Total Test: 2.00", f.LabFoot.Text)
    End Sub

    <Fact>
    Public Sub UserBillingListsThePickedUsersBills()
        User("r05biller")
        Bill("41/501", New Date(2041, 7, 2, 10, 0, 0), "Dr. R05", 20, 100, 30, "R05 CBC", 200)
        Bill("41/502", New Date(2041, 7, 3, 10, 0, 0), "Dr. R05", 0, 0, 0, "R05 CBC", 200)
        Bill("41/503", New Date(2041, 7, 20, 10, 0, 0), "Dr. R05", 0, 0, 0, "R05 CBC", 200)
        ' 41/503 also belongs to r05biller but falls outside the range. Due for 41/501: 200 − 20 −
        ' 30 bank − 100 paid = 50.
        CLayer.executeUpdate("update patients set scode='r05biller' where refno in ('41/501','41/503')")
        Dim f As FrmReports = Open(Of FrmReports)(main.UserWiseBillingToolStripMenuItem, New Date(2041, 7, 1), New Date(2041, 7, 10))
        f.List1.SelectedItem = "r05biller"
        Assert.True(f.DataGrid1.Visible)
        Dim dt As DataTable = Report(f)
        Assert.Equal({"41/501"}, Col(dt, "refno"))
        Assert.Equal({"50"}, Col(dt, "bamt"))
        Assert.Equal("Total Records : 1", f.LabFoot.Text)
        ' A second pick still draws the grid's columns.
        f.List1.SelectedItem = "Admin"
        Assert.NotEqual(0, f.DataGrid1.VisibleColumnCount)
    End Sub

    <Fact>
    Public Sub UserResultListsTheResultsThePickedUserEnteredInTheRange()
        User("r06tech")
        ' Both tests are billed in range, but the ESR result is entered after it, so the range
        ' applies to the result date.
        Bill("41/601", New Date(2041, 8, 1, 10, 0, 0), "Dr. R06", 0, 0, 0, "R06 CBC", 100, "R06 ESR", 50)
        Result("41/601", "R06 CBC", "r06tech", New Date(2041, 8, 2, 11, 0, 0))
        Result("41/601", "R06 ESR", "r06tech", New Date(2041, 8, 12, 11, 0, 0))
        Dim f As FrmReports = Open(Of FrmReports)(main.UserWiseResultsToolStripMenuItem, New Date(2041, 8, 1), New Date(2041, 8, 5))
        f.List1.SelectedItem = "r06tech"
        Assert.True(f.DataGrid1.Visible)
        Assert.Equal({"R06 CBC"}, Col(Report(f), "iname"))
        Assert.Equal("Total Records : 1", f.LabFoot.Text)
    End Sub

    <Fact>
    Public Sub UserAnalysisShowsWhoBilledAndWhoEnteredEachTest()
        Bill("41/701", New Date(2041, 9, 1, 10, 0, 0), "Dr. R07", 0, 0, 0, "R07 CBC", 100, "R07 ESR", 50)
        Result("41/701", "R07 ESR", "r07tech", New Date(2041, 9, 1, 15, 0, 0))
        Bill("41/702", New Date(2041, 9, 9, 10, 0, 0), "Dr. R07", 0, 0, 0, "R07 CBC", 100)
        Dim f As FrmReports = Open(Of FrmReports)(main.UserAnalyseBillResultAndCancelToolStripMenuItem, New Date(2041, 9, 1), New Date(2041, 9, 2))
        f.BtnOk.PerformClick()
        Assert.True(f.DataGrid1.Visible)
        Dim dt As DataTable = Report(f)
        ' Sorted because the row order is not fixed. A test without a result shows its entering
        ' user as "Nil".
        Assert.Equal({"R07 CBC", "R07 ESR"}, Col(dt, "iname").OrderBy(Function(x) x).ToArray())
        Assert.Equal({"Admin", "Admin"}, Col(dt, "buser"))
        Assert.Equal({"Nil", "r07tech"}, Col(dt, "ruser").OrderBy(Function(x) x).ToArray())
    End Sub

    <Fact>
    Public Sub DoctorTestSummaryCountsEachTestOfThePickedDoctorLeavingCancelledBillsOut()
        Doctor("Dr. R08")
        Bill("41/801", New Date(2041, 10, 1, 10, 0, 0), "Dr. R08", 0, 0, 0, "R08 CBC", 100, "R08 ESR", 50)
        Bill("41/802", New Date(2041, 10, 2, 10, 0, 0), "Dr. R08", 0, 0, 0, "R08 CBC", 120)
        Bill("41/803", New Date(2041, 10, 2, 11, 0, 0), "Dr. R08", 0, 0, 0, "R08 CBC", 100)
        ' 41/803 is marked cancelled through its name and can_note, so it drops out. CBC: 100 +
        ' 120 = 220 over 2 tests; ESR: 50 over 1; total 270.
        CLayer.executeUpdate("update patients set pname=pname+'(Cancelled)', can_note='wrong' where refno='41/803'")
        Bill("41/804", New Date(2041, 10, 5, 11, 0, 0), "Dr. R08", 0, 0, 0, "R08 CBC", 100)
        Dim f As FrmReports = Open(Of FrmReports)(main.DoctorReferenceDeptToolStripMenuItem, New Date(2041, 10, 1), New Date(2041, 10, 3))
        f.List1.SelectedItem = "Dr. R08"
        Dim dt As DataTable = Report(f)
        Assert.Equal({"R08 CBC", "R08 ESR"}, Col(dt, "iname"))
        Assert.Equal({"220", "50"}, Col(dt, "namt"))
        Assert.Equal({"2", "1"}, Col(dt, "c"))
        Assert.Equal("Total Amount : 270.00", f.LabFoot.Text)
    End Sub

    <Fact>
    Public Sub DoctorStatementByDepartmentSplitsLabXrayAndCardio()
        Doctor("Dr. R09")
        For Each b In {New With {.r = "41/901", .d = New Date(2041, 11, 3)}, New With {.r = "41/902", .d = New Date(2041, 11, 4)}, New With {.r = "41/903", .d = New Date(2041, 11, 8)}}
            Bill(b.r, b.d.AddHours(10), "Dr. R09", 0, 0, 0, "R09 CBC", 100, "R09 XRAY", 300, "R09 ECG", 200)
            Dept(b.r, "R09 XRAY", "RADIOLAGY")
            Dept(b.r, "R09 ECG", "CARDIOLOGY")
            ' drdeptref holds the lab, X-ray and ECG amounts of each bill directly. The first
            ' report reads these rows. Two bills are in range: 600 each, and lab 200, radiology
            ' 600, cardiology 400, total 1200.
            CLayer.executeUpdate("insert into drdeptref values(?,?,'Dr. R09',?,100,300,200,0)", b.r, b.d, "P" & b.r)
        Next
        Dim f As FrmReports = Open(Of FrmReports)(main.ToolStripMenuItem6, New Date(2041, 11, 3), New Date(2041, 11, 4))
        f.List1.SelectedItem = "Dr. R09"
        Dim dt As DataTable = Report(f)
        Assert.Equal({"41/901", "41/902"}, Col(dt, "refno"))
        Assert.Equal({"600", "600"}, Col(dt, "totamt"))
        Assert.Equal("Total :" & vbCrLf & "Lab Amount :200.00 ,  Radiology  :600.00 ,  Cardiology :400.00 ,  Total :1200.00", f.LabFoot.Text)

        ' The same split computed from the bills' departments (the report kept for the hidden
        ' "Doctor Reference (Lab, Cardio, X-Ray)" item).
        Dim g As New FrmReports
        ' Set up the way the menu items do it: type, setup_Form, MDI parent, then Show. Its
        ' figures come from the bill_det departments set by Dept instead of from drdeptref.
        g.MyType = FrmReports.FrmRecPayViewType.DrLabXrayECG
        g.setup_Form()
        g.MdiParent = main
        g.Show()
        g.Dtp1.Value = New Date(2041, 11, 3)
        g.Dtp2.Value = New Date(2041, 11, 4)
        g.List1.SelectedItem = "Dr. R09"
        dt = Report(g)
        Assert.Equal({"41/901", "41/902"}, Col(dt, "refno"))
        Assert.Equal({"100.00", "100.00"}, Col(dt, "labamt"))
        Assert.Equal({"300.00", "300.00"}, Col(dt, "xrayamt"))
        Assert.Equal({"200.00", "200.00"}, Col(dt, "ecgamt"))
    End Sub

    <Fact>
    Public Sub DoctorReportListsThePickedDoctorsBillsAndExportsThem()
        Doctor("Dr. R10")
        ' 41/1001: 100 − 10 = 90 net, 40 paid, 50 due. 41/1002: 200, all paid. Total 290, net due
        ' 50; 41/1003 falls outside the range.
        Bill("41/1001", New Date(2042, 1, 5, 10, 0, 0), "Dr. R10", 10, 40, 0, "R10 CBC", 100)
        Bill("41/1002", New Date(2042, 1, 6, 10, 0, 0), "Dr. R10", 0, 200, 0, "R10 LFT", 200)
        Bill("41/1003", New Date(2042, 1, 9, 10, 0, 0), "Dr. R10", 0, 0, 0, "R10 CBC", 100)
        ' Opened as the "Doctor wise Statement" item of the user window does.
        Dim f As New FrmReports
        f.MyType = FrmReports.FrmRecPayViewType.DrReport
        f.setup_Form()
        f.MdiParent = main
        f.Show()
        f.Dtp1.Value = New Date(2042, 1, 5)
        f.Dtp2.Value = New Date(2042, 1, 6)
        f.List1.SelectedItem = "Dr. R10"
        Dim dt As DataTable = Report(f)
        Assert.Equal({"41/1001", "41/1002"}, Col(dt, "refno"))
        Assert.Equal("Total Amount : 290.00  Net Due: 50.00", f.LabFoot.Text)
        Dim sheet() As String = Exported(Sub() f.ButExp.PerformClick())
        ' This sheet row has an empty mobile field, unlike the bill summary's.
        Assert.Equal(",41/1001,05-Jan-42,Mr. 41/1001,,""R10 CBC, "",     90.00", sheet(10))
        Assert.Equal("Total,,,,,290", sheet(12).Substring(1, 13))

        ' Index 0 gives one row per doctor. Dr. R10 has 2 tests in the range.
        f.List1.SelectedIndex = 0
        dt = Report(f)
        Assert.Equal({"2"}, dt.Select("dname='Dr. R10'").Select(Function(r) r("tcount").ToString()).ToArray())
    End Sub

    <Fact>
    Public Sub DepartmentTestDetailsListTheTestsOfThePickedDepartment()
        ' Only TSH is moved to R11 HORMONES, so that pick shows 400 for 1 test. Index 0 adds CBC:
        ' 500 for 2 tests. 41/1102 falls outside the range.
        TestMaster("R11 TSH", "R11 HORMONES")
        Bill("41/1101", New Date(2042, 2, 3, 10, 0, 0), "Dr. R11", 0, 0, 0, "R11 TSH", 400, "R11 CBC", 100)
        Dept("41/1101", "R11 TSH", "R11 HORMONES")
        Bill("41/1102", New Date(2042, 2, 8, 10, 0, 0), "Dr. R11", 0, 0, 0, "R11 TSH", 400)
        Dept("41/1102", "R11 TSH", "R11 HORMONES")
        Dim f As FrmReports = Open(Of FrmReports)(main.DepartmentWiseTestDetailsToolStripMenuItem, New Date(2042, 2, 1), New Date(2042, 2, 5))
        f.List1.SelectedItem = "R11 HORMONES"
        Assert.Equal({"R11 TSH"}, Col(Report(f), "iname"))
        Assert.Equal("Total Amt: 400.00 , No. of Test : 1", f.LabFoot.Text)
        f.List1.SelectedIndex = 0
        Assert.Equal({"R11 CBC", "R11 TSH"}, Col(Report(f), "iname").OrderBy(Function(x) x).ToArray())
        Assert.Equal("Total Amt: 500.00 , No. of Test : 2", f.LabFoot.Text)
    End Sub

    <Fact>
    Public Sub DepartmentTestSummaryTotalsEachTestAndPrintsThem()
        TestMaster("R12 T3", "R12 THYROID")
        Bill("41/1201", New Date(2042, 3, 3, 10, 0, 0), "Dr. R12", 0, 0, 0, "R12 T3", 150, "R12 T4", 250)
        Bill("41/1202", New Date(2042, 3, 4, 10, 0, 0), "Dr. R12", 0, 0, 0, "R12 T3", 150)
        Bill("41/1203", New Date(2042, 3, 9, 10, 0, 0), "Dr. R12", 0, 0, 0, "R12 T3", 150)
        For Each r In {"41/1201", "41/1202", "41/1203"}
            ' Every test of the three bills is moved to the department. T3: 150 × 2 in range =
            ' 300; T4: 250; 550 for 3 tests.
            CLayer.executeUpdate("update bill_det set idept='R12 THYROID' where billno=?", r)
        Next
        Dim f As FrmReports = Open(Of FrmReports)(main.DepartmentWiseTestSummaryToolStripMenuItem, New Date(2042, 3, 3), New Date(2042, 3, 4))
        f.List1.SelectedItem = "R12 THYROID"
        Dim dt As DataTable = Report(f)
        Assert.Equal({"R12 T3", "R12 T4"}, Col(dt, "iname"))
        Assert.Equal({"300", "250"}, Col(dt, "irate1"))
        Assert.Equal("Total Amt: 550.00 , No. of Test : 3", f.LabFoot.Text)

        ' A single department has no print; "View All" prints every test of the range.
        f.BtnPrintC.PerformClick()
        Assert.Contains("Print not available", boxes.Text)
        f.List1.SelectedIndex = 0
        Dim text As String = Printed(f.BtnPrintC, f.PDoc)
        Assert.Contains("Department wise Test Summary from 03-03-42 to 04-03-42", text)
        Assert.Matches("1\s+R12 T3\s+300\.00\s+2", text)
        Assert.Matches("2\s+R12 T4\s+250\.00\s+1", text)
        Assert.Matches("Total Amount:550\.00\s+Total Test :3", text)
        Assert.Contains("Page :1,END.", text)
    End Sub

    <Fact>
    Public Sub DepartmentNetCollectionTotalsEachDepartment()
        ' CBC keeps its default department, PATHOLOGY: 100 + 100 = 200. The X-ray adds 300 under
        ' its own department, for a total of 500.
        Bill("41/1301", New Date(2042, 4, 3, 10, 0, 0), "Dr. R13", 0, 0, 0, "R13 CBC", 100, "R13 XRAY", 300)
        Dept("41/1301", "R13 XRAY", "RADIOLAGY")
        Bill("41/1302", New Date(2042, 4, 4, 10, 0, 0), "Dr. R13", 0, 0, 0, "R13 CBC", 100)
        Bill("41/1303", New Date(2042, 4, 10, 10, 0, 0), "Dr. R13", 0, 0, 0, "R13 CBC", 100)
        Dim f As FrmReports = Open(Of FrmReports)(main.DepartmentWiseNetCollectionToolStripMenuItem, New Date(2042, 4, 3), New Date(2042, 4, 4))
        f.BtnOk.PerformClick()
        Assert.True(f.DataGrid1.Visible)
        Dim dt As DataTable = Report(f)
        Assert.Equal({"PATHOLOGY", "RADIOLAGY"}, Col(dt, "iname"))
        Assert.Equal({"200", "300"}, Col(dt, "irate1"))
        Assert.Equal("Total Amount : 500", f.LabFoot.Text)
    End Sub

    <Fact>
    Public Sub DoctorStatementListsTheDoctorsBillsOfTheChosenScheme()
        Doctor("Dr. R14")
        ' 200 − 20 = 180 plus 300 gives 480. Only 41/1402 is under Scheme 1, and the doctor
        ' summary at index 0 keeps that scheme filter.
        Bill("41/1401", New Date(2042, 5, 3, 10, 0, 0), "Dr. R14", 20, 0, 0, "R14 CBC", 200)
        Bill("41/1402", New Date(2042, 5, 4, 10, 0, 0), "Dr. R14", 0, 0, 0, "R14 CBC", 300)
        CLayer.executeUpdate("update patients set pat_scheme='Scheme 1' where refno='41/1402'")
        Bill("41/1403", New Date(2042, 5, 9, 10, 0, 0), "Dr. R14", 0, 0, 0, "R14 CBC", 400)
        Dim f As FrmRepoDrs = Open(Of FrmRepoDrs)(main.MenuAnaDoctorWise, New Date(2042, 5, 3), New Date(2042, 5, 4))
        f.List1.SelectedItem = "Dr. R14"
        Assert.Equal({"41/1401", "41/1402"}, Col(f.DgvDrStmt.DataSource, "refno"))
        Assert.Equal("Total : 480.00", f.LabFoot.Text)
        f.CmbScheme.SelectedItem = "Scheme 1"
        Assert.Equal({"41/1402"}, Col(f.DgvDrStmt.DataSource, "refno"))
        f.List1.SelectedIndex = 0
        Assert.Equal({"300"}, Col(f.DgvDrSumm.DataSource, "namt"))
        ' The search narrows List1 to the matching doctors but keeps the "Net Collection" entry
        ' first. Button1 closes and disposes the form.
        f.TxtSearch.Text = "R14"
        Assert.Equal({"Net Collection", "Dr. R14"}, f.List1.Items.Cast(Of String)())
        f.Button1.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub CollectionsListTheRangesCashAndBankReceipts()
        Bill("41/1501", New Date(2042, 6, 3, 10, 0, 0), "Dr. R15", 0, 300, 100, "R15 CBC", 500)
        ' A balance payment of 100 in cash on the next day. Receipts: 300 cash and 100 bank from
        ' the bill, plus this entry, so 500 in total: cash 400, bank 100. Cmb1 index 4 lists only
        ' the balance entry.
        CLayer.executeUpdate("insert into acc_entry(edate,ahead,incamt,expamt,edesc,ehead) values(?,'LabFees(Balance)',100,0,'41/1501','CASH')", New Date(2042, 6, 4))
        Bill("41/1502", New Date(2042, 6, 9, 10, 0, 0), "Dr. R15", 0, 50, 0, "R15 CBC", 50)
        Dim f As FrmLabView = Open(Of FrmLabView)(main.Button11, New Date(2042, 6, 3), New Date(2042, 6, 4))
        f.BtnOk.PerformClick()
        Assert.Equal({"300", "100", "100"}, Col(f.dg2.DataSource, "incamt"))
        Assert.Equal("Total: 500.00 (Cash: 400.00,Bank: 100.00)", f.LabFoot.Text)
        f.Cmb1.SelectedIndex = 4
        Assert.Equal({"LabFees(Balance) CASH"}, Col(f.dg2.DataSource, "entry_note"))
        ' A range with no receipts still previews and prints a report that ends with its closing
        ' line.
        f.Dtp1.Value = New Date(2042, 6, 1)
        f.Dtp2.Value = New Date(2042, 6, 2)
        f.BtnOk.PerformClick()
        Assert.Contains("END OF REOPRT", Printed(f.BtnPrint, f.PDoc))
    End Sub

    <Fact>
    Public Sub DueBillsListTheRangesBillsWithABalance()
        ' 500 − 50 − 200 paid − 100 bank leaves 150 due. 41/1602 is paid in full, and 41/1603
        ' falls outside the range.
        Bill("41/1601", New Date(2042, 7, 3, 10, 0, 0), "Dr. R16", 50, 200, 100, "R16 CBC", 500)
        Bill("41/1602", New Date(2042, 7, 3, 11, 0, 0), "Dr. R16", 0, 100, 0, "R16 CBC", 100)
        Bill("41/1603", New Date(2042, 7, 9, 10, 0, 0), "Dr. R16", 0, 0, 0, "R16 CBC", 100)
        Dim f As FrmLabView = Open(Of FrmLabView)(main.DueBillsToolStripMenuItem, New Date(2042, 7, 3), New Date(2042, 7, 4))
        f.BtnOk.PerformClick()
        Assert.Equal({"41/1601"}, Col(f.DgDueBill.DataSource, "refno"))
        Assert.Equal({"150"}, Col(f.DgDueBill.DataSource, "bal_amt"))
        Assert.Equal("150.00", f.LabFoot.Text)
        ' Moving the start past both bills empties the list, so the footer drops to 0.00.
        f.Dtp1.Value = New Date(2042, 7, 5)
        f.BtnOk.PerformClick()
        Assert.Equal("0.00", f.LabFoot.Text)
        Assert.Contains("END OF REOPRT", Printed(f.BtnPrint, f.PDoc))
    End Sub

    <Fact>
    Public Sub SamplesSentOutListTheTestsOfTheChosenLab()
        CLayer.executeUpdate("delete from col_labs where lab_code='R17LAB'")
        CLayer.executeUpdate("insert into col_labs values('R17LAB','R17 Lab','Contact','9')")
        Bill("41/1701", New Date(2042, 8, 3, 10, 0, 0), "Dr. R17", 0, 0, 0, "R17 CBC", 100, "R17 Biopsy", 900)
        Bill("41/1702", New Date(2042, 8, 9, 10, 0, 0), "Dr. R17", 0, 0, 0, "R17 Biopsy", 900)
        ' Only the biopsies are sent to R17LAB. The footer sums their cost of 400, not the billed
        ' 900, and 41/1702 falls outside the range.
        CLayer.executeUpdate("update bill_det set col_lab='R17LAB', icost=400 where iname='R17 Biopsy'")
        Dim f As FrmLabView = Open(Of FrmLabView)(main.ToolStripMenuItem14, New Date(2042, 8, 3), New Date(2042, 8, 4))
        f.Cmb1.SelectedItem = "R17LAB"
        Assert.Equal({"R17 Biopsy"}, Col(f.Dg1.DataSource, "iname"))
        Assert.Equal("400.00", f.LabFoot.Text)
        f.Dtp1.Value = New Date(2042, 8, 4)
        f.BtnOk.PerformClick()
        Assert.Equal("0.00", f.LabFoot.Text)
        Assert.Contains("END OF REOPRT", Printed(f.BtnPrint, f.PDoc))
    End Sub
End Class
