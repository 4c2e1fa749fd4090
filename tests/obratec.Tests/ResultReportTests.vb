Imports System.IO

''' <summary>
''' The result report: preview in its layouts from the results window and from the main windows,
''' export to a file, and the results opened from the pending report.
''' </summary>
Public Class ResultReportTests

    ''' <summary>
    ''' A bill of two tests with results entered: glucose 95, remarks left "-", colour pale yellow.
    ''' </summary>
    Private Shared Sub ReportBill(ByVal refno As String, ByVal day As Date)
        ' The bill has two tests, at positions 1 and 2.
        TestData.Bill(refno, day, 0, 300, 0, "RE Sugar", 200, "RE Urine", 100)
        ResultEntryTests.Results(refno, 1, ResultEntryTests.Item("RE Sugar", "Glucose (Fasting)", 1, "Numeric", "mg/dl", "70 - 110"),
                                 ResultEntryTests.Item("RE Sugar", "Remarks", 2, "Text", "", "-"))
        ResultEntryTests.Results(refno, 2, ResultEntryTests.Item("RE Urine", "Colour", 1, "List", "", "Pale yellow"))
        ' The results are written straight into test_result for this bill only, matching the items
        ' by name. Remarks keeps its "-".
        CLayer.executeUpdate("update test_result set tresult='95' where refno=? and tcode in(select tcode from test_report where tname='Glucose (Fasting)')", refno)
        CLayer.executeUpdate("update test_result set tresult='Pale yellow' where refno=? and tcode in(select tcode from test_report where tname='Colour')", refno)
    End Sub

    ''' <summary>
    ''' Runs act and returns the report window it opens (modal or not), closed after reading.
    ''' </summary>
    Private Shared Function ReportShown(ByVal act As Action) As FrmRptView
        Dim shown As FrmRptView = Nothing
        ' The window is captured and closed on a timer tick; its RptView is read afterwards.
        Using ResultEntryTests.WhenShown(Of FrmRptView)(Sub(v)
                                                            shown = v
                                                            v.Close()
                                                        End Sub)
            ' act may return before the window appears, so messages are pumped with DoEvents for
            ' up to 3 seconds to let the timer tick.
            act()
            Dim waited As Integer = 0
            While shown Is Nothing AndAlso waited < 3000
                Application.DoEvents()
                Threading.Thread.Sleep(20)
                waited += 20
            End While
        End Using
        ' The test fails here if no report window showed within the wait.
        Assert.NotNull(shown)
        Return shown
    End Function

    <Theory>
    <InlineData(False, False)>
    <InlineData(True, False)>
    <InlineData(False, True)>
    Public Sub PrintPreviewsTheBillsEnteredResultsInTheChosenLayout(ByVal eco As Boolean, ByVal middle As Boolean)
        ' The Booleans are joined as text, giving bill numbers such as "P1/FalseTrue".
        Dim refno As String = "P1/" & eco & middle
        ' The 10:30 time of the bill is what appears in LabSDate.
        ReportBill(refno, New Date(2032, 2, 1, 10, 30, 0))
        CLayer.CompName = "Demo Lab"
        Dim v As FrmRptView
        Using f As FrmResults = ResultEntryTests.Open(refno)
            f.ChkEco.Checked = eco
            f.ChkMiddle.Checked = middle
            v = ReportShown(Sub() f.BtnPrint.PerformClick())
        End Using
        ' ReportText holds the report's fields as "name: value" lines and its result cells
        ' separated by tabs.
        Dim text As String = v.RptView.ReportText
        Assert.Contains("TxtLName: Demo Clinical Laboratory", text)
        Assert.Contains("LabPName: Mr. " & refno, text)
        Assert.Contains("LabDName: Dr. Test", text)
        Assert.Contains("LabAge: 30 Years", text)
        Assert.Contains("LabSex: Male", text)
        Assert.Contains("LabRDate: 01-02-2032", text)
        Assert.Contains("LabRefNo: " & refno, text)
        ' The tabs around each value match a whole result cell rather than part of another text.
        Assert.Contains(vbTab & "95" & vbTab, text)
        Assert.Contains(vbTab & "Pale yellow" & vbTab, text)
        ' Remarks, whose result is still "-", is left out of the report.
        Assert.DoesNotContain("Remarks", text)
        If eco Then
            ' The eco layout leaves out the signature and footer fields.
            Assert.DoesNotContain("TextCt1", text)
        Else
            Assert.Contains("Text1: DEMO LAB", text)
            Assert.Contains("LabSDate: 01-02-2032 10:30 AM", text)
            Assert.Contains("TextCt1: Pathologist", text)
            Assert.Contains("TextLt1: Lab Technician", text)
            Assert.Contains("TxtBF: End of report", text)
            ' Only the middle layout gives Section2 a height, 7000; the other layout gives 0.
            Assert.Equal(If(middle, 7000, 0), DirectCast(v.RptView.ReportSource, LabResMod.RptActive).Section2.Height)
        End If
    End Sub

    <Theory>
    <InlineData("FrmMain", False)>
    <InlineData("FrmMainLab", False)>
    <InlineData("FrmMainUser", False)>
    <InlineData("FrmMain", True)>
    Public Sub TheMainWindowsPrintTheChosenTestOrAllTests(ByVal window As String, ByVal all As Boolean)
        Dim day As New Date(2032, 2, 2)
        Dim refno As String = "P2/" & window & all
        ReportBill(refno, day.AddHours(9))
        CLayer.CompName = "Demo Lab"
        ' The three main windows expose members with the same names, and each branch binds them to
        ' these locals.
        Dim main As Form, calendar As MonthCalendar, bills, tests As DataGridView, print As Button, printAll As CheckBox
        Dim load As Action
        If window = "FrmMain" Then
            Dim m As New FrmMain
            main = m : calendar = m.Dtp1 : bills = m.GVRef : tests = m.DgvBill : print = m.Button17 : printAll = m.ChkPrintAll : load = AddressOf m.loadpatients
        ElseIf window = "FrmMainLab" Then
            Dim m As New FrmMainLab
            main = m : calendar = m.Dtp1 : bills = m.GVRef : tests = m.DgvBill : print = m.Button17 : printAll = m.ChkPrintAll : load = AddressOf m.loadpatients
        Else
            Dim m As New FrmMainUser
            main = m : calendar = m.Dtp1 : bills = m.GVRef : tests = m.DgvBill : print = m.Button17 : printAll = m.ChkPrintAll : load = AddressOf m.loadpatients
        End If
        Using boxes As New MsgBoxes()
            ' The window is not in a Using, so it is disposed in Finally even if an assertion
            ' fails.
            Try
                main.Show()
                calendar.SetDate(day)
                load()
                Dim row As DataGridViewRow = bills.Rows.Cast(Of DataGridViewRow)().First(Function(r) CType(r.DataBoundItem, DataRowView)("refno").ToString() = refno)
                bills.CurrentCell = row.Cells(0)
                ResultEntryTests.Raise(bills, "OnCellClick", New DataGridViewCellEventArgs(0, row.Index))
                ' Row 1 is the second test, RE Urine.
                tests.CurrentCell = tests.Rows(1).Cells(0)
                ' ChkPrintAll decides between the chosen test alone and every test of the bill.
                printAll.Checked = all
                Dim text As String = ReportShown(Sub() ResultEntryTests.Raise(print, "OnClick", EventArgs.Empty)).RptView.ReportText
                Assert.Contains("LabPName: Mr. " & refno, text)
                Assert.Contains(vbTab & "Pale yellow" & vbTab, text)
                If all Then
                    ' With all tests printed, the glucose result of the other test also appears.
                    Assert.Contains(vbTab & "95" & vbTab, text)
                Else
                    Assert.DoesNotContain(vbTab & "95" & vbTab, text)
                End If
            Finally
                main.Dispose()
            End Try
            Assert.Equal("", boxes.Text)
        End Using
    End Sub

    <Theory>
    <InlineData(False, "Export to PDF: Report saved to ")>
    <InlineData(True, ": PDF file already exist and currently open.Failed to overwrite")>
    Public Sub ToPDFWritesTheReportToTheChosenFileUnlessItIsOpen(ByVal open As Boolean, ByVal message As String)
        Dim refno As String = "P3/" & open
        ReportBill(refno, New Date(2032, 2, 3))
        ' A fresh file name under the temp directory for each case.
        Dim file As String = Path.Combine(Path.GetTempPath(), "obratec-report-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim other As FileStream = Nothing
        ' FileShare.None holds the file exclusively, so the report's write to it fails with the
        ' expected message.
        If open Then other = New FileStream(file, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
        Try
            Using boxes As New MsgBoxes()
                Using f As FrmResults = ResultEntryTests.Open(refno)
                    ' The save watcher starts before the click that opens the dialog.
                    Using ResultEntryTests.WhenSaving(file)
                        f.BTnToPDF.PerformClick()
                    End Using
                End Using
                ' The expected message is matched only by its start, since the path follows it.
                Assert.Contains(message, boxes.Text)
            End Using
            If Not open Then
                ' The exported file is read back as text and carries the same fields as the
                ' preview.
                Dim text As String = IO.File.ReadAllText(file)
                Assert.Contains("LabPName: Mr. " & refno, text)
                Assert.Contains("TextCt1: Pathologist", text)
                Assert.Contains(vbTab & "95" & vbTab, text)
            End If
        Finally
            ' The lock is released before the delete, which would otherwise fail on the held file.
            If other IsNot Nothing Then other.Dispose()
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ADoubleClickInThePendingReportOpensThatBillsResults()
        Dim refno As String = "P4/1"
        TestData.Bill(refno, Today.AddHours(8), 0, 200, 0, "RE Sugar", 200)
        ResultEntryTests.Results(refno, 1, ResultEntryTests.Item("RE Sugar", "Glucose (Fasting)", 1, "Numeric", "mg/dl", "70 - 110"))
        ' The second bill has no result rows; it only matters for the sorted view later.
        TestData.Bill("P4/2", Today.AddHours(9), 0, 200, 0, "RE Sugar", 200)
        Dim name As String = Nothing, rows As Integer = -1
        Using r As New FrmReports
            ' The report type is set before setup_Form, which builds the report from it.
            r.MyType = FrmReports.FrmRecPayViewType.PendingResults
            r.setup_Form()
            r.Show()
            Dim t As DataTable = CType(r.DataGrid1.DataSource, DataSet).Tables(0)
            ' The row is found in the underlying table. Its index is also the grid row because the
            ' view is not yet filtered or sorted.
            r.DataGrid1.CurrentRowIndex = t.Rows.IndexOf(t.Select("refno='" & refno & "'")(0))
            Using ResultEntryTests.WhenShown(Of FrmResults)(Sub(f)
                                                                name = f.TxtPName.Text
                                                                rows = f.Dgv.Rows.Count
                                                                f.Close()
                                                            End Sub)
                ' The double click is raised on the grid with a left button and a click count of
                ' 2.
                ResultEntryTests.Raise(r.DataGrid1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 10, 10, 0))
            End Using
            Assert.Equal("Mr. " & refno, name)
            ' Filtered and sorted, the grid's rows no longer stand in the table's order: the later
            ' bill comes first.
            Dim v As DataView = CType(CType(r.DataGrid1.BindingContext(r.DataGrid1.DataSource, r.DataGrid1.DataMember), CurrencyManager).List, DataView)
            v.RowFilter = "refno like 'P4/%'"
            v.Sort = "refno DESC"
            ' After the descending sort, P4/2 is at grid row 0, so the double click must follow
            ' the view's order and not the table's.
            r.DataGrid1.CurrentRowIndex = 0
            name = Nothing
            Using ResultEntryTests.WhenShown(Of FrmResults)(Sub(f)
                                                                name = f.TxtPName.Text
                                                                f.Close()
                                                            End Sub)
                ResultEntryTests.Raise(r.DataGrid1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 10, 10, 0))
            End Using
        End Using
        Assert.Equal("Mr. P4/2", name)
        ' rows comes from the first opening, where the bill has one result row.
        Assert.Equal(1, rows)
    End Sub
End Class
