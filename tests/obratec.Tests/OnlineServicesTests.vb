Imports System.Configuration
Imports System.IO
Imports System.Net
Imports LabResMod

''' <summary>
''' SMS and the online report portal, through the billing, result and SMS options windows, against
''' the stand-ins that test.sh starts (stubs/LabServer and the FTP server in OBRATEC_FTP_DIR). The
''' SMS and upload controls of the result window are hidden, so their events are raised as Windows
''' would.
''' </summary>
Public Class OnlineServicesTests
    Implements IDisposable

    ''' <summary>
    ''' Runs once before the first test of the class. It deletes before inserting, so repeated runs
    ''' against the same database always leave exactly one W9 Sugar row in the test master. The
    ''' bill, report and upload tests that bill W9 Sugar depend on that row.
    ''' </summary>
    Shared Sub New()
        CLayer.executeUpdate("delete from test_mas where iname='W9 Sugar'")
        CLayer.executeUpdate("insert into test_mas values('W9 Sugar','W9 Biochemistry','PATHOLOGY',200,200,200,200,50,'W9SG','-')")
    End Sub

    ''' <summary>
    ''' xUnit builds a fresh instance for each test, so every test starts with no sender id and a
    ''' zero SMS balance. Tests that send SMS set both values themselves.
    ''' </summary>
    Public Sub New()
        ' The lab's name, as the login sets it.
        CLayer.CompName = CLayer.getValue("select comp_name from sys_tab").ToString()
        ToSMS.SENDID = ""
        ToSMS.smsBal = 0
    End Sub

    ''' <summary>
    ''' What the stand-in at appSetting key keeps under path, one a line.
    ''' </summary>
    Private Shared Function Kept(ByVal key As String, ByVal path As String) As String()
        ' Downloads the text held at the configured base address plus path and splits it on line
        ' feeds. Empty entries are dropped, so a trailing newline adds no blank line, and an empty
        ' reply gives an empty array.
        Using client As New WebClient()
            Return client.DownloadString(ConfigurationManager.AppSettings(key) & path).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    ''' <summary>
    ''' The sent messages the gateway stand-in has charged to the lab's account (sys_tab.sys_uid).
    ''' </summary>
    Private Shared Function Charged() As Integer
        ' Looks for the line whose first tab-separated field is LAB001 and reads its second field
        ' as the count. For example, "LAB001<tab>7" gives 7. When no such line exists yet, the
        ' count is 0.
        Dim line As String = Kept("smsUrl", "/charges").FirstOrDefault(Function(l) l.StartsWith("LAB001" & vbTab))
        Return If(line Is Nothing, 0, CInt(line.Split(vbTab)(1)))
    End Function

    ''' <summary>
    ''' Invokes the control's protected OnClick through ResultEntryTests.Raise. This fires the Click
    ''' handlers even though the button is hidden and PerformClick would not.
    ''' </summary>
    Private Shared Sub Click(ByVal c As Control)
        ResultEntryTests.Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A new bill typed into the billing window and saved, for a lab whose sys_tab.comp_code is
    ''' sendId and whose bill SMS is on (datatable billsms status 1) while the window loads.
    ''' Returns its ref no.
    ''' </summary>
    Private Shared Function SaveBill(ByVal sendId As String, ByVal name As String) As String
        ' Dialogs answers the modal forms the bill raises, in the order they are queued with Then.
        ' Both it and the form are disposed when the Using ends.
        Using f As New FrmNewPatient, dialogs As New Dialogs()
            ' The sender id and the bill SMS switch are read while the form loads, so they are set
            ' before Show. They are put back in Finally right after Show, so even a failing load
            ' leaves labdemo and billsms off for the other tests.
            CLayer.executeUpdate("update sys_tab set comp_code=?", sendId)
            CLayer.executeUpdate("update datatable set datastatus='1' where datakey='billsms'")
            Try
                f.Show()
            Finally
                CLayer.executeUpdate("update sys_tab set comp_code='labdemo'")
                CLayer.executeUpdate("update datatable set datastatus='0' where datakey='billsms'")
            End Try
            f.TxtMobile.Text = "9876509999"
            f.TxtPName.Text = name
            f.TxtAge.Text = "40"
            f.TxtDName.Text = "Dr. Test"
            ' The first FrmSearch that opens gets the test name typed and Button1 clicked. The
            ' next FrmSearch gets Button2 clicked. Both are queued before BtnSearchG opens the
            ' search.
            dialogs.Then(Of FrmSearch)(Sub(s)
                                           s.TxtSearch.Text = "W9 Sugar"
                                           s.Button1.PerformClick()
                                       End Sub).Then(Of FrmSearch)(Sub(s) s.Button2.PerformClick())
            f.BtnSearchG.PerformClick()
            ' Paying 200 settles the bill at the rate the W9 Sugar row in the test master gives
            ' it.
            f.TxtPaid.Text = "200"
            ' Saving opens a print preview of the bill; this queued handler closes it so the save
            ' can finish.
            dialogs.Then(Of PrintPreviewDialog)(Sub(d) d.Close())
            ' Read before the click, so the value returned is the ref no the bill was typed under,
            ' whatever Save leaves in the field afterwards.
            Dim refno As String = f.TxtRefNo.Text
            f.BtnSave.PerformClick()
            ' Zero left means every queued dialog appeared and was answered. A leftover handler
            ' means the search or the preview never opened.
            Assert.Equal(0, dialogs.Left)
            Return refno
        End Using
    End Function

    <Fact>
    Public Sub ASavedBillsSmsReachesTheGatewayAndLowersTheBalance()
        ' The gateway's count grows across runs, so the test checks the difference rather than an
        ' absolute value.
        Dim before As Integer = Charged()
        ' A balance of 5 lets the send go ahead; one message should bring it down to 4.
        ToSMS.smsBal = 5
        Dim refno As String
        Using boxes As New MsgBoxes(DialogResult.Yes)
            refno = SaveBill("LABTST", "W9 Bill Sms")
            ' boxes.Text joins each box as "caption: text", so this matches the box captioned
            ' "Sending SMS(LABTST)" whose text begins with "SMS :".
            Assert.Contains("Sending SMS(LABTST): SMS :", boxes.Text)
            Assert.Contains("Status: 000" & vbCrLf & "SMS sent successfully", boxes.Text)
        End Using
        Assert.Equal(4, ToSMS.smsBal)
        ' Each /messages line holds the sender id, the number and the text, separated by tabs. The
        ' text carries the ref no SaveBill returned.
        Assert.Contains("LABTST" & vbTab & "9876509999" & vbTab & "Dear Mr.W9 Bill Sms, your bill " & refno & " is registered at Demo Clinical Laboratory.", Kept("smsUrl", "/messages"))
        Assert.Equal(before + 1, Charged())
    End Sub

    ''' <summary>
    ''' With labdemo, the save shows no box at all, so the expected text is empty. With LABTST, the
    ''' balance of 0 from the constructor brings up the purchase prompt.
    ''' </summary>
    <Theory>
    <InlineData("labdemo", "")>
    <InlineData("LABTST", "SMS Service: Your SMS Balance is 0" & vbCrLf & "Please purchase SMS...")>
    Public Sub ASavedBillsSmsIsRefusedWithoutASenderIdOrABalance(ByVal sendId As String, ByVal refusal As String)
        ' Counting the messages beforehand lets an unchanged count prove that nothing reached the
        ' gateway.
        Dim sent As Integer = Kept("smsUrl", "/messages").Length
        Using boxes As New MsgBoxes()
            SaveBill(sendId, "W9 No Sms " & sendId)
            ' Equal rather than Contains, so any extra box fails the test.
            Assert.Equal(refusal, boxes.Text)
        End Using
        Assert.Equal(sent, Kept("smsUrl", "/messages").Length)
    End Sub

    ''' <summary>
    ''' An empty sender id is refused even with a balance of 5. LABTST is refused when the balance
    ''' is 0.
    ''' </summary>
    <Theory>
    <InlineData("", 5, "Support: This option is currently not available.")>
    <InlineData("LABTST", 0, "SMS Service: Your SMS Balance is 0")>
    Public Sub ReadySmsIsRefusedWithoutASenderIdOrABalance(ByVal sendId As String, ByVal balance As Integer, ByVal refusal As String)
        ' The ref no carries the sender id, so the two cases bill separately ("W9R/1" and
        ' "W9R/1LABTST").
        Dim refno As String = "W9R/1" & sendId
        TestData.Bill(refno, New Date(2032, 4, 2, 10, 0, 0), 0, 100, 0, "CBC", 100)
        ToSMS.SENDID = sendId
        ToSMS.smsBal = balance
        Using boxes As New MsgBoxes(), f As FrmResults = ResultEntryTests.Open(refno)
            Click(f.BtnSendReadySMS)
            ' StartsWith, because the refusal box may carry more text after the shown prefix.
            Assert.StartsWith(refusal, boxes.Text)
            Assert.Equal(balance, ToSMS.smsBal)
        End Using
    End Sub

    <Fact>
    Public Sub ReadySmsToANumberTheGatewayRefusesShowsItsStatusAndCostsNothing()
        TestData.Bill("W9R/2", New Date(2032, 4, 2, 11, 0, 0), 0, 100, 0, "CBC", 100)
        ' The ready message goes to the number in paddr. The gateway answers 12345 with status
        ' 102, as the assertion below expects.
        CLayer.executeUpdate("update patients set paddr='12345' where refno='W9R/2'")
        ToSMS.SENDID = "LABTST"
        ToSMS.smsBal = 5
        Dim before As Integer = Charged()
        Using boxes As New MsgBoxes(DialogResult.Yes), f As FrmResults = ResultEntryTests.Open("W9R/2")
            Click(f.BtnSendReadySMS)
            Assert.Contains("Send SMS(LABTST): SMS :" & vbCrLf & "Dear Mr. W9R/2, your report W9R/2 is ready at Demo Clinical Laboratory.", boxes.Text)
            Assert.Contains("Result SMS: Status: 102" & vbCrLf & "Failed to sent SMS", boxes.Text)
            ' A failed send leaves the balance at 5, and the gateway's charge count stays at its
            ' earlier value.
            Assert.Equal(5, ToSMS.smsBal)
        End Using
        Assert.Equal(before, Charged())
    End Sub

    <Fact>
    Public Sub ResultSmsSendsAtMostFourOfTheResultsNamedInSmsText()
        TestData.Bill("W9T/1", New Date(2032, 4, 2, 12, 0, 0), 0, 100, 0, "W9 Lipid", 100)
        ' Each row holds a report name, a result and an SMS code. W9 Note has no code, so it gets
        ' no sms_text row. That leaves five coded results, and only the first four in sms_text
        ' order are sent: CHOL, TG, HDL and LDL, but not VLDL.
        Dim results(,) As String = {{"W9 Chol", "180", "CHOL"}, {"W9 Trig", "150", "TG"}, {"W9 Note", "fasting", ""}, {"W9 HDL", "40", "HDL"}, {"W9 LDL", "100", "LDL"}, {"W9 VLDL", "30", "VLDL"}}
        For i As Integer = 0 To results.GetLength(0) - 1
            ResultEntryTests.Results("W9T/1", 1, ResultEntryTests.Item("W9 Lipid", results(i, 0), i + 1, "Numeric", "", "-"))
            ' Each test_result row is matched to its report name through test_report.tcode,
            ' because result entry stores codes rather than names.
            CLayer.executeUpdate("update test_result set tresult=? where refno='W9T/1' and tcode in(select tcode from test_report where tname=?)", results(i, 1), results(i, 0))
            ' The sms_text key is the upper-cased name with a leading space, and i fixes the order
            ' the message lists the results in.
            If results(i, 2) <> "" Then CLayer.executeUpdate("insert into sms_text values(?,?,?)", " " & results(i, 0).ToUpper(), results(i, 2), i)
        Next
        ToSMS.SENDID = "LABTST"
        ToSMS.smsBal = 5
        Using boxes As New MsgBoxes(DialogResult.Yes), f As FrmResults = ResultEntryTests.Open("W9T/1")
            Click(f.Button7)
            Assert.Contains("Result SMS: Status: 000", boxes.Text)
            ' One result message costs one unit of the balance, so 5 becomes 4.
            Assert.Equal(4, ToSMS.smsBal)
        End Using
        Assert.Contains("LABTST" & vbTab & "9000000000" & vbTab & "Dear Mr. W9T/1, your results: CHOL:180,TG:150,HDL:40,LDL:100", Kept("smsUrl", "/messages"))
    End Sub

    <Fact>
    Public Sub BulkUploadSendsTheRangesPatientsNewThenUpdated()
        TestData.Bill("W9U/1", New Date(2032, 4, 3, 10, 0, 0), 0, 100, 0, "CBC", 100)
        TestData.Bill("W9U/2", New Date(2032, 4, 5, 10, 0, 0), 0, 100, 0, "CBC", 100)
        ' An ampersand in the password shows that the value reaches the portal unchanged.
        CLayer.executeUpdate("update patients set ppass='pw&9' where refno='W9U/1'")
        Using boxes As New MsgBoxes(), f As New xFrmAdvOptions
            f.Show()
            ' The range covers only W9U/1. W9U/2 falls outside it and must not be uploaded.
            f.Dtp1.Value = New Date(2032, 4, 3)
            f.Dtp2.Value = New Date(2032, 4, 4)
            f.Button2.PerformClick()
            Assert.Equal(1, f.Dgv1.Rows.Count)
            ' The first click on the row inserts the patient (INS#W9U1) and the second updates it
            ' (UPD#W9U1). The portal id is the ref no without its slash.
            ResultEntryTests.Raise(f.Dgv1, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
            ResultEntryTests.Raise(f.Dgv1, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
            Assert.Equal("obratec: INS#W9U1" & vbLf & "obratec: UPD#W9U1", boxes.Text)
        End Using
        Dim uploaded As String() = Kept("portalUrl", "/patients")
        Assert.Contains("LAB001" & vbTab & "W9U1" & vbTab & "Mr. W9U/1" & vbTab & "pw&9" & vbTab & "Dr. Test" & vbTab, uploaded)
        Assert.DoesNotContain(uploaded, Function(l) l.Contains("W9U2"))
    End Sub

    <Fact>
    Public Sub ReportUploadPutsThePatientOnThePortalAndThePdfOnTheFtpServer()
        TestData.Bill("W9P/1", New Date(2032, 4, 6, 10, 0, 0), 0, 100, 0, "W9 Sugar", 100)
        ResultEntryTests.Results("W9P/1", 1, ResultEntryTests.Item("W9 Sugar", "W9 Glucose", 1, "Numeric", "mg/dl", "70 - 110"))
        CLayer.executeUpdate("update test_result set tresult='95' where refno='W9P/1'")
        ' A unique temp name keeps parallel or repeated runs from sharing a file; Finally deletes
        ' it.
        Dim pdf As String = Path.Combine(Path.GetTempPath(), "obratec-W9P_1-" & Guid.NewGuid().ToString("N") & ".pdf")
        Try
            Using boxes As New MsgBoxes(), f As FrmResults = ResultEntryTests.Open("W9P/1")
                ' "Upload Report" exports the report to the file typed into the save dialog.
                Using ResultEntryTests.WhenSaving(pdf)
                    Click(f.Button11)
                End Using
                ' The exported path is kept in LabLink.Tag, which is where the upload reads the
                ' report from.
                Assert.Equal(pdf, f.LabLink.Tag)
                ' As "Varify" leaves it once the report was opened to be checked.
                f.BtnUpload.Enabled = True
                Click(f.BtnUpload)
                Assert.Contains("Patient details uploaded." & vbCrLf & "Report uploaded successfully.", boxes.Text)
                ' After a successful upload, LabLink shows the result address of the uploaded file
                ' and the upload button is disabled.
                Assert.Equal(ConfigurationManager.AppSettings("resultUrl") & "/W9P10000.pdf", f.LabLink.Text)
                Assert.False(f.BtnUpload.Enabled)
                Using client As New WebClient()
                    Assert.Equal(File.ReadAllText(pdf), client.DownloadString(f.LabLink.Text))
                End Using
            End Using
            ' The same bytes must have landed in the FTP folder as were exported, and the file
            ' holds the patient's name from the report.
            Dim landed As String = File.ReadAllText(Path.Combine(Environment.GetEnvironmentVariable("OBRATEC_FTP_DIR"), "W9P10000.pdf"))
            Assert.Equal(File.ReadAllText(pdf), landed)
            Assert.Contains("LabPName: Mr. W9P/1", landed)
        Finally
            File.Delete(pdf)
        End Try
        ' up_stat is set to 1 only after the report itself is uploaded. The portal line for W9P1
        ' ends with the patient's mobile number.
        Assert.Equal(1L, CLng(CLayer.getValue("select up_stat from patients where refno='W9P/1'")))
        Assert.Contains(Kept("portalUrl", "/patients"), Function(l) l.StartsWith("LAB001" & vbTab & "W9P1" & vbTab) AndAlso l.EndsWith(vbTab & "9000000000"))
    End Sub

    <Fact>
    Public Sub AReportThatWasNotMadeIsNotUploadedNorMarked()
        TestData.Bill("W9P/2", New Date(2032, 4, 6, 11, 0, 0), 0, 100, 0, "CBC", 100)
        Using boxes As New MsgBoxes(), f As FrmResults = ResultEntryTests.Open("W9P/2")
            ' Tag names a file that was never exported, so the patient details go up but the
            ' report upload cannot start.
            f.LabLink.Tag = Path.Combine(Path.GetTempPath(), "W9P_2-missing.pdf")
            f.BtnUpload.Enabled = True
            Click(f.BtnUpload)
            ' No box at all: the link is left on its in-progress text, the button stays enabled,
            ' and up_stat stays 0. No file appears on the FTP server either.
            Assert.Equal("", boxes.Text)
            Assert.Equal("Patient details uploaded. Uploading report...", f.LabLink.Text)
            Assert.True(f.BtnUpload.Enabled)
        End Using
        Assert.False(File.Exists(Path.Combine(Environment.GetEnvironmentVariable("OBRATEC_FTP_DIR"), "W9P20000.pdf")))
        Assert.Equal(0L, CLng(CLayer.getValue("select up_stat from patients where refno='W9P/2'")))
    End Sub

    <Fact>
    Public Sub NoWhatsAppLinkIsSentForAReportThatFailedToUpload()
        ' The upload name starts at the bill number's fourth character: "2/10000.pdf", in a folder
        ' the FTP server doesn't have.
        TestData.Bill("W9L2/1", New Date(2032, 4, 7, 10, 0, 0), 0, 100, 0, "W9 Sugar", 100)
        ResultEntryTests.Results("W9L2/1", 1, ResultEntryTests.Item("W9 Sugar", "W9 Glucose", 1, "Numeric", "mg/dl", "70 - 110"))
        CLayer.executeUpdate("update test_result set tresult='95' where refno='W9L2/1'")
        Dim pdf As String = Path.Combine(Path.GetTempPath(), "obratec-W9L2_1-" & Guid.NewGuid().ToString("N") & ".pdf")
        Try
            Using boxes As New MsgBoxes(), f As FrmResults = ResultEntryTests.Open("W9L2/1")
                Using ResultEntryTests.WhenSaving(pdf)
                    ' The WhatsApp button asks for confirmation (answered Yes), exports to the
                    ' file named in the save dialog, then uploads.
                    Click(f.BtnLinkWhatsapp)
                End Using
                ' Equal, so the error box must follow the confirmation and no link-sent box may
                ' appear.
                Assert.Equal("Upload: Upload result to server and Send link to WhatsApp?" & vbLf & "Error: Failed to upload the report", boxes.Text)
            End Using
        Finally
            File.Delete(pdf)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the SMS settings again, so the tests that run after this class do not inherit a
    ''' sender id or a balance.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ToSMS.SENDID = ""
        ToSMS.smsBal = 0
    End Sub
End Class
