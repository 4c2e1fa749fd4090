''' <summary>
''' Billing from the main window: new bill, print and barcode label, find and correct, cancel,
''' balance receipts, and the doctor, category and title lists the billing window offers.
''' </summary>
Public Class BillingTests

    ''' <summary>
    ''' The T4 prefix keeps these fixtures apart from other rows, and the shared constructor deletes
    ''' rows of these names before inserting them, so every run starts from the same master data.
    ''' </summary>
    Private Const Lipid As String = "T4 Lipid Profile"
    Private Const XRay As String = "T4 Chest X-Ray"
    Private Const Doctor As String = "Dr. T4 Menon"

    ''' <summary>
    ''' Runs once, before the first test of the class, so every test can bill these two tests, pick
    ''' this doctor and log in as billT4.
    ''' </summary>
    Shared Sub New()
        ' The tests to bill, one with two result parameters, and a doctor of the list.
        CLayer.executeUpdate("delete from test_mas where iname in (?,?)", Lipid, XRay)
        ' The first rate column (600 here, 400 for the X-ray) is the rate the bills below expect
        ' in bill_det and drdeptref. The department decides which amount column of drdeptref it
        ' lands in: PATHOLOGY counts as lab amount and RADIOLOGY as X-ray amount.
        CLayer.executeUpdate("insert into test_mas values(?,'T4 Biochemistry','PATHOLOGY',600,550,500,450,120,'T4LP','-')", Lipid)
        CLayer.executeUpdate("insert into test_mas values(?,'T4 Radiology','RADIOLOGY',400,380,360,340,80,'T4XR','-')", XRay)
        ' The result parameters are deleted by test name before they are inserted, so the lipid
        ' test always has exactly these two parameters, whatever earlier runs left behind.
        CLayer.executeUpdate("delete from test_report where iname=?", Lipid)
        CLayer.executeUpdate("insert into test_report(tname,slno,icateg,iname,nvalue,nunit,ttype,idept) values('T4 Cholesterol',1,'T4 Biochemistry',?,'<200','mg/dl','N','PATHOLOGY')", Lipid)
        CLayer.executeUpdate("insert into test_report(tname,slno,icateg,iname,nvalue,nunit,ttype,idept) values('T4 HDL',2,'T4 Biochemistry',?,'>40','mg/dl','N','PATHOLOGY')", Lipid)
        CLayer.executeUpdate("delete from dr_tab where drname=?", Doctor)
        CLayer.executeUpdate("insert into dr_tab values(?,'9847000000')", Doctor)
        ' The role is Admin. The cancel test switches CLayer.UserMode to "User" for its own check
        ' and sets it back to Admin in its Finally block.
        CLayer.executeUpdate("delete from user_mas where uname='billT4'")
        CLayer.executeUpdate("insert into user_mas values('billT4','pw4','Admin')")
    End Sub

    ''' <summary>
    ''' Logs in and returns the main window.
    ''' </summary>
    Private Shared Function Start() As FrmMain
        ' Fills the login form the way a user would. DoEvents lets the main window appear before
        ' it is looked up. Single() fails when no FrmMain is open or when more than one is, so
        ' each test must dispose its main window, which every Finally block below does.
        Dim f As New FrmLogin
        f.Show()
        f.TxtUName.Text = "billT4"
        f.TxtPass.Text = "pw4"
        f.BtnLogin.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of FrmMain).Single()
    End Function

    ''' <summary>
    ''' Button2 on the main window opens a billing window as an MDI child. Last() takes the newest
    ''' one, because a test may open a second billing window while an earlier one is still among the
    ''' children.
    ''' </summary>
    Private Shared Function Billing(ByVal main As FrmMain) As FrmNewPatient
        main.Button2.PerformClick()
        Return main.MdiChildren.OfType(Of FrmNewPatient).Last()
    End Function

    ''' <summary>
    ''' Picks a test in the lookup the way a user does: types part of its name and presses OK.
    ''' </summary>
    Private Shared Sub Pick(ByVal f As FrmSearch, ByVal text As String)
        ' The text goes into the lookup's search box and Button1 accepts it, which adds the
        ' matching test to the bill.
        f.TxtSearch.Text = text
        f.Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Shows the preview's page, so the document prints it, notes whether a white page shows
    ''' down the middle of the preview, and closes the preview.
    ''' </summary>
    Private Shared Sub Preview(ByVal d As PrintPreviewDialog)
        ' Refresh makes the control render its page, which runs the document's PrintPage handlers.
        ' The test then reads one pixel column down the middle of the control. More than 20 white
        ' pixels means a page was drawn; a preview that shows only its background gives a count
        ' near 0 and is recorded as "empty".
        Dim c As PrintPreviewControl = d.PrintPreviewControl
        c.Refresh()
        Using b As New System.Drawing.Bitmap(c.Width, c.Height)
            c.DrawToBitmap(b, New System.Drawing.Rectangle(0, 0, c.Width, c.Height))
            Dim white As Integer = Enumerable.Range(0, c.Height).Count(Function(y) b.GetPixel(c.Width \ 2, y).ToArgb() = System.Drawing.Color.White.ToArgb())
            Previews.Add(If(white > 20, "page", "empty"))
        End Using
        d.Close()
    End Sub

    ''' <summary>
    ''' Shared by all tests and filled by every Preview call. Only the printing test clears it and
    ''' reads it, so the other tests only add to it.
    ''' </summary>
    Private Shared ReadOnly Previews As New List(Of String)

    ''' <summary>
    ''' A new patient with two tests through the lookup, 100 off and 300 in cash plus 500 by bank.
    ''' </summary>
    Private Shared Sub TypeBill(ByVal f As FrmNewPatient, ByVal name As String, ByVal dialogs As Dialogs)
        ' Totals this produces: 600 + 400 = 1000 for the two tests, minus the 100 discount gives
        ' 900 net. Payment is 300 cash plus 500 by bank, 800 in all, which leaves a balance of
        ' 100. The "Mrs." title also makes the form choose FEMALE.
        f.TxtMobile.Text = "9876504321"
        f.CmbSuffix.SelectedItem = "Mrs."
        f.TxtPName.Text = name
        f.TxtAge.Text = "34"
        f.TxtEmail.Text = "t4@example.com"
        f.TxtDName.Text = Doctor
        ' The steps are queued before the click because the lookup is modal: PerformClick does not
        ' return until the lookup closes, and the Dialogs timer runs each step while the modal
        ' loop pumps messages. The third lookup is closed with Button2, which ends the picking.
        dialogs.Then(Of FrmSearch)(Sub(s) Pick(s, "T4 Lipid")).Then(Of FrmSearch)(Sub(s) Pick(s, "T4 Chest")).Then(Of FrmSearch)(Sub(s) s.Button2.PerformClick())
        f.BtnSearchG.PerformClick()
        f.TxtDAmt.Text = "100"
        f.CmbPMode.SelectedItem = "Bank"
        f.TxtPaid.Text = "300"
        f.TxtPaidBank.Text = "500"
    End Sub

    ''' <summary>
    ''' Asserting here makes a missing row fail with a clear message, instead of a null reference
    ''' inside Vals later.
    ''' </summary>
    Private Shared Function Row(ByVal sql As String, ByVal ParamArray values() As Object) As DataRow
        Dim r As DataRow = CLayer.getDataRow(sql, values)
        Assert.NotNull(r)
        Return r
    End Function

    ''' <summary>
    ''' The row's values of the columns, joined by "|".
    ''' </summary>
    Private Shared Function Vals(ByVal r As DataRow, ByVal ParamArray columns() As String) As String
        ' For example, columns "tamt" and "damt" of a row holding 1000 and 100 give "1000|100".
        ' Values are compared as text, so the database's own number formatting is part of the
        ' expectation.
        Return String.Join("|", columns.Select(Function(c) r(c).ToString()))
    End Function

    ''' <summary>
    ''' One bill is traced through every table it writes to, and then through the dashboard's day
    ''' totals.
    ''' </summary>
    <Fact>
    Public Sub ANewBillStoresItsRowsAdvancesTheNumberAndShowsOnTheDashboard()
        ' boxes.Text holds the messages shown during the test; the assertions further down show
        ' them joined by line feeds. Using disposes both helpers even when an assertion fails.
        Using boxes As New MsgBoxes(), dialogs As New Dialogs()
            Dim main As FrmMain = Start()
            Try
                ' Button8 loads the day, so the cash and bank totals read next are the figures
                ' from before this bill.
                main.Button8.PerformClick()
                Dim cash As Double = Val(main.LabBillCash.Text), bank As Double = Val(main.LabBillBank.Text)
                ' Only the bill_set row with status 1 is read. Its ncurr is the number after the
                ' slash in the new reference number.
                Dim ncurr As Integer = CLayer.getValue("select ncurr from bill_set where status=1")
                Dim nfrom As Integer = CLayer.getValue("select nfrom from bill_set where status=1")
                Dim f As FrmNewPatient = Billing(main)
                Dim refno As String = f.TxtRefNo.Text
                Assert.Equal("2026/" & ncurr, refno)

                TypeBill(f, "T4 Asha Varma", dialogs)
                Assert.Equal("FEMALE", f.CmbSex.Text)
                Assert.Equal("1000.00", f.LabTotal.Text)
                Assert.Equal("900", f.LabNAmt.Text)
                Assert.Equal("100", f.LabBal.Text)
                ' Saving opens a print preview. Queuing the step right before the click lets
                ' Preview close it, and Left = 0 then proves that the preview did open.
                dialogs.Then(Of PrintPreviewDialog)(AddressOf Preview)
                f.BtnSave.PerformClick()
                Assert.Equal(0, dialogs.Left)

                ' The patients row keeps the title and the name with a space between them, while
                ' patient_mas keeps them without the space. paddr holds the mobile number.
                Dim p As DataRow = Row("select * from patients where refno=?", refno)
                Assert.Equal("Mrs. T4 Asha Varma|" & Doctor & "|9876504321|t4@example.com", Vals(p, "pname", "dname", "paddr", "pemail"))
                Assert.Equal("1000|100|300|500", Vals(p, "tamt", "damt", "pamt", "bank_amt"))
                Assert.Equal("Mrs.T4 Asha Varma", CLayer.getValue("select pname from patient_mas where pid=?", p("pid")))
                Assert.Equal({Lipid & " 600 PATHOLOGY", XRay & " 400 RADIOLOGY"}, CLayer.getDataTable("select * from bill_det where billno=? order by slno", refno).Rows.Cast(Of DataRow).Select(Function(r) r("iname") & " " & r("irate") & " " & r("idept")))
                ' A new bill's result rows start with '-' as their result, and exactly two are
                ' expected for this bill.
                Assert.Equal(2L, CLng(CLayer.getValue("select count(*) from test_result where refno=? and tresult='-'", refno)))
                ' The 600 PATHOLOGY rate goes to lamt and the 400 RADIOLOGY rate goes to xamt;
                ' eamt and scamt stay 0.
                Assert.Equal("600|400|0|0", Vals(Row("select * from drdeptref where refno=?", refno), "lamt", "xamt", "eamt", "scamt"))
                ' One accounts entry is written per payment mode. Ordering by ehead puts "Bank"
                ' before "CASH".
                Assert.Equal({"Bank 500", "CASH 300"}, CLayer.getDataTable("select * from acc_entry where edesc=? and ahead='LabFees' order by ehead", refno).Rows.Cast(Of DataRow).Select(Function(r) r("ehead") & " " & r("incamt")))
                ' Saving advances both counters by one, and the form already shows the next
                ' reference number for a further bill.
                Assert.Equal({ncurr + 1, nfrom + 1}, {CInt(CLayer.getValue("select ncurr from bill_set where status=1")), CInt(CLayer.getValue("select nfrom from bill_set where status=1"))})
                Assert.Equal("2026/" & (ncurr + 1), f.TxtRefNo.Text)

                f.BtnClose.PerformClick()
                ' Checking CheckBox1 is what brings the dashboard up to date before its list and
                ' its cash and bank figures are read.
                main.CheckBox1.Checked = True
                Assert.Contains(refno, CType(main.GVRef.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("refno").ToString()))
                Assert.Equal(cash + 300, Val(main.LabBillCash.Text))
                Assert.Equal(bank + 500, Val(main.LabBillBank.Text))
                ' Reloading the day keeps the details of the bill the list opens on.
                main.Button8.PerformClick()
                ' After the reload, the total label shows the net amount of whichever bill the
                ' list is positioned on, formatted with two decimals; a net amount of 900 would
                ' show as "900.00".
                Assert.Equal(Format(Val(CType(main.GVRef.CurrentRow.DataBoundItem, DataRowView)("namt")), "#0.00"), main.LabBillTotal.Text)
            Finally
                main.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ARemovedTestTakesItsRateOffItsOwnDepartment()
        Using boxes As New MsgBoxes(), dialogs As New Dialogs()
            Dim main As FrmMain = Start()
            Try
                Dim f As FrmNewPatient = Billing(main)
                TypeBill(f, "T4 Removed", dialogs)
                ' Row 0 is the lipid test, because it was picked first. Removing it takes its 600
                ' off the total and off the lab amount only: 1000 becomes 400, the lab amount
                ' becomes 0 and the X-ray amount stays 400.
                f.Dg.CurrentRowIndex = 0
                f.BtnRemove.PerformClick()
                Assert.Equal({"400.00", "0", "400"}, {f.LabTotal.Text, f.Lablamt.Text, f.LabXAmt.Text})
            Finally
                main.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' With an empty name but a test, the name message comes first; with a name but no test, the
    ''' empty-bill message comes. In either case nothing is saved under the form's reference number.
    ''' </summary>
    <Theory>
    <InlineData("", True, "Save: Enter patient name")>
    <InlineData("T4 No Test", False, "Save: No entries to process ?")>
    Public Sub ABillWithoutNameOrTestIsRefused(ByVal name As String, ByVal withTest As Boolean, ByVal message As String)
        Using boxes As New MsgBoxes(), dialogs As New Dialogs()
            Dim main As FrmMain = Start()
            Try
                Dim f As FrmNewPatient = Billing(main)
                Dim refno As String = f.TxtRefNo.Text
                f.TxtPName.Text = name
                f.TxtAge.Text = "30"
                f.TxtDName.Text = Doctor
                If withTest Then
                    dialogs.Then(Of FrmSearch)(Sub(s) Pick(s, "T4 Chest")).Then(Of FrmSearch)(Sub(s) s.Button2.PerformClick())
                    f.BtnSearchG.PerformClick()
                End If
                f.BtnSave.PerformClick()
                Assert.Equal(message, boxes.Text)
                Assert.False(CLayer.check("select * from patients where refno=?", refno))
            Finally
                main.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub APatientPickedFromTheRegisterIsBilledUnderItsId()
        ' The phone number's rows are deleted and one is inserted with pid max + 1, so the
        ' register holds exactly one patient with that number. The last assertion checks that
        ' billing this patient leaves it at one.
        CLayer.executeUpdate("delete from patient_mas where pphone='9000040404'")
        Dim pid As Integer = CLayer.getValue("select max(pid) from patient_mas") + 1
        CLayer.executeUpdate("insert into patient_mas values(?,'Mr.T4 Ravi Nair','MALE',52,'Years','ravi@example.com','9000040404','-')", pid)
        Using boxes As New MsgBoxes(), dialogs As New Dialogs()
            Dim main As FrmMain = Start()
            Try
                Dim f As FrmNewPatient = Billing(main)
                ' Only the first six digits are typed; they become the register's search text.
                f.TxtMobile.Text = "900004"
                ' "New Patient" takes none; then the patient is chosen by the mobile number.
                dialogs.Then(Of FrmPatientMas)(Sub(m) m.BtnNew.PerformClick())
                f.Button2.PerformClick()
                ' Choosing "New Patient" in the register clears the mobile box and sets the
                ' patient id back to "0".
                Assert.Equal("", f.TxtMobile.Text)
                Assert.Equal("0", f.TxtPId.Text)
                f.TxtMobile.Text = "900004"
                dialogs.Then(Of FrmPatientMas)(Sub(m)
                                                   Assert.Equal("900004", m.TxtSearch.Text)
                                                   ' The partial number matches only the inserted
                                                   ' patient, and Button1 takes that patient into the
                                                   ' bill.
                                                   Assert.Equal(1, m.Dgv1.Rows.Count)
                                                   m.Button1.PerformClick()
                                               End Sub)
                f.Button2.PerformClick()
                ' The stored name, saved as title and name without a space, comes back split into
                ' the title box and the name box, and the register's pid fills TxtPId.
                Assert.Equal({"Mr.", "T4 Ravi Nair", "52", "9000040404", "ravi@example.com", CStr(pid)}, {f.CmbSuffix.Text, f.TxtPName.Text, f.TxtAge.Text, f.TxtMobile.Text, f.TxtEmail.Text, f.TxtPId.Text})

                Dim refno As String = f.TxtRefNo.Text
                f.TxtDName.Text = Doctor
                ' Three steps are queued in order: the pick, closing the lookup, and then the
                ' preview that saving opens.
                dialogs.Then(Of FrmSearch)(Sub(s) Pick(s, "T4 Chest")).Then(Of FrmSearch)(Sub(s) s.Button2.PerformClick()).Then(Of PrintPreviewDialog)(AddressOf Preview)
                f.BtnSearchG.PerformClick()
                f.BtnSave.PerformClick()
                ' The bill is saved under the picked patient's pid and adds no second register row
                ' for the same phone number.
                Assert.Equal(pid, CInt(CLayer.getValue("select pid from patients where refno=?", refno)))
                Assert.Equal(1L, CLng(CLayer.getValue("select count(*) from patient_mas where pphone='9000040404'")))
            Finally
                main.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TheBillAndItsBarcodeLabelPrintInThePreviewEachTime()
        Using boxes As New MsgBoxes(), dialogs As New Dialogs()
            Dim main As FrmMain = Start()
            Try
                ' Cleared so that only this test's previews are counted.
                Previews.Clear()
                Dim f As FrmNewPatient = Billing(main)
                Dim printed As New List(Of String)
                ' These handlers record every page the bill document and the label document print,
                ' together with the values on the form at that moment. The bill's DocumentName
                ' carries "Bill:" and the reference number.
                AddHandler f.PDoc.PrintPage, Sub(s, e) printed.Add("bill " & f.PDoc.DocumentName & " " & f.TxtPName.Text.Trim & " " & f.LabNAmt.Text)
                AddHandler f.PDocBC.PrintPage, Sub(s, e) printed.Add("label " & f.TxtRefNo.Text & " " & f.TxtPName.Text.Trim)
                Dim refno As String = f.TxtRefNo.Text
                TypeBill(f, "T4 Meera Iyer", dialogs)
                dialogs.Then(Of PrintPreviewDialog)(AddressOf Preview)
                f.BtnSave.PerformClick()

                ' Setting the reference number and calling find reloads the saved bill, which
                ' turns BtnSave into a reprint.
                f.TxtRefNo.Text = refno
                f.find()
                ' Three previews are queued: one for the reprint and one for each of the two
                ' barcode-label prints by Button9. With the first save's preview, that makes four.
                dialogs.Then(Of PrintPreviewDialog)(AddressOf Preview).Then(Of PrintPreviewDialog)(AddressOf Preview).Then(Of PrintPreviewDialog)(AddressOf Preview)
                f.BtnSave.PerformClick()
                f.Button9.PerformClick()
                f.Button9.PerformClick()
                Assert.Equal({"bill Bill:" & refno & " T4 Meera Iyer 900", "bill Bill:" & refno & " T4 Meera Iyer 900", "label " & refno & " T4 Meera Iyer", "label " & refno & " T4 Meera Iyer"}, printed)
                Assert.Equal({"page", "page", "page", "page"}, Previews)
                ' An empty text means no message box was shown during any of the prints.
                Assert.Equal("", boxes.Text)

                ' Without a letterhead row in billtext the bill prints the built-in letterhead.
                Dim letterhead As DataRow = CLayer.getDataRow("select * from billtext")
                ' The letterhead row is deleted only inside the Try. The Finally puts back the
                ' saved row's ten values, so later tests print with it again. This relies on
                ' billtext holding a row with ten columns.
                CLayer.executeUpdate("delete from billtext")
                Try
                    dialogs.Then(Of PrintPreviewDialog)(AddressOf Preview)
                    f.BtnSave.PerformClick()
                Finally
                    CLayer.executeUpdate("insert into billtext values(?,?,?,?,?,?,?,?,?,?)", letterhead.ItemArray)
                End Try
                ' The fifth preview is still a drawn page, so the built-in letterhead printed.
                Assert.Equal({"page", "page", "page", "page", "page"}, Previews)
                Assert.Equal("", boxes.Text)
            Finally
                main.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ABillFoundThroughTheSearchTakesThePatientsCorrections()
        ' Creates a bill numbered T4/31 with a single 250 ESR test, so the search has a known bill
        ' to find.
        TestData.Bill("T4/31", Now, 0, 250, 0, "T4 ESR", 250)
        Using boxes As New MsgBoxes(), dialogs As New Dialogs()
            Dim main As FrmMain = Start()
            Try
                Dim f As FrmNewPatient = Billing(main)
                dialogs.Then(Of FrmSearchBill)(Sub(s)
                                                   ' The second search option is used, with the
                                                   ' reference number typed into Tb2. Button1 runs the
                                                   ' search and takes the bill into the billing window.
                                                   s.CmbSearchOn.SelectedIndex = 1
                                                   s.Tb2.Text = "T4/31"
                                                   s.Button1.PerformClick()
                                               End Sub)
                f.BtnSearchRef.PerformClick()
                ' A bill that is found turns Save into Print, and its net amount and test rows are
                ' loaded.
                Assert.Equal({"T4/31", "Print", "250"}, {f.TxtRefNo.Text, f.BtnSave.Text, f.LabNAmt.Text})
                Assert.Equal("T4 ESR", CType(f.Dg.DataSource, DataTable).Rows(0)("iname"))

                f.CmbSuffix.SelectedItem = "Mrs."
                f.TxtAge.Text = "41"
                f.TxtEmail.Text = "fixed@example.com"
                dialogs.Then(Of PrintPreviewDialog)(AddressOf Preview)
                f.BtnSave.PerformClick()
                Dim p As DataRow = Row("select * from patients where refno='T4/31'")
                ' The title is saved in front of the stored name and sets the sex. Age and email
                ' are updated too, and the amount of 250 stays as it was.
                Assert.Equal("Mrs. T4/31|41|FEMALE|fixed@example.com|250", Vals(p, "pname", "page", "psex", "pemail", "tamt"))
            Finally
                main.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Cancelling keeps the patients row and the bill rows but clears every amount, and removes the
    ''' accounts entries and the department split.
    ''' </summary>
    <Fact>
    Public Sub ACancelledBillKeepsItsRowsWithoutAmountsOrEntries()
        Using boxes As New MsgBoxes(), dialogs As New Dialogs()
            Dim main As FrmMain = Start()
            Try
                Dim f As FrmNewPatient = Billing(main)
                Dim refno As String = f.TxtRefNo.Text
                TypeBill(f, "T4 Kiran Das", dialogs)
                dialogs.Then(Of PrintPreviewDialog)(AddressOf Preview)
                f.BtnSave.PerformClick()

                f.TxtRefNo.Text = refno
                f.find()
                ' Button7 opens the cancel panel. BtnDel asks for confirmation, and the test
                ' expects that question to be the last message shown.
                f.Button7.PerformClick()
                Assert.True(f.Panel4.Visible)
                f.TxtCancelNote.Text = "Sample not given"
                f.BtnDel.PerformClick()
                Assert.EndsWith("Are you sure to Cancel Ref:" & refno, boxes.Text)
                Dim p As DataRow = Row("select * from patients where refno=?", refno)
                Assert.Equal("Sample not given|Mrs. T4 Kiran Das(Cancelled)", Vals(p, "can_note", "pname"))
                Assert.Equal("0|0|0|0", Vals(p, "tamt", "damt", "pamt", "bank_amt"))
                Assert.Equal(0.0, CDbl(CLayer.getValue("select sum(icost) from bill_det where billno=?", refno)))
                Assert.False(CLayer.check("select * from acc_entry where edesc=?", refno))
                Assert.False(CLayer.check("select * from drdeptref where refno=?", refno))
            Finally
                main.Dispose()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("Nil", "", "Error: Please enter the reason for cancellation")>
    <InlineData("nurse1", "Duplicate", "Sorry: Cancell Not allowed. Some results are already saved.")>
    Public Sub AUsersCancelWithoutReasonOrAfterResultsIsRefused(ByVal resultUser As String, ByVal reason As String, ByVal message As String)
        ' The case name goes into the reference number, so each case has its own bill. The old
        ' rows are deleted first so that reruns start clean.
        Dim refno As String = "T4/4" & resultUser
        CLayer.executeUpdate("delete from patients where refno=?", refno)
        CLayer.executeUpdate("delete from bill_det where billno=?", refno)
        TestData.Bill(refno, Now, 0, 100, 0, "T4 CRP", 100)
        ' A bill_det scode of "nurse1" makes the cancel refuse because results are saved. "Nil"
        ' passes that check, so the empty reason is what gets refused.
        CLayer.executeUpdate("update bill_det set scode=? where billno=?", resultUser, refno)
        Using boxes As New MsgBoxes()
            Dim main As FrmMain = Start()
            Try
                Dim f As FrmNewPatient = Billing(main)
                f.TxtRefNo.Text = refno
                f.find()
                ' Set after find, so only the cancel runs with the User role. The Finally block
                ' restores Admin because UserMode is shared by all tests.
                CLayer.UserMode = "User"
                f.Button7.PerformClick()
                ' The refusal may come when the panel opens or when BtnDel is pressed; this check
                ' lets each case reach its own message.
                If f.Panel4.Visible Then
                    f.TxtCancelNote.Text = reason
                    f.BtnDel.PerformClick()
                End If
                Assert.StartsWith(message, boxes.Text)
                ' can_note stays '-' and the accounts entries remain, so the bill was left
                ' untouched.
                Assert.Equal("-", CLayer.getValue("select can_note from patients where refno=?", refno))
                Assert.True(CLayer.check("select * from acc_entry where edesc=?", refno))
            Finally
                CLayer.UserMode = "Admin"
                main.Dispose()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("CASH", "pamt", 1)>
    <InlineData("Bank", "bank_amt", 2)>
    Public Sub AReceiptPaysTheBalanceAndShowsOnTheDashboard(ByVal mode As String, ByVal column As String, ByVal n As Integer)
        ' Each mode gets its own reference number, T4/51 for cash and T4/52 for bank. The bill
        ' this creates shows 550 total, 300 paid and 250 balance in the receipt window.
        Dim refno As String = "T4/5" & n
        TestData.Bill(refno, Now, 50, 200, 100, "T4 LFT", 600)
        Using boxes As New MsgBoxes()
            Dim main As FrmMain = Start()
            Try
                main.Button8.PerformClick()
                ' The receipt label of the chosen mode is read before paying, to compare with the
                ' day's figure afterwards.
                Dim before As Double = Val(If(mode = "CASH", main.LabRecCash, main.LabRecBank).Text)
                ' The dashboard's Receipt button opens the bill chosen in the day's list.
                main.GVRef.CurrentCell = main.GVRef.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("RefNo").Value = refno).Cells("RefNo")
                main.Button19.PerformClick()
                Dim f As FrmReceiptEntry = main.MdiChildren.OfType(Of FrmReceiptEntry).Single()
                Assert.Equal({"550", "300", "250"}, {f.LabTotal.Text, f.TxtPAid.Text, f.LabBal.Text})
                f.CmbPMode.SelectedItem = mode
                ' A negative amount is refused with "Invalid Entry". The same bill then takes 250,
                ' after the save confirmation.
                f.TxtAmt.Text = "-250"
                f.BtnSave.PerformClick()
                f.TxtAmt.Text = "250"
                f.BtnSave.PerformClick()
                Assert.Equal("Error: Invalid Entry" & vbLf & "Save: Do you want to save ?", boxes.Text)
                Dim p As DataRow = Row("select * from patients where refno=?", refno)
                ' The balance is fully paid. With cash, pamt goes from 200 to 450; by bank,
                ' bank_amt goes from 100 to 350.
                Assert.Equal(0.0, p("tamt") - p("damt") - p("pamt") - p("bank_amt"))
                Assert.Equal(If(mode = "CASH", 450.0, 350.0), CDbl(p(column)))
                Assert.Equal(mode & " 250", CLayer.getDataTable("select * from acc_entry where edesc=? and ahead='LabFees(Balance)'", refno).Rows.Cast(Of DataRow).Select(Function(r) r("ehead") & " " & r("incamt")).Single())
                f.BtnClose.PerformClick()
                main.CheckBox1.Checked = True
                Assert.Equal(before + 250, Val(If(mode = "CASH", main.LabRecCash, main.LabRecBank).Text))
            Finally
                main.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The rows added here are deleted first, so each run can add them again without hitting the
    ''' "already in the list" refusal.
    ''' </summary>
    <Fact>
    Public Sub DoctorsCategoriesAndTitlesAddedAreOfferedInTheBillingWindow()
        CLayer.executeUpdate("delete from dr_tab where drname='Dr. T4 Rao'")
        CLayer.executeUpdate("delete from categ_mas where categ_name='T4 Camp'")
        CLayer.executeUpdate("delete from listtab where litem='T4Prof.'")
        Using boxes As New MsgBoxes(), dialogs As New Dialogs()
            Dim main As FrmMain = Start()
            Try
                main.DoctorsToolStripMenuItem.PerformClick()
                Dim list As FrmDoctors = main.MdiChildren.OfType(Of FrmDoctors).Single()
                Assert.Contains(Doctor, list.LstName.Items.Cast(Of String))
                ' Disposed so that this doctors list is not among the MDI children when the later
                ' FrmDoctors steps look for their windows.
                list.Dispose()

                Dim f As FrmNewPatient = Billing(main)
                dialogs.Then(Of FrmDoctors)(Sub(d)
                                                d.TxtName.Text = "Dr. T4 Rao"
                                                d.TxtPhone.Text = "9000012345"
                                                d.BtnSave.PerformClick()
                                                d.BtnClose.PerformClick()
                                            End Sub)
                ' Button1 of the billing window opens the doctor entry, Button3 the category
                ' entry, and the main menu the title entry. Each step saves one name and closes
                ' its window, and Left = 0 proves all three opened.
                f.Button1.PerformClick()
                dialogs.Then(Of FrmDoctors)(Sub(d)
                                                Assert.Equal("Category", d.Label2.Text)
                                                d.TxtName.Text = "T4 Camp"
                                                d.BtnSave.PerformClick()
                                                d.BtnClose.PerformClick()
                                            End Sub)
                f.Button3.PerformClick()
                dialogs.Then(Of FrmDoctors)(Sub(d)
                                                d.TxtName.Text = "T4Prof."
                                                d.BtnSave.PerformClick()
                                                d.BtnClose.PerformClick()
                                            End Sub)
                main.NameTitlesToolStripMenuItem.PerformClick()
                Assert.Equal(0, dialogs.Left)

                ' Typing part of the name narrows the doctor list to the one match.
                f.TxtDName.Text = "T4 R"
                Assert.Equal({"Dr. T4 Rao"}, f.LstDName.Items.Cast(Of String))
                f.TxtDName.Text = "Dr. T4 Rao"
                ' gettooltip sets the doctor box's tooltip to the phone number saved with that
                ' doctor.
                f.gettooltip()
                Assert.Equal("9000012345", f.ToolTip1.GetToolTip(f.TxtDName))
                f.BtnClose.PerformClick()
                ' A fresh billing window loads the new category into its list and the new title at
                ' the end of its title list.
                Dim g As FrmNewPatient = Billing(main)
                Assert.Contains("T4 Camp", g.LstCateg.Items.Cast(Of String))
                Assert.Equal("T4Prof.", g.CmbSuffix.Items.Cast(Of String).Last())
                Assert.Equal("", boxes.Text)
            Finally
                main.Dispose()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("Doctor", "", "Save: Enter the doctor name")>
    <InlineData("Doctor", Doctor, "Add: Dr. T4 Menon is already in the list")>
    <InlineData("Title", "Mr.", "Add: Mr. is already in the list")>
    Public Sub AnEmptyOrListedNameIsRefused(ByVal kind As String, ByVal name As String, ByVal message As String)
        Using boxes As New MsgBoxes()
            Dim f As New FrmDoctors
            ' setup chooses which list the window edits; the "Title" case saves into listtab.
            f.setup(kind)
            f.Show()
            Try
                ' Adds the counts of both tables, so the assertion after the refusal shows that no
                ' row was added to either of them.
                Dim rows As Long = CLng(CLayer.getValue("select count(*) from dr_tab")) + CLng(CLayer.getValue("select count(*) from listtab"))
                f.TxtName.Text = name
                f.BtnSave.PerformClick()
                Assert.Equal(message, boxes.Text)
                Assert.Equal(rows, CLng(CLayer.getValue("select count(*) from dr_tab")) + CLng(CLayer.getValue("select count(*) from listtab")))
            Finally
                f.Dispose()
            End Try
        End Using
    End Sub
End Class

''' <summary>
''' Works the modal windows the billing forms open: each step runs on the next window of its type
''' that opens, in order.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    ''' <summary>
    ''' The pending steps, each holding the window type it waits for and the action to run on it.
    ''' Steps run strictly in queue order, so a window of another type is ignored while an earlier
    ''' step still waits.
    ''' </summary>
    Private ReadOnly steps As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))
    ''' <summary>
    ''' Windows already handed to a step, so a window that stays open after its step is not matched
    ''' again by the next step of the same type.
    ''' </summary>
    Private ReadOnly seen As New HashSet(Of Form)
    ''' <summary>
    ''' A Tick timer runs on the UI thread through the message loop, including the loop of a modal
    ''' dialog, which is how steps reach windows opened by ShowDialog.
    ''' </summary>
    Private WithEvents timer As New Timer With {.Interval = 50}

    Public Sub New()
        timer.Start()
    End Sub

    ''' <summary>
    ''' The typed action is wrapped so that it casts the matched form back to T. Returning Me lets
    ''' the calls be chained.
    ''' </summary>
    Public Function [Then](Of T As Form)(ByVal action As Action(Of T)) As Dialogs
        steps.Enqueue(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) action(CType(f, T))))
        Return Me
    End Function

    ''' <summary>
    ''' The steps whose window has not opened.
    ''' </summary>
    Public ReadOnly Property Left As Integer
        Get
            ' Tests assert 0 here to prove that every window they expected did open.
            Return steps.Count
        End Get
    End Property

    ''' <summary>
    ''' Only the head step is checked on each tick. OpenForms is copied with ToList because the
    ''' action can open or close forms.
    ''' </summary>
    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        If steps.Count = 0 Then Exit Sub
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' The window must be visible, so a form that has been created but not shown yet is
            ' skipped. seen.Add is false for a window already handled.
            If f.GetType() Is steps.Peek().Key AndAlso f.Visible AndAlso seen.Add(f) Then
                Dim action As Action(Of Form) = steps.Dequeue().Value
                ' Stopped while the action runs, because clicks inside it can pump messages and
                ' would start a nested tick. It is restarted in Finally even when an assertion in
                ' the action throws.
                timer.Stop()
                Try
                    action(f)
                Finally
                    timer.Start()
                End Try
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the timer is stopped; steps still queued stay counted in Left.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub
End Class
