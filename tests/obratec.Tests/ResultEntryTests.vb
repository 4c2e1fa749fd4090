Imports System.IO
Imports System.Reflection

''' <summary>
''' Result entry (FrmResults): a bill's results typed, saved, deleted, noted, sent out and marked
''' delivered, through the form's own fields and buttons.
''' </summary>
Public Class ResultEntryTests

    ''' <summary>
    ''' A test item (test_report row) as the test master stores it; returns its tcode.
    ''' </summary>
    Friend Shared Function Item(ByVal iname As String, ByVal tname As String, ByVal slno As Integer, ByVal rtype As String, ByVal nunit As String, ByVal nvalue As String, Optional ByVal hrange As String = "-", Optional ByVal rrange As String = "-") As Long
        ' The row gets fixed category, note, type and department, and only the name, position,
        ' unit, normal value, result type and the two ranges vary. The ranges are written with "#"
        ' between their bounds, as in "70#110", and default to "-".
        CLayer.executeUpdate("insert into test_report(tname,slno,icateg,iname,nvalue,nunit,tnote,ttype,idept,rtype,hrange,rrange) values(?,?,'General',?,?,?,'-','Test Item','PATHOLOGY',?,?,?)",
                             tname, slno, iname, nvalue, nunit, rtype, hrange, rrange)
        ' The new tcode is read back as the largest tcode in the table. This only names the row
        ' just inserted if no other insert into test_report happens between these two calls.
        Return CLng(CLayer.getValue("select max(tcode) from test_report"))
    End Function

    ''' <summary>
    ''' The empty result rows of the test at position bslno of a bill, as the billing window's
    ''' Save writes them: result "-", the item's unit and normal value.
    ''' </summary>
    Friend Shared Sub Results(ByVal refno As String, ByVal bslno As Integer, ByVal ParamArray tcodes() As Long)
        For Each tcode As Long In tcodes
            ' The unit and normal value are copied from the item's test_report row, so Item must
            ' already have created that row.
            Dim r As DataRow = CLayer.getDataRow("select * from test_report where tcode=?", tcode)
            ' Each row starts with result "-" and an empty memo. All the tcodes passed share the
            ' one bslno, so the items of a test are grouped under one position of the bill.
            CLayer.executeUpdate("insert into test_result(tcode,tresult,refno,munit,nvalues,bslno,test_memo) values(?,'-',?,?,?,?,'')", tcode, refno, r("nunit"), r("nvalue"), bslno)
        Next
    End Sub

    ''' <summary>
    ''' A bill of one test with a numeric and a text item.
    ''' </summary>
    Friend Shared Sub SugarBill(ByVal refno As String, ByVal day As Date)
        ' The bill is written before its result rows, which point back to it through refno.
        TestData.Bill(refno, day, 0, 200, 0, "RE Sugar", 200)
        ' Both Item calls run before Results does, so both test_report rows exist when their unit
        ' and normal value are copied. Glucose, at position 1 with range 70#110, becomes grid row
        ' 0, and Remarks becomes row 1.
        Results(refno, 1, Item("RE Sugar", "Glucose (Fasting)", 1, "Numeric", "mg/dl", "70 - 110", "70#110", "0#1000"),
                Item("RE Sugar", "Remarks", 2, "Text", "", "-"))
    End Sub

    ''' <summary>
    ''' The results window, shown, with the bill opened as Enter in the number box does.
    ''' </summary>
    Friend Shared Function Open(ByVal refno As String) As FrmResults
        Dim f As New FrmResults
        ' The form is shown before the number goes in, and loadPat is then called directly in
        ' place of the Enter key press.
        f.Show()
        f.TxtRefNo.Text = refno
        f.loadPat()
        Return f
    End Function

    ''' <summary>
    ''' Types a result into a row of the grid, as a user does.
    ''' </summary>
    Friend Shared Sub Type(ByVal f As FrmResults, ByVal row As Integer, ByVal value As String)
        ' Making the tresult cell of the row current is what lets BeginEdit open an editor on it.
        f.Dgv.CurrentCell = f.Dgv("tresult", row)
        f.Dgv.BeginEdit(True)
        ' The text goes into the editing control rather than the cell, so EndEdit commits it
        ' through the grid's normal end-of-edit path. The lipid test relies on this, since its
        ' calculated rows update after each typed value.
        f.Dgv.EditingControl.Text = value
        f.Dgv.EndEdit()
    End Sub

    ''' <summary>
    ''' Acts on the first form of type T once it is on screen (a dialog the code under test opens).
    ''' Disposing the timer returned gives up waiting.
    ''' </summary>
    Friend Shared Function WhenShown(Of T As Form)(ByVal act As Action(Of T)) As Timer
        ' This is a WinForms timer, so it ticks on the UI thread and only while messages are
        ' pumped, for example inside a modal dialog's loop or during DoEvents. It polls every 50
        ' ms.
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                ' If there is no form of type T yet, or it is not visible yet, the
                                ' tick waits for the next one.
                                If f Is Nothing OrElse Not f.Visible Then Exit Sub
                                ' The timer is stopped and disposed before act runs, so a modal
                                ' act that pumps messages cannot get a second tick that acts on
                                ' the same form again.
                                tm.Stop()
                                tm.Dispose()
                                act(f)
                            End Sub
        tm.Start()
        ' Callers wrap the returned timer in a Using around the action that opens the form. If the
        ' form never appears, leaving the block ends the polling.
        Return tm
    End Function

    ''' <summary>
    ''' Types a file name into the next save dialog shown and presses Save.
    ''' </summary>
    Friend Shared Function WhenSaving(ByVal file As String) As Timer
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                ' The dialog is matched by its runtime type name and visibility,
                                ' not by a declared type.
                                Dim d As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible)
                                If d Is Nothing Then Exit Sub
                                ' The timer is only stopped here; the caller's Using disposes it.
                                tm.Stop()
                                ' The file-name box is picked as the combo box whose text ends in
                                ' ".pdf" and has no "*", which skips any wildcard filter text.
                                ' First throws if no box matches.
                                d.Controls.OfType(Of ComboBox)().First(Function(c) c.Text.EndsWith(".pdf") AndAlso Not c.Text.Contains("*")).Text = file
                                ' Save is found by its caption and pressed, which closes the
                                ' dialog with the typed path.
                                d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                            End Sub
        tm.Start()
        Return tm
    End Function

    ''' <summary>
    ''' Raises a control's event the way Windows does, for controls the designer keeps hidden.
    ''' </summary>
    Friend Shared Sub Raise(ByVal c As Control, ByVal onEvent As String, ByVal e As EventArgs)
        ' This looks up the non-public instance method of that name whose one parameter is exactly
        ' the argument's runtime type, and invokes it on the control. A name or argument type with
        ' no such overload makes GetMethod return Nothing, and the Invoke call then throws.
        c.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(c, New Object() {e})
    End Sub

    Private Shared Function Pending(ByVal day As Date) As String
        ' The main window is never shown here; it is only used to compute the count, then
        ' disposed.
        Using m As New FrmMain
            ' The calendar is set before loadpatients, so the pending count is for that day's
            ' bills. With two unsaved bills the label reads "2".
            m.Dtp1.SetDate(day)
            m.loadpatients()
            Return m.LabResPending.Text
        End Using
    End Function

    <Fact>
    Public Sub TypedResultsAreSavedMarkTheTestDoneAndComeBackWhenTheBillIsOpenedAgain()
        ' Both bills share this day, so the pending count covers both.
        Dim day As New Date(2032, 1, 5, 9, 0, 0)
        SugarBill("E1/1", day)
        TestData.Bill("E1/2", day, 0, 100, 0, "RE Urine", 100)
        Results("E1/2", 1, Item("RE Urine", "Colour", 1, "List", "", "Pale yellow"))
        ' The user name set here is what the save records as the test's status and as
        ' bill_det.scode.
        CLayer.UserName = "resuser"
        Assert.Equal("2", Pending(day))

        ' boxes gathers the text of the message boxes shown inside the block. An empty text at the
        ' end means no message box appeared.
        Using boxes As New MsgBoxes()
            Using f As FrmResults = Open("E1/1")
                Assert.Equal("Mr. E1/1", f.TxtPName.Text)
                ' In v1, column 1 holds the test name and column 2 its status, which is "Pending"
                ' until results are saved.
                Assert.Equal("RE Sugar", f.v1.Items(0).SubItems(1).Text)
                Assert.Equal("Pending", f.v1.Items(0).SubItems(2).Text)
                Assert.Equal(2, f.Dgv.Rows.Count)
                Assert.Equal("Glucose (Fasting)", f.Dgv("tname", 0).Value)
                Assert.Equal("mg/dl", f.Dgv("munit", 0).Value)
                Assert.Equal("70 - 110", f.Dgv("nvalues", 0).Value)
                ' Both rows are filled, since an empty result stops the save (see the last test of
                ' this class).
                Type(f, 0, "95")
                Type(f, 1, "Fasting sample")
                f.BtnSave.PerformClick()
                ' After the save, the status column shows the saving user instead of "Pending".
                Assert.Equal("resuser", f.v1.Items(0).SubItems(2).Text)
            End Using
            Assert.Equal("", boxes.Text)
        End Using
        ' The same user goes into bill_det.scode; before a save it reads "Nil", as the last test
        ' checks.
        Assert.Equal("resuser", CLayer.getValue("select scode from bill_det where billno='E1/1'"))
        ' Only the urine bill is still pending.
        Assert.Equal("1", Pending(day))

        ' A fresh window reads the saved results back from the database.
        Using f As FrmResults = Open("E1/1")
            Assert.Equal("95", f.Dgv("tresult", 0).Value)
            Assert.Equal("Fasting sample", f.Dgv("tresult", 1).Value)
            Assert.Equal("resuser", f.v1.Items(0).SubItems(2).Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheDashboardsResultButtonOpensTheChosenTestOfTheBill()
        ' The calendar date is at midnight and the bill at 9 o'clock, so the bill falls on the
        ' chosen day.
        Dim day As New Date(2032, 1, 14)
        ' The two tests sit at bill positions 1 and 2, and Results then gives each its own result
        ' rows.
        TestData.Bill("E11/1", day.AddHours(9), 0, 300, 0, "RE Sugar", 200, "RE Urine", 100)
        Results("E11/1", 1, Item("RE Sugar", "Glucose (Fasting)", 1, "Numeric", "mg/dl", "70 - 110"))
        Results("E11/1", 2, Item("RE Urine", "Colour", 1, "List", "", "Pale yellow"))
        Using boxes As New MsgBoxes()
            Using m As New FrmMain
                m.Show()
                m.Dtp1.SetDate(day)
                m.loadpatients()
                ' The grid row is found by its bound refno rather than by its position.
                Dim row As DataGridViewRow = m.GVRef.Rows.Cast(Of DataGridViewRow)().First(Function(r) CType(r.DataBoundItem, DataRowView)("refno").ToString() = "E11/1")
                m.GVRef.CurrentCell = row.Cells(0)
                ' Raising the cell click loads the bill's tests into DgvBill, as a real click
                ' would.
                Raise(m.GVRef, "OnCellClick", New DataGridViewCellEventArgs(0, row.Index))
                ' Row 1 of DgvBill is the second test, RE Urine.
                m.DgvBill.CurrentCell = m.DgvBill.Rows(1).Cells(0)
                Raise(m.Button15, "OnClick", EventArgs.Empty)
                ' Single also checks that exactly one results window was opened as a child of the
                ' main window.
                Dim f As FrmResults = m.MdiChildren.OfType(Of FrmResults)().Single()
                Assert.Equal("Mr. E11/1", f.TxtPName.Text)
                ' Only the chosen test is selected, and only its one result row is loaded.
                Assert.Equal("RE Urine", f.v1.SelectedItems(0).SubItems(1).Text)
                Assert.Equal(1, f.Dgv.Rows.Count)
                Assert.Equal("Colour", f.Dgv("tname", 0).Value)
                Assert.True(f.Dgv.Enabled)
            End Using
            Assert.Equal("", boxes.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheResultItemAndANewNumberClearsTheForm()
        SugarBill("E2/1", New Date(2032, 1, 6))
        ' Every confirmation box in this block is answered Yes.
        Using boxes As New MsgBoxes(DialogResult.Yes)
            Using f As FrmResults = Open("E2/1")
                ' Row 1 is Remarks, so the delete targets that item.
                f.Dgv.CurrentCell = f.Dgv("tresult", 1)
                f.BtnDelRow.PerformClick()
                Assert.Contains("Delete Remarks from this bill ?", boxes.Text)
                Assert.Equal(1, f.Dgv.Rows.Count)
                ' The row is gone from test_result as well as from the grid, leaving 1 of 2. The
                ' count comes back as a Long, hence 1L.
                Assert.Equal(1L, CLayer.getValue("select count(*) from test_result where refno='E2/1'"))

                ' Emptying the number box alone clears the whole form, with no loadPat call.
                f.TxtRefNo.Text = ""
                Assert.Equal(0, f.v1.Items.Count)
                Assert.Equal(0, f.Dgv.Rows.Count)
                Assert.Equal("", f.TxtPName.Text)
                Assert.False(f.Dgv.Enabled)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ATestNoteIsSavedAndShownAgain()
        SugarBill("E3/1", New Date(2032, 1, 7))
        Dim shown As String = Nothing
        Using boxes As New MsgBoxes()
            Using f As FrmResults = Open("E3/1")
                ' The watcher starts before the click because the click is what opens the note
                ' window; a later tick then types and saves the note.
                Using WhenShown(Of FrmResNote)(Sub(n)
                                                   n.Rtb1.Text = "Sample taken after 12 hours fasting"
                                                   n.BtnSave.PerformClick()
                                               End Sub)
                    f.Button6.PerformClick()
                End Using
                ' The second opening only reads the note back and closes the window without
                ' saving.
                Using WhenShown(Of FrmResNote)(Sub(n)
                                                   shown = n.TxtTCode.Text & ": " & n.Rtb1.Text
                                                   n.Close()
                                               End Sub)
                    f.Button6.PerformClick()
                End Using
            End Using
            Assert.Contains("Save: Note saved", boxes.Text)
        End Using
        ' The note window names the test in TxtTCode, which shows the note is kept per test of the
        ' bill.
        Assert.Equal("RE Sugar: Sample taken after 12 hours fasting", shown)
    End Sub

    <Fact>
    Public Sub ATestIsSentToAnOutsideLabFromTheLabList()
        ' The outside lab is added first so the form has it to offer in CmbLabName.
        CLayer.executeUpdate("insert into col_labs(lab_code,lab_name,lab_cname,lab_mob) values('RELAB','Reference Lab','-','-')")
        SugarBill("E4/1", New Date(2032, 1, 8))
        Using boxes As New MsgBoxes()
            Using f As FrmResults = Open("E4/1")
                ' Button3 only shows Panel2; nothing is stored until Button5 confirms the chosen
                ' lab.
                f.Button3.PerformClick()
                Assert.True(f.Panel2.Visible)
                f.CmbLabName.SelectedItem = "RELAB"
                f.Button5.PerformClick()
            End Using
            Assert.Contains("Lab Name changed to : RELAB", boxes.Text)
        End Using
        ' The chosen lab code is stored in the bill's col_lab.
        Assert.Equal("RELAB", CLayer.getValue("select col_lab from bill_det where billno='E4/1'"))
    End Sub

    <Fact>
    Public Sub TheReportDeliveryStatusIsUpdated()
        SugarBill("E5/1", New Date(2032, 1, 9))
        Using f As FrmResults = Open("E5/1")
            Assert.Equal("Pending", f.CmbRepSatatus.Text)
            ' BtnRepStatus opens Panel5; Button22 stores the chosen status and hides the panel
            ' again.
            f.BtnRepStatus.PerformClick()
            f.CmbRepSatatus.SelectedItem = "Delivered"
            f.Button22.PerformClick()
            Assert.False(f.Panel5.Visible)
        End Using
        ' The delivery status is kept in the patients row of the bill, not in bill_det.
        Assert.Equal("Delivered", CLayer.getValue("select rep_status from patients where refno='E5/1'"))
    End Sub

    <Fact>
    Public Sub TheWhatsAppReportReadyMessageOpensItsLink()
        SugarBill("E6/1", New Date(2032, 1, 10))
        ' The company name set here appears at the end of the message text.
        CLayer.CompName = "Demo Lab"
        ' The machine's own opener takes the link; BROWSER has it hand the link to "true".
        Environment.SetEnvironmentVariable("BROWSER", "true")
        Using f As FrmResults = Open("E6/1")
            ' Nothing is checked after this first click; it runs before PATH is changed.
            f.BtnPdfWhatsApp.PerformClick()
        End Using
        ' A stand-in browser opener on the PATH records the address it is given.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "obratec-open-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim opened As String = Path.Combine(dir, "opened.txt")
        ' The script writes its first argument with printf '%s', so the file holds exactly the
        ' address with no trailing newline. The lines end in vbLf for the shell.
        File.WriteAllText(Path.Combine(dir, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > '" & opened & "'" & vbLf)
        ' WaitForExit makes sure the script is executable before the click can run it.
        Process.Start("chmod", "+x " & Path.Combine(dir, "xdg-open")).WaitForExit()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        ' The directory goes first on PATH, with ":" as the separator, so this xdg-open is found
        ' before any other.
        Environment.SetEnvironmentVariable("PATH", dir & ":" & oldPath)
        Try
            Using f As FrmResults = Open("E6/1")
                f.BtnPdfWhatsApp.PerformClick()
            End Using
            Dim waited As Integer = 0
            ' The opener runs as a separate process, so the file is polled for up to 5 seconds.
            While Not File.Exists(opened) AndAlso waited < 5000
                Threading.Thread.Sleep(50)
                waited += 50
            End While
            ' In the expected address the spaces appear as %20 and the "/" of the bill number as
            ' %2F, while the commas and the final period stay as they are.
            Assert.Equal("https://api.whatsapp.com/send?phone=919000000000&text=Hello%20Mr.%20E6%2F1,%20Your%20Lab%20Report%20is%20Ready%20at%20Demo%20Lab.", File.ReadAllText(opened))
        Finally
            ' This cleanup runs even when the assertion fails, so later tests see the old PATH and
            ' no BROWSER variable.
            Environment.SetEnvironmentVariable("PATH", oldPath)
            Environment.SetEnvironmentVariable("BROWSER", Nothing)
            Directory.Delete(dir, True)
        End Try
    End Sub

    <Theory>
    <InlineData("140", "1")>
    <InlineData("95", "0")>
    Public Sub ANumericResultOutsideTheNormalRangeIsSavedHighlighted(ByVal result As String, ByVal hflag As String)
        ' The result is part of the bill number, giving each case its own bill: "E7/140" and
        ' "E7/95".
        Dim refno As String = "E7/" & result
        SugarBill(refno, New Date(2032, 1, 11))
        Using f As FrmResults = Open(refno)
            Type(f, 0, result)
            ' Remarks gets "-" because an empty result would stop the save.
            Type(f, 1, "-")
            f.BtnSave.PerformClick()
            ' With the range 70#110, 140 lies above 110 and gets flag "1", while 95 lies inside it
            ' and gets "0".
            Assert.Equal(hflag, f.Dgv("hflag", 0).Value)
        End Using
        ' The flag is checked in the database as well as in the grid.
        Assert.Equal(hflag, CLayer.getValue("select hflag from QTestResult where refno=? and tname='Glucose (Fasting)'", refno))
    End Sub

    <Fact>
    Public Sub TheLipidProfileIsCalculatedWhenCalcIsOnAndSaved()
        TestData.Bill("E8/1", New Date(2032, 1, 12), 0, 500, 0, "Lipid Profile", 500)
        ' The six items become grid rows 0 to 5 in their position order.
        Results("E8/1", 1, Item("Lipid Profile", "Total Cholesterol", 1, "Numeric", "mg/dl", "< 200"),
                Item("Lipid Profile", "Triglycerides", 2, "Numeric", "mg/dl", "< 150"),
                Item("Lipid Profile", "HDL Cholesterol", 3, "Numeric", "mg/dl", "> 40"),
                Item("Lipid Profile", "VLDL Cholesterol", 4, "Numeric", "mg/dl", "< 30"),
                Item("Lipid Profile", "LDL Cholesterol", 5, "Numeric", "mg/dl", "< 100"),
                Item("Lipid Profile", "LDL/HDL Ratio", 6, "Numeric", "-", "< 3.5"))
        Using f As FrmResults = Open("E8/1")
            Type(f, 0, "200")
            Type(f, 1, "150")
            ' The calculation is switched on after the first two values are typed.
            f.ChkAuto.Checked = True
            ' Without HDL the ratio can't be worked out.
            Assert.Equal("-", f.Dgv("tresult", 5).Value)
            Type(f, 2, "50")
            ' The expected values fit VLDL = TG/5 = 150/5 = 30.0, LDL = TC − HDL − VLDL = 200 − 50
            ' − 30 = 120.0 and the ratio 120/50 = 2.4, each shown with one decimal.
            Assert.Equal("30.0", f.Dgv("tresult", 3).Value)
            Assert.Equal("120.0", f.Dgv("tresult", 4).Value)
            Assert.Equal("2.4", f.Dgv("tresult", 5).Value)
            f.BtnSave.PerformClick()
        End Using
        ' The calculated LDL is saved as the text "120.0".
        Assert.Equal("120.0", CLayer.getValue("select tresult from QTestResult where refno='E8/1' and tname='LDL Cholesterol'"))
    End Sub

    <Fact>
    Public Sub ABillNumberThatDoesNotExistIsNotFound()
        Using boxes As New MsgBoxes()
            Using f As FrmResults = Open("E9/404")
                Assert.Equal(0, f.v1.Items.Count)
                ' An unknown number leaves the grid disabled, just as an emptied form does.
                Assert.False(f.Dgv.Enabled)
            End Using
            Assert.Equal("Find: Not Found", boxes.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyResultStopsTheSaveWithAMessage()
        SugarBill("E10/1", New Date(2032, 1, 13))
        Using boxes As New MsgBoxes()
            Using f As FrmResults = Open("E10/1")
                Type(f, 0, "95")
                ' The Remarks row is left empty.
                Type(f, 1, "")
                f.BtnSave.PerformClick()
                ' The save moves the current cell to the row whose result is missing.
                Assert.Equal(1, f.Dgv.CurrentCell.RowIndex)
            End Using
            Assert.Equal("Save: Enter the result of Remarks (- for none)", boxes.Text)
        End Using
        ' Nothing is saved: glucose keeps its "-" even though 95 was typed, and scode is still
        ' "Nil".
        Assert.Equal("-", CLayer.getValue("select tresult from QTestResult where refno='E10/1' and tname='Glucose (Fasting)'"))
        Assert.Equal("Nil", CLayer.getValue("select scode from bill_det where billno='E10/1'"))
    End Sub
End Class
