Imports System.IO
Imports System.Reflection

''' <summary>
''' A patient's history and visits, the backup of the database and the purge of old data.
''' </summary>
Public Class HistoryBackupPurgeTests

    ''' <summary>
    ''' Runs the action on the form of type T once the program shows it, from a timer, while the
    ''' program waits in that form's ShowDialog. Disposing the timer stops the watch.
    ''' </summary>
    Private Shared Function OnDialog(Of T As Form)(ByVal action As Action(Of T)) As Timer
        ' A WinForms timer ticks on the UI thread, so its ticks still run inside the modal loop of
        ' the ShowDialog being watched.
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                ' Only a visible form counts, so one that is built but not yet
                                ' shown is skipped until a later tick.
                                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If f Is Nothing Then Exit Sub
                                ' Stopping and disposing before the action stops another tick from
                                ' running it a second time while the action's own dialogs are
                                ' pumping messages.
                                tm.Stop()
                                tm.Dispose()
                                action(f)
                            End Sub
        tm.Start()
        ' Returned so the caller's Using disposes it when the dialog never appears, ending the
        ' watch.
        Return tm
    End Function

    Private Shared Sub DoubleClick(ByVal c As Control)
        ' OnDoubleClick is protected, so reflection raises the DoubleClick event of a control such
        ' as a label without a real mouse.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' A registered patient (patient_mas) as the billing window stores a new one.
    ''' </summary>
    Private Shared Sub Patient(ByVal pid As Integer, ByVal name As String, ByVal mobile As String)
        ' The name is stored as "Mrs." joined with no space, which is what the visit window's
        ' patient grid shows.
        CLayer.executeUpdate("insert into patient_mas(pid,pname,psex,page,age_type,paddr,pphone,pdesc) values(?,?,'Female',41,'Years','-',?,'-')", pid, "Mrs." & name, mobile)
    End Sub

    ''' <summary>
    ''' A bill of a registered patient: the bill carries the patient's id, name and mobile number.
    ''' </summary>
    Private Shared Sub PatientBill(ByVal refno As String, ByVal pid As Integer, ByVal name As String, ByVal mobile As String, ByVal rdate As Date, ByVal ParamArray tests() As Object)
        TestData.Bill(refno, rdate, 0, 100, 0, tests)
        ' The bill holds the mobile number in paddr and the name with "Mrs. " plus a space, the
        ' form the history window's patient grid shows.
        CLayer.executeUpdate("update patients set pid=?,pname=?,paddr=? where refno=?", pid, "Mrs. " & name, mobile, refno)
    End Sub

    ''' <summary>
    ''' A test with one parameter (test_report); returns the parameter's code.
    ''' </summary>
    Private Shared Function TestItem(ByVal iname As String, ByVal tname As String) As Object
        CLayer.executeUpdate("insert into test_report(tname,slno,icateg,iname,nvalue,nunit,tnote,ttype,idept,rtype,hrange,rrange) values(?,1,'Blood',?,'12-16','g/dl','-','Test Item','PATHOLOGY','Numeric','-','12#16')", tname, iname)
        ' The highest tcode is taken as the new row's code, which Result then stores with each
        ' saved value.
        Return CLayer.getValue("select max(tcode) from test_report")
    End Function

    ''' <summary>
    ''' The result saved for a parameter of the test at position bslno of a bill.
    ''' </summary>
    Private Shared Sub Result(ByVal tcode As Object, ByVal refno As String, ByVal bslno As Integer, ByVal value As String)
        ' bslno is the test's position in the bill: in H10/2, XR10 is 1 and HB10 is 2.
        CLayer.executeUpdate("insert into test_result(tcode,tresult,refno,munit,nvalues,bslno,test_memo) values(?,?,?,'g/dl','12-16',?,'')", tcode, value, refno, bslno)
    End Sub

    Private Shared Function Column(ByVal grid As DataGridView, ByVal col As DataGridViewColumn) As String()
        ' FormattedValue gives the text as the grid shows it, so amounts compare as "250.00".
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(col.Index).FormattedValue)).ToArray()
    End Function

    Private Shared Function OpenFromMenu(Of T As Form)(ByVal main As FrmMain, ByVal item As ToolStripMenuItem) As T
        item.PerformClick()
        ' Single fails the test when the menu item opened no child of that type, or more than one.
        Return main.MdiChildren.OfType(Of T)().Single()
    End Function

    <Fact>
    Public Sub HistoryShowsEveryBillOfThePatientWithTheResultsOfItsTests()
        ' Two patients share one mobile number; the history follows the chosen one's id.
        Patient(9101, "Hist Ten", "9810000010")
        Patient(9102, "Hist Eleven", "9810000010")
        ' One parameter for HB10 only; XR10 has none, so its result row stays blank.
        Dim hb As Object = TestItem("HB10", "Haemoglobin")
        PatientBill("H10/1", 9101, "Hist Ten", "9810000010", New Date(2030, 4, 2, 9, 0, 0), "HB10", 100)
        PatientBill("H10/2", 9101, "Hist Ten", "9810000010", New Date(2030, 5, 7, 11, 0, 0), "XR10", 300, "HB10", 100)
        PatientBill("H10/3", 9102, "Hist Eleven", "9810000010", New Date(2030, 5, 8, 10, 0, 0), "HB10", 100)
        Result(hb, "H10/1", 1, "11.2")
        Result(hb, "H10/2", 2, "13.5")
        Result(hb, "H10/3", 1, "9.0")
        CLayer.UserMode = "Admin"
        Using boxes As New MsgBoxes(), main As New FrmMain
            main.Show()
            Dim f As FrmPatHistory = OpenFromMenu(Of FrmPatHistory)(main, main.PatientTestToolStripMenuItem)
            ' Setting the text runs the search at once; both patients with the number appear,
            ' Eleven before Ten.
            f.TxtSearch.Text = "9810000010"
            Assert.Equal({"Mrs. Hist Eleven", "Mrs. Hist Ten"}, Column(f.DgvPatient, f.PatName))
            ' Choosing Hist Ten (row 1) fills the bill grid with its bills only; H10/3 is left out
            ' although the mobile number matches.
            f.DgvPatient.CurrentCell = f.DgvPatient.Rows(1).Cells(f.PatName.Index)
            Assert.Equal({"H10/1", "H10/2"}, Column(f.DgvBill, f.BillNo))
            ' One row per test of each bill: H10/1 gives one row and H10/2 gives two.
            Assert.Equal({"H10/1", "H10/2", "H10/2"}, Column(f.DgvResult, f.ResNo))
            Assert.Equal({"HB10", "XR10", "HB10"}, Column(f.DgvResult, f.ResTest))
            Assert.Equal({"Haemoglobin", "", "Haemoglobin"}, Column(f.DgvResult, f.ResItem))
            ' XR10 has no parameter and no saved result, so its item and value cells are empty.
            Assert.Equal({"11.2", "", "13.5"}, Column(f.DgvResult, f.ResValue))
        End Using
    End Sub

    <Fact>
    Public Sub VisitHistoryShowsThePatientsBillsByDate()
        Patient(9201, "Visit Ten", "9820000010")
        Patient(9202, "Visit Eleven", "9820000010")
        PatientBill("V10/2", 9201, "Visit Ten", "9820000010", New Date(2030, 6, 9, 16, 30, 0), "CBC", 250, "ESR", 150)
        ' V10/1 is stored after V10/2 but is dated earlier, and the grid lists it first, so the
        ' order follows the date.
        PatientBill("V10/1", 9201, "Visit Ten", "9820000010", New Date(2030, 6, 1, 10, 0, 0), "CBC", 250)
        PatientBill("V10/3", 9202, "Visit Eleven", "9820000010", New Date(2030, 6, 5, 10, 0, 0), "CBC", 250)
        CLayer.UserMode = "Admin"
        Using boxes As New MsgBoxes(), main As New FrmMain
            main.Show()
            Dim f As FrmPatVisit = OpenFromMenu(Of FrmPatVisit)(main, main.PatientVisitHistoryToolStripMenuItem)
            f.TxtSearch.Text = "Visit Ten"
            Assert.Equal({"Mrs.Visit Ten"}, Column(f.DgvPatient, f.PatName))
            f.DgvPatient.CurrentCell = f.DgvPatient.Rows(0).Cells(f.PatName.Index)
            Assert.Equal({"V10/1", "V10/2"}, Column(f.DgvVisit, f.VisNo))
            ' V10/1 is 250; V10/2 is 250+150=400.
            Assert.Equal({"250.00", "400.00"}, Column(f.DgvVisit, f.VisAmt))
            ' Each bill was paid 100, so the balances are 250-100=150 and 400-100=300.
            Assert.Equal({"150.00", "300.00"}, Column(f.DgvVisit, f.VisBal))
        End Using
    End Sub

    <Fact>
    Public Sub BackupNowCopiesTheDatabaseToTheChosenFolderAndTheDashboardFollows()
        ' A fresh folder name per run keeps the single-file check from seeing copies of earlier
        ' runs.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "obratec-backup-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Try
            CLayer.UserMode = "Admin"
            Using boxes As New MsgBoxes(), main As New FrmMain
                main.Show()
                ' The live database is read before the backup, so the copy must match it byte for
                ' byte.
                Dim live As Byte() = File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "labdb2017.mdb"))
                Using OnDialog(Of FrmBackup)(Sub(b)
                                                 ' What the folder button writes after the folder dialog.
                                                 b.Txt1.Text = folder & "\"
                                                 b.Button2.PerformClick()
                                                 ' A failed backup leaves the form open; closing it lets the test fail instead of wait.
                                                 If Not b.IsDisposed Then b.Dispose()
                                             End Sub)
                    ' Button16 opens FrmBackup with ShowDialog; the timer above fills and submits
                    ' it inside that call.
                    main.Button16.PerformClick()
                End Using
                ' No message box at all may appear during a good backup.
                Assert.Equal("", boxes.Text)
                Assert.True(main.Enabled)
                Dim copy As String = Directory.GetFiles(folder).Single()
                ' The name starts with dbup and the day, month and year with no zero padding, e.g.
                ' dbup5_3_2024_.
                Assert.StartsWith("dbup" & Today.Day & "_" & Today.Month & "_" & Today.Year & "_", Path.GetFileName(copy))
                Assert.Equal(live, File.ReadAllBytes(copy))
                ' The backup also stamps today as last_backup in datetable, and the dashboard
                ' label reads it back.
                Assert.Equal(Today, CDate(CLayer.getValue("select date_value from datetable where date_type='last_backup'")).Date)
                Assert.StartsWith("Last Back up: " & CStr(Today), main.Label26.Text)
            End Using
            Using f As New FrmBackup
                f.Show()
                ' A new backup form shows the folder used last, so the choice is stored and
                ' reloaded when the form is shown.
                Assert.Equal(folder & "\", f.Txt1.Text)
            End Using
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub BackupWithoutAFolderShowsTheFormsMessage()
        ' Kept so the test can show that a refused backup leaves the stamp untouched.
        Dim last As Object = CLayer.getValue("select date_value from datetable where date_type='last_backup'")
        Using boxes As New MsgBoxes(), f As New FrmBackup
            f.Show()
            f.Txt1.Text = ""
            f.Button2.PerformClick()
            ' The recorded text starts with the box title; only the message after ": " is
            ' compared.
            Assert.Equal("Select a backup location", boxes.Text.Substring(boxes.Text.IndexOf(": ") + 2))
            Assert.False(f.IsDisposed)
        End Using
        Assert.Equal(last, CLayer.getValue("select date_value from datetable where date_type='last_backup'"))
    End Sub

    ''' <summary>
    ''' A bill with its cash entry and its doctor referral row.
    ''' </summary>
    Private Shared Sub PurgeBill(ByVal refno As String, ByVal rdate As Date)
        TestData.Bill(refno, rdate, 0, 100, 0, "CBC", 100)
        ' The referral row repeats refno and carries the bill's date, so the purge has a dated row
        ' in drdeptref too.
        CLayer.executeUpdate("insert into drdeptref values(?,?,'Dr. Test',?,100,0,0,0)", refno, rdate.Date, refno)
    End Sub

    Private Shared Function Remaining(ByVal refnos As String) As String()
        Dim rows As New List(Of String)
        ' Each bill leaves one row in patients, acc_entry (by edesc) and drdeptref, so a bill that
        ' survives shows up three times.
        For Each sql As String In {"select refno from patients where refno like ? order by refno", "select edesc from acc_entry where edesc like ? order by edesc", "select refno from drdeptref where refno like ? order by refno"}
            rows.AddRange(CLayer.getDataTable(sql, refnos).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()))
        Next
        Return rows.ToArray()
    End Function

    <Fact>
    Public Sub PurgeFromTheLabWindowRemovesTheRowsDatedUpToTheChosenDay()
        ' A day far in the past, beyond the ten-day limit the purge enforces.
        Dim day As New Date(2002, 1, 10)
        PurgeBill("P10/1", day.AddDays(-1).AddHours(9))
        ' Dated 18:00 on the chosen day itself; it is removed too, so the cut covers the whole
        ' day.
        PurgeBill("P10/2", day.AddHours(18))
        PurgeBill("P10/3", day.AddDays(1).AddHours(8))
        ' One above the highest pid keeps the two new patients clear of existing ids.
        Dim pid As Integer = CLayer.getValue("select max(pid) from patient_mas") + 1
        Patient(pid, "P10 Old", "9000001001")
        Patient(pid + 1, "P10 New", "9000001003")
        CLayer.executeUpdate("update patients set pid=? where refno='P10/1'", pid)
        ' The old patient is tied to a removed bill and the new one to the kept bill; only the
        ' first patient may vanish.
        CLayer.executeUpdate("update patients set pid=? where refno='P10/3'", pid + 1)
        Dim mode As String = CLayer.UserMode
        CLayer.UserMode = "Admin"
        Try
            Using boxes As New MsgBoxes(), lab As New FrmMainLab
                lab.Show()
                Using OnDialog(Of FrmDataClear)(Sub(d)
                                                    ' The test relies on Button1 to end the dialog, so
                                                    ' ShowDialog returns even if the Ok click throws.
                                                    Try
                                                        d.Dtp1.Value = day
                                                        d.BtnOk.PerformClick()
                                                    Finally
                                                        d.Button1.PerformClick()
                                                    End Try
                                                End Sub)
                    ' Double-clicking Label11 is what opens the purge dialog from the lab window.
                    DoubleClick(lab.Label11)
                End Using
                Assert.True(lab.Enabled)
                ' The confirmation box names the chosen day in dd-MMM-yyyy form.
                Assert.Contains("You are going to clear the data before 10-Jan-2002", boxes.Text)
            End Using
        Finally
            ' Restores the mode so later tests see the one they started with.
            CLayer.UserMode = mode
        End Try
        Assert.Equal({"P10/3", "P10/3", "P10/3"}, Remaining("P10/%"))
        Assert.Equal("Mrs.P10 New", CLayer.getValue("select pname from patient_mas where pname like 'Mrs.P10%'"))
        Assert.Equal(1L, CLng(CLayer.getValue("select count(*) from patient_mas where pname like 'Mrs.P10%'")))
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(10)>
    Public Sub PurgeRefusesADayWithinTheLastTenDays(ByVal daysBack As Integer)
        ' Both today and exactly ten days back are refused, so the tenth day still lies inside the
        ' limit.
        Dim day As Date = Today.AddDays(-daysBack)
        PurgeBill("PR10/" & daysBack, day.AddDays(-1).AddHours(9))
        Using boxes As New MsgBoxes(), f As New FrmDataClear
            f.Show()
            f.Dtp1.Value = day
            f.BtnOk.PerformClick()
            ' Only the refusal box is shown, with no confirmation after it.
            Assert.Equal({"Data Clear: You  can delete data befor 10 days only."}, boxes.Shown)
        End Using
        ' Nothing was deleted: the bill's three rows all remain.
        Assert.Equal({"PR10/" & daysBack, "PR10/" & daysBack, "PR10/" & daysBack}, Remaining("PR10/" & daysBack))
    End Sub

    <Fact>
    Public Sub PurgeIsRefusedToALabUser()
        Dim mode As String = CLayer.UserMode
        CLayer.UserMode = "Lab"
        Dim opened As Boolean = False
        Try
            Using boxes As New MsgBoxes(), lab As New FrmMainLab
                lab.Show()
                ' If the dialog ever appears, the flag records it and disposing it stops the test
                ' from waiting.
                Using OnDialog(Of FrmDataClear)(Sub(d)
                                                    opened = True
                                                    d.Dispose()
                                                End Sub)
                    DoubleClick(lab.Label11)
                End Using
                Assert.True(lab.Enabled)
                ' The lab user gets only this refusal box.
                Assert.Equal({"User: Invald User." & vbCrLf & "This option is not avaolable"}, boxes.Shown)
            End Using
        Finally
            CLayer.UserMode = mode
        End Try
        ' The purge dialog was never shown to the lab user.
        Assert.False(opened)
    End Sub
End Class
