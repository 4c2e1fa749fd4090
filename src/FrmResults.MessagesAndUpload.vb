' Sends patient SMS and WhatsApp messages, builds and uploads PDF reports, and handles small panel
' toggles and result edits on the results form. The three SMS handlers follow the same gate
' sequence: the sender ID must pass a format check, the user is warned about pending results (a
' trimmed result of "-"), and a zero balance stops the send. Only a "000" reply counts as success,
' and it is followed by popSMS calls and a decrement of the in-memory ToSMS.smsBal. Report sharing
' runs in order: Button11 exports a PDF and stores its path in LabLink.Tag, BtnBowse or the link
' opens it and enables BtnUpload, and BtnUpload posts patient details, sends the file by FTP and
' sets up_stat. Every user or database value concatenated into SQL here goes through SqlText
' first.
Imports System.IO
Imports System.Data.Odbc
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports System.Net.WebRequestMethods
Imports System.Net.Mail
Imports LabResMod.OnlineReports
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Management
Imports Microsoft.Office.Interop.Word
Partial Public Class FrmResults
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts any value to text and doubles each single quote so it stays inside a quoted SQL
    ''' literal, e.g. O'Neil becomes O''Neil; Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Shared Function SqlText(value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub Button4_Click_1(sender As Object, e As EventArgs) Handles BtnSendReadySMS.Click
        ' The sender ID must be exactly six characters and already upper case; "ABCDEF" passes,
        ' while "AbcDEF" or a five-character ID shows the upgrade message. Or evaluates both
        ' sides.
        If ToSMS.SENDID.Length <> 6 Or ToSMS.SENDID.ToUpper <> ToSMS.SENDID Then
            MsgBox("This option is currently not available." + vbCrLf + "Please contact Admin to upgrade", MsgBoxStyle.Information, "Support")
            Exit Sub
        End If
        ' Result rows still holding "-" are unfinished tests. The table goes into the form-level
        ' dt shared with other handlers.
        dt = ODBCCLayer.CLayer.getDataTable("select * from QTestResult where refno='" + SqlText(TxtRefNo.Text) + "' and ltrim(tresult)='-'")
        If dt.Rows.Count > 0 Then
            If MsgBox("Sum rsults are pending." + vbCrLf + "Yet you want to send SMS", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "SMS Alert") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' The balance is the local ToSMS.smsBal counter, which this form lowers after each
        ' successful send.
        If ToSMS.smsBal <= 0 Then
            MsgBox("Your SMS Balance is 0" + vbCrLf + "Please purchase SMS...", MsgBoxStyle.Exclamation, "SMS Service")
            Exit Sub
        End If

        ' A missing datatable entry leaves the template as "-", which fails the length test below
        ' and shows "No SMS Option".
        Dim sms1 As Object = ODBCCLayer.CLayer.getValue("select datavalue from datatable where datakey='readysms'")
        Dim s1 As String = "-"
        If sms1 IsNot Nothing Then
            s1 = sms1.ToString()
        Else
            s1 = "-"
        End If
        ' Templates of five characters or fewer are treated as not configured.
        If s1.Length > 5 Then

            ' Placeholders are replaced literally and case-sensitively; a template without a given
            ' tag is left unchanged.
            s1 = s1.Replace("<name>", TxtPName.Text)
            s1 = s1.Replace("<refno>", TxtRefNo.Text)

            s1 = s1.Replace("<lab>", ODBCCLayer.CLayer.CompName)
            If MsgBox("SMS :" + vbCrLf + s1 + vbCrLf + TxtAddr.Text + vbCrLf + vbCrLf + vbTab + "Do you want to continue ?", MsgBoxStyle.YesNo, "Send SMS(" & ToSMS.SENDID & ")") = MsgBoxResult.Yes Then
                ' An empty reply is reported as a failed send, "000" as success, and any other
                ' text is shown as the status code.
                Dim msg1 As String = ToSMS.sendSMS(s1, TxtAddr.Text)
                If msg1 = "" Then
                    MsgBox("Failed to send SMS.", MsgBoxStyle.Exclamation, "SEND SMS")

                ElseIf msg1 = "000" Then
                    Dim comp1, msg As String
                    ' The sys_tab uid is sent as comp_name so usage is recorded against this
                    ' installation before the local balance drops by one.
                    comp1 = ODBCCLayer.CLayer.getValue("select sys_uid from sys_tab")
                    msg = ToSMS.popSMS("comp_name=" + comp1)
                    ToSMS.smsBal -= 1

                    MsgBox("Status: " + msg1 + vbCrLf + "SMS sent successfully", MsgBoxStyle.Information, "Result SMS")
                Else
                    MsgBox("Status: " + msg1 + vbCrLf + "Failed to sent SMS", MsgBoxStyle.Exclamation, "Result SMS")
                End If
            End If
        Else
            MsgBox("No SMS Option.", MsgBoxStyle.Exclamation, "Result SMS")
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Nothing happens unless a list item is selected. SubItems(1) holds the test name used to
        ' find the bill line.
        If v1.SelectedItems.Count = 0 Then Exit Sub
        Dim tname As String = v1.SelectedItems(0).SubItems(1).Text
        ' The confirmation appears only when exactly one bill line changed; no match, or several
        ' lines with the same item name, gives no message.
        If ODBCCLayer.CLayer.executeUpdate("UPDATE bill_det SET col_lab='" + SqlText(CmbLabName.Text) + "'  where iname='" & SqlText(tname) & "' AND billno='" & SqlText(TxtRefNo.Text) & "'") = 1 Then
            MsgBox("Lab Name changed to : " + CmbLabName.Text, MsgBoxStyle.Information, "Save")
        End If
    End Sub

    ''' <summary>
    ''' Opens the note editor for the selected test, preferring the memo saved for this patient and
    ''' falling back to the test's master memo.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If v1.SelectedItems.Count = 0 Then Exit Sub
        Dim tname As String = v1.SelectedItems(0).SubItems(1).Text
        Dim rs As Object

        Dim f As New FrmResNote
        f.TxtRefNo.Text = TxtRefNo.Text
        f.TxtPName.Text = TxtPName.Text
        f.TxtTCode.Text = tname
        ' test_report maps the item name to its tcode values, so the memo is taken from this
        ' patient's result for that test.
        rs = ODBCCLayer.CLayer.getValue("select test_memo from test_result where tcode in(SELECT tcode FROM test_report where iname='" & SqlText(f.TxtTCode.Text) & "') AND refno='" & SqlText(TxtRefNo.Text) & "'")
        ' Both a missing row (Nothing) and a NULL column (DBNull) count as no memo.
        If rs Is Nothing = False And rs Is DBNull.Value = False Then
            f.Rtb1.Text = rs.ToString()

        Else
            rs = ODBCCLayer.CLayer.getValue("select test_memo from test_mas where iname='" & SqlText(tname) & "'")
            If rs Is Nothing = False And rs Is DBNull.Value = False Then
                f.Rtb1.Text = rs.ToString()
            Else
                f.Rtb1.Text = ""
            End If
        End If

        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds the comma-separated "code:result" text for the result SMS. Bill lines are walked in
    ''' slno order, each line's results in slno order, and each result name is matched
    ''' case-insensitively against sms_text names in sms_order.
    ''' </summary>
    Function get_result_sms() As String
        Dim dtBill, dtTRes, dtSMS As DataTable
        Dim i, j, k As Integer
        Dim drBill, drTRes, drSMS As DataRow
        Dim res1, sms, str As String
        ' sno starts at zero and counts the pairs appended so far.
        Dim sno As Integer
        dtBill = ODBCCLayer.CLayer.getDataTable("select * from bill_det where billno='" + SqlText(TxtRefNo.Text) + "' order by slno")
        res1 = ""
        dtSMS = ODBCCLayer.CLayer.getDataTable("select * from sms_text order by sms_order")
        str = ""

        Try
            For i = 0 To dtBill.Rows.Count - 1
                drBill = dtBill.Rows(i)
                dtTRes = ODBCCLayer.CLayer.getDataTable("select * from QTestResult where iname='" & SqlText(drBill!iname) & "' and refno='" & SqlText(TxtRefNo.Text) + "' order by slno")
                For j = 0 To dtTRes.Rows.Count - 1
                    drTRes = dtTRes.Rows(j)
                    str = Trim(drTRes!tname).ToUpper
                    For k = 0 To dtSMS.Rows.Count - 1
                        drSMS = dtSMS.Rows(k)
                        sms = Trim(drSMS!test_name).ToUpper
                        ' After four pairs every later iteration jumps to NextBill, so the message
                        ' carries at most four results.
                        If sno >= 4 Then
                            GoTo NextBill
                        End If
                        If str = sms Then
                            res1 = res1 & drSMS!test_sms & ":" & drTRes!tresult & ","
                            sno = sno + 1
                            ' Only the first matching sms_text row is used, so each result adds at
                            ' most one pair.
                            Exit For
                        End If
                    Next
                Next
NextBill:
            Next
        Catch ex As Exception
            ' On an error the message is shown and the pairs gathered up to that point are still
            ' returned.
            MsgBox(ex.Message)
        End Try
        ' Drops the trailing comma, e.g. "HB:12.5,SUG:98," becomes "HB:12.5,SUG:98"; with no
        ' matches the empty string is returned.
        If res1.Length > 1 Then
            res1 = res1.Substring(0, res1.Length - 1)
        End If
        Return res1

    End Function

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim res As String
        ' Val compares the amounts numerically, so a total of 500 with 450 paid blocks the send.
        If Val(LabTotal.Text) > Val(TxtPAid.Text) Then
            MsgBox("Payment not complete. Can not continue...!", MsgBoxStyle.Exclamation, "Account")
            Exit Sub
        End If
        If ToSMS.SENDID.Length <> 6 Or ToSMS.SENDID.ToUpper <> ToSMS.SENDID Then
            MsgBox("This option is not available for you." + vbCrLf + "Please contact Customer Support to upgrade", MsgBoxStyle.Information, "Support")
            Exit Sub
        End If

        dt = ODBCCLayer.CLayer.getDataTable("select * from QTestResult where refno='" + SqlText(TxtRefNo.Text) + "' and ltrim(tresult)='-'")
        If dt.Rows.Count > 0 Then
            If MsgBox("Sum rsults are pending." + vbCrLf + "Yet you want to send SMS", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "SMS Alert") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        If ToSMS.smsBal <= 0 Then
            MsgBox("Your SMS Balance is 0" + vbCrLf + "Please purchase SMS...", MsgBoxStyle.Exclamation, "SMS Service")
            Exit Sub
        End If
        Dim sms1 As Object
        Dim s1 As String = "-"
        ' The resultsms template takes <result> from get_result_sms and <name> from the form;
        ' <refno> and <lab> are not filled here.
        sms1 = ODBCCLayer.CLayer.getValue("select datavalue from datatable where datakey='resultsms'")
        If sms1 IsNot Nothing Then
            s1 = sms1.ToString()
        Else
            s1 = "-"
        End If
        res = get_result_sms()
        s1 = s1.Replace("<result>", res)
        s1 = s1.Replace("<name>", TxtPName.Text)
        ' Unlike the ready SMS, a template that is too short returns silently without any message.
        If s1.Length > 5 Then
            If MsgBox("SMS :" + vbCrLf + s1 + vbCrLf + TxtAddr.Text + vbCrLf + vbCrLf + vbTab + "Do you want to continue ?", MsgBoxStyle.YesNo, "Send SMS(" & ToSMS.SENDID & ")") = MsgBoxResult.Yes Then
                Dim msg1 As String
                msg1 = ToSMS.sendSMS(s1, TxtAddr.Text)
                ' Any reply other than "000", including an empty one, is reported as a failure.
                If msg1 = "000" Then
                    Dim comp1, msg As String
                    comp1 = ODBCCLayer.CLayer.getValue("select sys_uid from sys_tab")
                    msg = ToSMS.popSMS("comp_name=" + comp1)
                    ToSMS.smsBal -= 1

                    MsgBox("Status: " + msg1 + vbCrLf + "Result SMS sent successfully", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Result SMS")
                Else
                    MsgBox("Status: " + msg1 + vbCrLf + "Result SMS Failed to sent SMS", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Result SMS")
                End If
            End If
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        P1.Visible = False
    End Sub

    ''' <summary>
    ''' Toggles the panel that holds the custom SMS text sent by Button10.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        P1.Visible = Not P1.Visible
    End Sub

    Private Sub BtnPdfWhatsApp_Click(sender As Object, e As EventArgs) Handles BtnPdfWhatsApp.Click
        Dim pdfUrl As String
        Dim mobile_no As String
        Dim wplace As String
        Dim mess As String
        ' Prefixes the country code 91 to the typed number, so a ten-digit mobile becomes a
        ' twelve-digit phone parameter.
        mobile_no = "91" & TxtAddr.Text
        pdfUrl = "https://www.reports.example/reports/data/abc1.pdf"

        ' Only the fixed words are pre-encoded with %20. The patient and company names are
        ' escaped as they are inserted.
        mess = "Hello%20" + Uri.EscapeDataString(TxtPName.Text) + ",%20Your%20Lab%20Report%20is%20Ready%20at%20" + Uri.EscapeDataString(ODBCCLayer.CLayer.CompName) + "."
        ' The finished api.whatsapp.com link is passed to openLink with the phone and pre-filled
        ' text as query parameters.
        wplace = "https://api.whatsapp.com/send?phone=" + mobile_no + "&text=" + mess
        openLink(wplace)
    End Sub

    Private Sub Button4_Click_2(sender As Object, e As EventArgs) Handles Button4.Click


    End Sub

    ''' <summary>
    ''' Sends the free text in LabSMS to the patient's mobile after one confirmation.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If MsgBox("Do you want to continue ?", MsgBoxStyle.YesNo, "Send SMS(" + ToSMS.SENDID + ")") = MsgBoxResult.Yes Then
            Dim msg1 As String = ToSMS.sendSMS(LabSMS.Text, TxtAddr.Text)
            If msg1 = "" Then
                MsgBox("Failed to send SMS.", MsgBoxStyle.Exclamation, "SEND SMS")
            ElseIf msg1 = "000" Then
                Dim comp1, msg As String
                comp1 = ODBCCLayer.CLayer.getValue("select sys_uid from sys_tab")
                ' On success usage is reported twice and the local balance drops by two, so this
                ' message is charged as two units.
                msg = ToSMS.popSMS("comp_name=" + comp1)
                msg = ToSMS.popSMS("comp_name=" + comp1)
                ToSMS.smsBal -= 2
                MsgBox("Status: " + msg1 + vbCrLf + "SMS sent successfully", MsgBoxStyle.Information, "Result SMS")
            Else
                MsgBox("Status: " + msg1 + vbCrLf + "Failed to sent SMS", MsgBoxStyle.Exclamation, "Result SMS")
            End If
            ' The panel closes whatever the outcome once the user has confirmed.
            P1.Visible = False
        End If
    End Sub

    Private Sub LabLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LabLink.LinkClicked

        ' LabLink.Text is started as a shell target; it holds either the local PDF path or, after
        ' upload, the report URL.
        Dim psi As New ProcessStartInfo(LabLink.Text)
        Try
            Process.Start(psi)
            ' Opening the report counts as verification, so upload becomes available only if the
            ' start succeeds.
            BtnUpload.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub PDoc_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PDoc.PrintPage

    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Dim val1 As Object
        Dim res1, fname1 As String

        ' The mobile must be longer than eight characters after trimming and numeric; BtnUpload
        ' repeats these checks.
        If TxtAddr.Text.Trim.Length <= 8 Then
            MsgBox("Unable to upload data. Not a valid Mobile no")
            Exit Sub
        End If
        If Not IsNumeric(TxtAddr.Text.Trim) Then
            MsgBox("Unable to upload data. Invalid mobile no")
            Exit Sub
        End If

        ' A due_report_print value of "1" forbids reports on unpaid bills; any other value, or no
        ' entry, only asks for confirmation.
        val1 = ODBCCLayer.CLayer.getValue("select datavalue from datatable where datakey='due_report_print'")
        res1 = "0"
        If val1 IsNot Nothing Then
            res1 = val1.ToString()
        Else
            res1 = "0"
        End If
        If res1 = "1" Then
            If Val(LabTotal.Text) > Val(TxtPAid.Text) Then
                MsgBox("Payment not complete. Can not genereate report...!", MsgBoxStyle.Exclamation, "Account")
                Exit Sub
            End If
        Else
            If Val(LabTotal.Text) > Val(TxtPAid.Text) Then

                If MsgBox("Payment not complete" + vbCrLf + "Do you want to continue ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Report") = MsgBoxResult.No Then Exit Sub
            End If
        End If

        ' Only completed results are checked; at least one is needed before export.
        dt = ODBCCLayer.CLayer.getDataTable("select * from QTestResult where refno='" + SqlText(TxtRefNo.Text) + "' and ltrim(tresult)<>'-' order by bslno,icateg,iname,slno")
        If dt.Rows.Count = 0 Then
            MsgBox("Nothing to print ....", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Clearing Tag first means a failed export leaves no stale path for BtnBowse or BtnUpload
        ' to use.
        LabLink.Tag = ""
        LabLink.Text = "Generating Report..."
        P2.Visible = Not P2.Visible

        ' exportToPDF returns "ERR", "LOCK" or the path of the written file.
        fname1 = exportToPDF()
        If fname1 = "ERR" Then
            MsgBox("Faile to export due to some error.", MsgBoxStyle.Critical, "Export to PDF")
        ElseIf fname1 = "LOCK" Then
            MsgBox("PDF file already exist and currently open.Failed to overwrite", MsgBoxStyle.Exclamation)
            ' After LOCK the Tag is still empty, so pressing Open reports that no report link was
            ' found.
            BtnBowse.Text = "Open"
            BtnBowse.Enabled = True
        Else
            LabLink.Text = fname1
            LabLink.Tag = fname1
            BtnBowse.Text = "Varify"
            BtnBowse.Enabled = True
            ' Upload stays disabled until the new file has been opened for checking.
            BtnUpload.Enabled = False
            Lab1.Text = "Report generated. Varify before uploading it ->"
        End If
    End Sub

    Private Sub BtnBowse_Click(sender As Object, e As EventArgs) Handles BtnBowse.Click
        If LabLink.Tag <> "" Then

            ' Opens the exported PDF with its associated program and then enables upload.
            System.Diagnostics.Process.Start(LabLink.Tag)
            BtnUpload.Enabled = True
            Lab1.Text = "If report is varified, upload it."
        Else
            MsgBox("No report link found ")

        End If
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        P2.Visible = False
    End Sub

    ''' <summary>
    ''' Uploads the verified PDF after creating or updating the patient's online login.
    ''' </summary>
    Private Sub BtnUpload_Click(sender As Object, e As EventArgs) Handles BtnUpload.Click
        Dim ldet, lcode As String
        Dim dr As DataRow
        If TxtAddr.Text.Trim.Length <= 8 Then
            MsgBox("Unable to upload data. Not a valid mobile no")
            Exit Sub
        End If
        If Not IsNumeric(TxtAddr.Text.Trim) Then
            MsgBox("Unable to upload data. Invalid mobile no")
            Exit Sub
        End If

        ' Requires a report path from Button11; re-enabling the button lets the user retry after
        ' exporting.
        If LabLink.Tag = "" Then
            MsgBox("No report link found ")
            BtnUpload.Enabled = True
            Exit Sub
        End If

        LabLink.Text = "Uploading patient details..."

        Dim tmp As String
        Dim refno As String

        refno = TxtRefNo.Text
        lcode = ODBCCLayer.CLayer.getValue("select sys_uid from sys_tab")

        dr = ODBCCLayer.CLayer.getDataRow("select * from patients where refno='" & SqlText(refno) & "'")
        If dr IsNot Nothing Then

            ' Builds a form-encoded body: refno goes through generateUserId, and the other fields,
            ' including the mobile stored in the patient record, go through formValue.
            ldet = "refno=" + OnlineReports.generateUserId(dr!refno) + "&pname=" & OnlineReports.formValue(dr!pname) & "&ppwd=" & OnlineReports.formValue(dr!ppass) & "&dcode=" & OnlineReports.formValue(dr!dname) & "&lcode=" & OnlineReports.formValue(lcode) & "&pmob=" & OnlineReports.formValue(dr!paddr)
            tmp = OnlineReports.uploadPatient(ldet)
            If tmp Is Nothing Then
                MsgBox("Empty response from server")
                Exit Sub
            ElseIf tmp.Trim.Length <= 0 Then
                MsgBox("Empty response from server")
                Exit Sub
            ElseIf tmp.Contains("#") = False Then
                MsgBox("Invalid response from server")
                Exit Sub
            End If

            ' The reply is "STATUS#detail": ERR stops with the detail, INS and UPD set the
            ' progress text, and any other status keeps the raw reply as that text.
            Dim ds() As String = tmp.Split("#")
            If ds(0) = "ERR" Then
                MsgBox("Failed to update patient details" + vbCrLf + ds(1), MsgBoxStyle.Critical, "Error")
                LabLink.Text = "Failed to update patient details"
                Exit Sub

            ElseIf ds(0) = "INS" Then
                tmp = "Patient details uploaded."
            ElseIf ds(0) = "UPD" Then
                tmp = "Patient details updated."
            End If

            Dim fname, fname1, reflink1, response1 As String
            fname = LabLink.Tag
            LabLink.Text = tmp + " Uploading report..."
            Lab1.Text = LabLink.Text
            BtnBowse.Enabled = False
            ' The remote name is the login text plus the last four digits of the mobile, e.g.
            ' login L100 and mobile ending 3210 give L1003210.pdf; the earlier length check
            ' guarantees at least four digits.
            fname1 = LabLogin.Text & TxtAddr.Text.Trim.Substring(TxtAddr.Text.Trim.Length - 4) & ".pdf"
            response1 = OnlineReports.FtpUploadFile(fname, fname1)
            ' A reply of "0" is treated as a failed upload and nothing further is shown.
            If response1 <> "0" Then
                reflink1 = OnlineReports.resultUrl & "/" & fname1
                LabLink.Text = reflink1
                ' up_stat=1 marks the patient's report as uploaded.
                ODBCCLayer.CLayer.executeUpdate("update patients set up_stat=1 where refno='" & SqlText(refno) & "'")

                MsgBox(tmp + vbCrLf + "Report uploaded successfully." + vbCrLf + "You can varify the report on clicking the link", MsgBoxStyle.Exclamation)
                BtnBowse.Enabled = False
                Lab1.Text = tmp + vbCrLf + "Report uploaded successfully." + vbCrLf + "You can varify the report on clicking the link"
                BtnUpload.Enabled = False
            End If
        Else
            LabLink.Text = "Patient not found"
        End If
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        P2.Visible = False
    End Sub


    Private Sub TxtRefNo_Enter(sender As Object, e As EventArgs) Handles TxtRefNo.Enter
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Panel1.Visible = False
        Dgv.Focus()
    End Sub

    ''' <summary>
    ''' Saves the edit panel's values into the current grid row and into test_result for that row's
    ''' rkey.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Dim rkey As Integer
        ' i is the form-level counter, not a local variable.
        i = Dgv.CurrentRow.Index
        If i >= 0 Then

            rkey = Dgv.Item("rkey", i).Value

            Dgv.Item("tresult", i).Value = TxtResult.Text
            Dgv.Item("nvalues", i).Value = TxtNValue.Text
            Dgv.Item("munit", i).Value = TxtUnit.Text
            ' hflag is written to both the grid and the database so the two stay consistent.
            If ChkHighLight.Checked = True Then

                Dgv.Item("hflag", i).Value = 1
                ODBCCLayer.CLayer.executeUpdate("update test_result set tresult='" + SqlText(TxtResult.Text) + "', munit='" + SqlText(TxtUnit.Text) + "', nvalues='" + SqlText(TxtNValue.Text) + "', hflag='1' where rkey=" & rkey & "")

            Else

                Dgv.Item("hflag", i).Value = 0
                ODBCCLayer.CLayer.executeUpdate("update test_result set tresult='" + SqlText(TxtResult.Text) + "', munit='" + SqlText(TxtUnit.Text) + "', nvalues='" + SqlText(TxtNValue.Text) + "', hflag='0' where rkey=" & rkey & "")

            End If
            PanelPResult.Visible = False
            ' Reselects the result cell so typing continues where the edit began.
            Dgv.CurrentCell = Dgv.Item("tresult", i)
            Panel1.Visible = False
            Dgv.Focus()
        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub TxtCanNote_TextChanged(sender As Object, e As EventArgs) Handles TxtCanNote.TextChanged
        ' "-" means the bill is not cancelled, so the note is shown only for a real cancellation
        ' note.
        If TxtCanNote.Text.Trim = "-" Then


            TxtCanNote.Visible = False

        Else
            TxtCanNote.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Reports whether the bill is cancelled and shows the warning when it is.
    ''' </summary>
    Private Function isCancelled() As Boolean
        Dim cnote As Object
        ' No patient row returns Nothing and counts as not cancelled; a NULL note reads as "" and
        ' counts as cancelled.
        cnote = ODBCCLayer.CLayer.getValue("select can_note from patients where refno='" + SqlText(TxtRefNo.Text) + "'")
        If cnote IsNot Nothing Then
            If cnote.ToString() <> "-" Then
                MsgBox("Action not allowed for Cancelled bill.", MsgBoxStyle.Exclamation)
                Return True
            End If
        End If

        Return False
    End Function

    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        ' Enter copies the selected hint into the current grid cell and returns focus to the
        ' grid.
        If Asc(e.KeyChar) = Keys.Enter Then
            Dgv.CurrentCell.Value = ListBox1.Text
            PanResHint.Visible = False
            Dgv.Focus()
        End If
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Panel2.Visible = False
    End Sub

    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click
        Panel2.Visible = Not Panel2.Visible
    End Sub

    Private Sub BtnRepStatus_Click(sender As Object, e As EventArgs) Handles BtnRepStatus.Click
        Panel5.Visible = Not Panel5.Visible
    End Sub

    ''' <summary>
    ''' Stores the chosen report status text in patients.rep_status, then closes the panel.
    ''' </summary>
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        ODBCCLayer.CLayer.executeUpdate("update patients set rep_status='" + SqlText(CmbRepSatatus.Text) + "' where refno='" + SqlText(TxtRefNo.Text) + "'")
        Panel5.Visible = False
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Panel5.Visible = False
    End Sub
End Class
