Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports LabResMod

''' <summary>
''' SMS and the online report portal, through the billing, result and SMS options windows, against
''' the stand-ins that test.sh starts (stubs/LabServer and the FTP server in OBRATEC_FTP_DIR).
''' </summary>
Public Class OnlineServicesTests
    Implements IDisposable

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
        Using client As New WebClient()
            Return client.DownloadString(ConfigurationManager.AppSettings(key) & path).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    ''' <summary>
    ''' The sent messages the gateway stand-in has charged to the lab's account (sys_tab.sys_uid).
    ''' </summary>
    Private Shared Function Charged() As Integer
        Dim line As String = Kept("smsUrl", "/charges").FirstOrDefault(Function(l) l.StartsWith("LAB001" & vbTab))
        Return If(line Is Nothing, 0, CInt(line.Split(vbTab)(1)))
    End Function

    ''' <summary>
    ''' Clicks a control as the mouse would, hidden ones too (PerformClick skips a hidden button).
    ''' </summary>
    Private Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The billing window with a bill found, as the dashboard's Bill button opens it, for a lab whose
    ''' sys_tab.comp_code is sendId while it loads.
    ''' </summary>
    Private Shared Function BillingWindow(ByVal refno As String, ByVal sendId As String) As FrmNewPatient
        CLayer.executeUpdate("update sys_tab set comp_code=?", sendId)
        Try
            Dim f As New FrmNewPatient
            f.Show()
            f.TxtRefNo.Text = refno
            f.find()
            Return f
        Finally
            CLayer.executeUpdate("update sys_tab set comp_code='labdemo'")
        End Try
    End Function

    <Fact>
    Public Sub BillSmsReachesTheGatewayAndLowersTheBalance()
        TestData.Bill("W9S/1", New Date(2032, 4, 1, 10, 0, 0), 0, 100, 0, "CBC", 100)
        Dim before As Integer = Charged()
        Using boxes As New MsgBoxes(DialogResult.Yes), f As FrmNewPatient = BillingWindow("W9S/1", "LABTST")
            Assert.True(f.ChkSMSAlert.Enabled)
            f.ChkSMSAlert.Checked = True
            ToSMS.smsBal = 5
            Click(f.BtnSMS)
            Assert.Contains("Sending SMS(LABTST): SMS :", boxes.Text)
            Assert.Contains("Status: 000", boxes.Text)
            Assert.Equal(4, ToSMS.smsBal)
            Assert.Equal("SMS Balance: 4", f.LabSMSBal.Text)
        End Using
        Assert.Contains("LABTST" & vbTab & "9000000000" & vbTab & "Dear Mr. W9S/1, your bill W9S/1 is registered at Demo Clinical Laboratory.", Kept("smsUrl", "/messages"))
        Assert.Equal(before + 1, Charged())
    End Sub

    <Fact>
    Public Sub BillSmsIsRefusedWithoutASenderIdOrABalance()
        TestData.Bill("W9S/2", New Date(2032, 4, 1, 11, 0, 0), 0, 100, 0, "CBC", 100)
        Dim sent As Integer = Kept("smsUrl", "/messages").Length
        ToSMS.smsBal = 5
        Using boxes As New MsgBoxes(), f As FrmNewPatient = BillingWindow("W9S/2", "labdemo")
            Assert.False(f.ChkSMSAlert.Enabled)
            Click(f.BtnSMS)
            Assert.Equal("SMS: SMS option not avilable", boxes.Text)
        End Using
        ToSMS.smsBal = 0
        Using boxes As New MsgBoxes(), f As FrmNewPatient = BillingWindow("W9S/2", "LABTST")
            f.ChkSMSAlert.Checked = True
            Click(f.BtnSMS)
            Assert.Equal("SMS Service: Your SMS Balance is 0" & vbCrLf & "Please purchase SMS...", boxes.Text)
        End Using
        Assert.Equal(sent, Kept("smsUrl", "/messages").Length)
    End Sub

    <Theory>
    <InlineData("", 5, "Support: This option is currently not available.")>
    <InlineData("LABTST", 0, "SMS Service: Your SMS Balance is 0")>
    Public Sub ReadySmsIsRefusedWithoutASenderIdOrABalance(ByVal sendId As String, ByVal balance As Integer, ByVal refusal As String)
        Dim refno As String = "W9R/1" & sendId
        TestData.Bill(refno, New Date(2032, 4, 2, 10, 0, 0), 0, 100, 0, "CBC", 100)
        ToSMS.SENDID = sendId
        ToSMS.smsBal = balance
        Using boxes As New MsgBoxes(), f As New FrmResults
            f.Show()
            f.TxtRefNo.Text = refno
            f.loadPat()
            Click(f.BtnSendReadySMS)
            Assert.StartsWith(refusal, boxes.Text)
            Assert.Equal(balance, ToSMS.smsBal)
        End Using
    End Sub

    <Fact>
    Public Sub ReadySmsToANumberTheGatewayRefusesShowsItsStatusAndCostsNothing()
        TestData.Bill("W9R/2", New Date(2032, 4, 2, 11, 0, 0), 0, 100, 0, "CBC", 100)
        CLayer.executeUpdate("update patients set paddr='12345' where refno='W9R/2'")
        ToSMS.SENDID = "LABTST"
        ToSMS.smsBal = 5
        Dim before As Integer = Charged()
        Using boxes As New MsgBoxes(DialogResult.Yes), f As New FrmResults
            f.Show()
            f.TxtRefNo.Text = "W9R/2"
            f.loadPat()
            Click(f.BtnSendReadySMS)
            Assert.Contains("Send SMS(LABTST): SMS :" & vbCrLf & "Dear Mr. W9R/2, your report W9R/2 is ready at Demo Clinical Laboratory.", boxes.Text)
            Assert.Contains("Result SMS: Status: 102" & vbCrLf & "Failed to sent SMS", boxes.Text)
            Assert.Equal(5, ToSMS.smsBal)
        End Using
        Assert.Equal(before, Charged())
    End Sub

    <Fact>
    Public Sub ResultSmsSendsAtMostFourOfTheResultsNamedInSmsText()
        TestData.Bill("W9T/1", New Date(2032, 4, 2, 12, 0, 0), 0, 100, 0, "W9 Lipid", 100)
        Dim results(,) As String = {{"W9 Chol", "180", "CHOL"}, {"W9 Trig", "150", "TG"}, {"W9 Note", "fasting", ""}, {"W9 HDL", "40", "HDL"}, {"W9 LDL", "100", "LDL"}, {"W9 VLDL", "30", "VLDL"}}
        For i As Integer = 0 To results.GetLength(0) - 1
            CLayer.executeUpdate("insert into test_report(tname,slno,iname) values(?,?,'W9 Lipid')", results(i, 0), i + 1)
            CLayer.executeUpdate("insert into test_result(tcode,tresult,refno,munit,nvalues,bslno,hflag) select tcode,?,'W9T/1','','',1,'0' from test_report where tname=?", results(i, 1), results(i, 0))
            If results(i, 2) <> "" Then CLayer.executeUpdate("insert into sms_text values(?,?,?)", " " & results(i, 0).ToUpper(), results(i, 2), i)
        Next
        ToSMS.SENDID = "LABTST"
        ToSMS.smsBal = 5
        Using boxes As New MsgBoxes(DialogResult.Yes), f As New FrmResults
            f.Show()
            f.TxtRefNo.Text = "W9T/1"
            f.loadPat()
            Click(f.Button7)
            Assert.Contains("Result SMS: Status: 000", boxes.Text)
            Assert.Equal(4, ToSMS.smsBal)
        End Using
        Assert.Contains("LABTST" & vbTab & "9000000000" & vbTab & "Dear Mr. W9T/1, your results: CHOL:180,TG:150,HDL:40,LDL:100", Kept("smsUrl", "/messages"))
    End Sub

    <Fact>
    Public Sub BulkUploadSendsTheRangesPatientsNewThenUpdated()
        TestData.Bill("W9U/1", New Date(2032, 4, 3, 10, 0, 0), 0, 100, 0, "CBC", 100)
        TestData.Bill("W9U/2", New Date(2032, 4, 5, 10, 0, 0), 0, 100, 0, "CBC", 100)
        CLayer.executeUpdate("update patients set ppass='pw&9' where refno='W9U/1'")
        Using boxes As New MsgBoxes(), f As New xFrmAdvOptions
            f.Show()
            f.Dtp1.Value = New Date(2032, 4, 3)
            f.Dtp2.Value = New Date(2032, 4, 4)
            f.Button2.PerformClick()
            Assert.Equal(1, f.Dgv1.Rows.Count)
            Dim cellClick As MethodInfo = GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance)
            cellClick.Invoke(f.Dgv1, {New DataGridViewCellEventArgs(0, 0)})
            cellClick.Invoke(f.Dgv1, {New DataGridViewCellEventArgs(0, 0)})
            Assert.Equal("obratec: INS#W9U1" & vbLf & "obratec: UPD#W9U1", boxes.Text)
        End Using
        Dim uploaded As String() = Kept("portalUrl", "/patients")
        Assert.Contains("LAB001" & vbTab & "W9U1" & vbTab & "Mr. W9U/1" & vbTab & "pw&9" & vbTab & "Dr. Test" & vbTab, uploaded)
        Assert.DoesNotContain(uploaded, Function(l) l.Contains("W9U2"))
    End Sub

    <Fact>
    Public Sub ReportUploadPutsThePatientOnThePortalAndThePdfOnTheFtpServer()
        TestData.Bill("W9P/1", New Date(2032, 4, 6, 10, 0, 0), 0, 100, 0, "CBC", 100)
        Dim pdf As String = Path.Combine(Path.GetTempPath(), "W9P_1.pdf")
        File.WriteAllText(pdf, "report of W9P/1")
        Using boxes As New MsgBoxes(), f As New FrmResults
            f.Show()
            f.TxtRefNo.Text = "W9P/1"
            f.loadPat()
            ' As "Upload Report" leaves it once the exported report was opened to be checked.
            f.LabLink.Tag = pdf
            f.BtnUpload.Enabled = True
            Click(f.BtnUpload)
            Assert.Contains("Patient details uploaded." & vbCrLf & "Report uploaded successfully.", boxes.Text)
            Assert.Equal(ConfigurationManager.AppSettings("resultUrl") & "/W9P10000.pdf", f.LabLink.Text)
            Assert.False(f.BtnUpload.Enabled)
            Using client As New WebClient()
                Assert.Equal("report of W9P/1", client.DownloadString(f.LabLink.Text))
            End Using
        End Using
        Assert.Equal("report of W9P/1", File.ReadAllText(Path.Combine(Environment.GetEnvironmentVariable("OBRATEC_FTP_DIR"), "W9P10000.pdf")))
        Assert.Equal(1L, CLng(CLayer.getValue("select up_stat from patients where refno='W9P/1'")))
        Assert.Contains(Kept("portalUrl", "/patients"), Function(l) l.StartsWith("LAB001" & vbTab & "W9P1" & vbTab) AndAlso l.EndsWith(vbTab & "9000000000"))
    End Sub

    <Fact>
    Public Sub AReportThatWasNotMadeIsNotUploadedNorMarked()
        TestData.Bill("W9P/2", New Date(2032, 4, 6, 11, 0, 0), 0, 100, 0, "CBC", 100)
        Using boxes As New MsgBoxes(), f As New FrmResults
            f.Show()
            f.TxtRefNo.Text = "W9P/2"
            f.loadPat()
            f.LabLink.Tag = Path.Combine(Path.GetTempPath(), "W9P_2-missing.pdf")
            f.BtnUpload.Enabled = True
            Click(f.BtnUpload)
            Assert.Equal("", boxes.Text)
            Assert.Equal("Patient details uploaded. Uploading report...", f.LabLink.Text)
            Assert.True(f.BtnUpload.Enabled)
        End Using
        Assert.False(File.Exists(Path.Combine(Environment.GetEnvironmentVariable("OBRATEC_FTP_DIR"), "W9P20000.pdf")))
        Assert.Equal(0L, CLng(CLayer.getValue("select up_stat from patients where refno='W9P/2'")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ToSMS.SENDID = ""
        ToSMS.smsBal = 0
    End Sub
End Class
