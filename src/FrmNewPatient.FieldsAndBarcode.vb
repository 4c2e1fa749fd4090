' Handles data entry and keyboard navigation on the new-patient billing form, along with SMS and
' WhatsApp messages and barcode label printing. Many handlers reset TxtPId to "0" whenever a
' patient's identifying details change, so an earlier patient id doesn't stay attached to edited
' data; in this file, selectpatient is the only place that puts a real id back. As the user types
' in TxtDName, the doctor search fills LstDName from dr_tab through CLayer. Picking from that list
' sets TxtDName, refreshes the phone tooltip and may call selectTest. For labels, Button9 previews
' PDocBC, and its PrintPage handler draws the bitmap that createBarCodeWithDescription builds from
' the current name, age, sex and reference number.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO
Imports ODBCCLayer

Partial Public Class FrmNewPatient
    Inherits System.Windows.Forms.Form


    Private Sub CmbDName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Comparing Asc(e.KeyChar) with Keys.Enter works because the Enter key produces a carriage
        ' return, code 13, which is also the numeric value of Keys.Enter; the same test is used by
        ' every KeyPress handler here.
        If Asc(e.KeyChar) = Keys.Enter Then
            BtnSearchG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Focusing the mobile box detaches any loaded patient and shows the MsgMobile hint while fewer
    ''' than 10 characters are present; TextChanged below uses a looser threshold of more than 5.
    ''' </summary>
    Private Sub TxtMobile_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMobile.GotFocus
        TxtPId.Text = "0"
        If TxtMobile.Text.Length >= 10 Then
            MsgMobile.Visible = False
        Else
            MsgMobile.Visible = True
        End If
    End Sub

    Private Sub TxtMobile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMobile.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            CmbSuffix.Focus()

        End If
    End Sub

    Private Sub TxtMobile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMobile.TextChanged
        ' The hint hides from the sixth character on, e.g. "98765" keeps it visible and "987654"
        ' hides it, while ImgTel appears only at exactly 10 characters.
        If TxtMobile.Text.Length > 5 Then
            MsgMobile.Visible = False
        Else
            MsgMobile.Visible = True
        End If
        TxtPId.Text = "0"

        If TxtMobile.Text.Length = 10 Then
            ImgTel.Visible = True
        Else
            ImgTel.Visible = False
        End If
    End Sub

    Private Sub CmbSuffix_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbSuffix.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtPName.Focus()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the shared FrmDoctors editor modally in its "Doctor" mode; Button3 opens the same
        ' form in "Category" mode.
        Dim frm As New FrmDoctors
        frm.setup("Doctor")
        frm.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        selectpatient()
    End Sub
    Private Sub TxtPId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPId.TextChanged

    End Sub

    Private Sub TxtDName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDName.GotFocus
        If TxtDName.Text.Trim = "" Then
            LabMsg1.Text = "Type Doctor name to search..."
            LabMsg1.Visible = True
            LabMsg1.Left = TxtDName.Left + 10
            LabMsg1.Top = TxtDName.Top + 3
        End If
    End Sub

    Private Sub TxtDName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDName.TextChanged
        LabMsg1.Visible = False
        ' Two or more characters use a contains match ('%text%'), and a single character uses a
        ' prefix match ('text%'). Single quotes are doubled for the SQL literal, so "D'S" is sent
        ' as "D''S".
        If TxtDName.Text.Length > 1 Then
            CLayer.fillList(LstDName, "select drname from dr_tab where drname like '%" & TxtDName.Text.Replace("'", "''") & "%' order by drname")
            ' The list appears only when the query returned rows, so a search with no match hides
            ' it.
            LstDName.Visible = Not LstDName.Items.Count = 0
        ElseIf TxtDName.Text.Length = 1 Then
            CLayer.fillList(LstDName, "select drname from dr_tab where drname like '" & TxtDName.Text.Replace("'", "''") & "%' order by drname")

            LstDName.Visible = Not LstDName.Items.Count = 0
        Else
            LstDName.Visible = False


        End If
        ' LabMsg1 was hidden at the top of this handler, so it is shown again here only after the
        ' box has been emptied.
        If TxtDName.Text.Trim = "" Then
            LabMsg1.Text = "Type Doctor name to search..."
            LabMsg1.Visible = True
            LabMsg1.Left = TxtDName.Left + 10
            LabMsg1.Top = TxtDName.Top + 3
        End If
    End Sub

    Private Sub TxtDName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDName.Enter
        LstDName.Visible = True
        LstDName.Left = TxtDName.Left
        ' The list is placed 2 pixels under the text box, and Panel1.Top is added to TxtDName's
        ' own Top.
        LstDName.Top = Panel1.Top + TxtDName.Top + TxtDName.Height + 2

    End Sub

    Private Sub TxtDName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDName.Leave
        ' Keeps the list open when focus moves into it, as it does on Down arrow in
        ' TxtDName_KeyDown, and hides it otherwise.
        If Not Me.ActiveControl Is LstDName Then
            LstDName.Visible = False
        End If

    End Sub

    Private Sub LstDName_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstDName.DoubleClick
        TxtDName.Text = LstDName.Text
        gettooltip()
        BtnSearchG.Focus()
        LstDName.Visible = False
    End Sub

    ''' <summary>
    ''' Enter accepts the highlighted doctor and runs selectTest only while BtnSearchG is enabled.
    ''' Escape empties TxtDName, whose TextChanged handler then hides the list and shows the
    ''' placeholder again.
    ''' </summary>
    Private Sub LstDName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LstDName.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtDName.Text = LstDName.Text
            gettooltip()
            LstDName.Visible = False
            If BtnSearchG.Enabled Then
                selectTest()
            End If
        ElseIf Asc(e.KeyChar) = Keys.Escape Then
            TxtDName.Text = ""
            TxtDName.Focus()
        End If
    End Sub

    Private Sub LstDName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstDName.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Looks up the phone of the doctor whose name matches TxtDName exactly and shows it as a
    ''' tooltip titled with the name. Any exception, including one from calling ToString on a
    ''' Nothing result, clears both the title and the tip.
    ''' </summary>
    Sub gettooltip()

        Try
            Dim tips As String
            tips = CLayer.getValue("select drphone from dr_tab where drname='" & TxtDName.Text.Replace("'", "''") & "'")
            ToolTip1.ToolTipTitle = "Dr. " & TxtDName.Text
            ToolTip1.SetToolTip(TxtDName, tips.ToString)
        Catch ex As Exception
            ToolTip1.ToolTipTitle = ""
            ToolTip1.SetToolTip(TxtDName, Nothing)
        End Try


    End Sub
    Private Sub TxtDName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDName.KeyDown
        ' Down moves focus into the list and selects its first item when there is one. Escape
        ' hides the list, and Enter hides it and calls selectTest directly, without the
        ' BtnSearchG.Enabled test used in LstDName_KeyPress.
        If e.KeyCode = Keys.Down Then
            LstDName.Focus()
            If LstDName.Items.Count > 0 Then
                LstDName.SelectedIndex = 0

            End If
        ElseIf e.KeyCode = Keys.Escape Then
            LstDName.Visible = False
            TxtDName.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            BtnSearchG.Focus()
            LstDName.Visible = False
            selectTest()
        End If
    End Sub

    Private Sub TxtAge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAge.TextChanged
    End Sub

    Private Sub TxtEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtEmail.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ' Focus ends on TxtDName, so Enter in the email box moves on to the doctor search.
            BtnSearchG.Focus()
            TxtDName.Focus()
        End If
    End Sub

    Private Sub Label17_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Title-cases the name on leaving: the first character and any character that follows a space
    ''' or a period are upper-cased, and the rest stay as typed. For example, "ram.kumar sen"
    ''' becomes "Ram.Kumar Sen": 'r' at 0, 'k' after '.', 's' after ' '.
    ''' </summary>
    Private Sub TxtPName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPName.LostFocus
        Dim a As String = "", b As String = "", l As Integer
        a = TxtPName.Text
        If a.Length > 0 Then
            b = UCase(a(0))
            For l = 1 To a.Length - 1
                If a(l - 1) = " " Or a(l - 1) = "." Then
                    b += UCase(a(l))
                Else
                    b += a(l)
                End If
            Next
            TxtPName.Text = b
        End If


    End Sub

    Private Sub TxtPName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPName.TextChanged
        TxtPId.Text = "0"

    End Sub

    Private Sub TxtEmail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEmail.LostFocus
        ' Email is stored in lower case, and the conversion happens only when focus leaves the
        ' box.
        TxtEmail.Text = TxtEmail.Text.ToLower
    End Sub

    Private Sub TxtEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtEmail.TextChanged

    End Sub

    Private Sub CmbSex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSex.SelectedIndexChanged
        TxtPId.Text = "0"

    End Sub

    Private Sub CmbSuffix_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSuffix.SelectedIndexChanged
        TxtPId.Text = "0"
        ' The four listed suffixes are compared case-insensitively and set Female; every other
        ' suffix, including an empty or unlisted one, sets Male.
        If CmbSuffix.Text.ToLower = "mrs." Or CmbSuffix.Text.ToLower = "miss." Or CmbSuffix.Text.ToLower = "kumari." Or CmbSuffix.Text.ToLower = "smt." Then

            CmbSex.Text = "Female"
        Else
            CmbSex.Text = "Male"
        End If


    End Sub

    Private Sub TxtMobile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMobile.KeyDown
        ' F1 in the mobile box opens the same patient search as Button2.
        If e.KeyCode = Keys.F1 Then
            selectpatient()
        End If

    End Sub
    ''' <summary>
    ''' Opens FrmPatientMas just under TxtMobile, with the screen position built from the form,
    ''' Panel1 and text box offsets, pre-fills its search with the mobile number, and reads the
    ''' chosen pid after the modal dialog closes.
    ''' </summary>
    Sub selectpatient()
        Dim frm2 As New FrmPatientMas
        frm2.Left = Me.Left + Panel1.Left + TxtMobile.Left
        frm2.Top = Me.Top + Panel1.Top + TxtMobile.Top + TxtMobile.Height + 4
        frm2.NewPatient()

        frm2.TxtSearch.Text = TxtMobile.Text
        frm2.ShowDialog()
        TxtPId.Text = frm2.pid

        ' A blank pid means nothing was chosen, so the form is reset through newClick; a non-blank
        ' pid loads that patient_mas row.
        If Not TxtPId.Text.Trim = "" Then
            Dim dr As DataRow
            dr = CLayer.getDataRow("select * from patient_mas where pid=" & TxtPId.Text)
            If dr IsNot Nothing Then
                Dim patname As String
                patname = dr("pname").ToString
                ' Names are stored with the suffix in front, e.g. "Mr.Ram Sen": IndexOf(".") is 2,
                ' giving the name "Ram Sen" and the suffix "Mr.". With no period, IndexOf returns
                ' -1, so the name is the whole string and the suffix is empty.
                TxtPName.Text = patname.Substring(patname.IndexOf(".") + 1)
                CmbSuffix.Text = patname.Substring(0, patname.IndexOf(".") + 1)
                TxtAge.Text = dr("page")
                CmbAgeType.Text = dr("age_type")
                ' CmbSex is not set from the row. Setting these fields raises their change
                ' handlers, which put TxtPId back to "0".
                TxtMobile.Text = dr("pphone")
                TxtEmail.Text = dr("paddr")
                TxtNote.Text = dr("pdesc")

                BtnSave.Enabled = True
                TxtDName.Focus()
                ' Restores the selected pid after the field assignments above reset it.
                TxtPId.Text = frm2.pid
            Else
                ' The chosen pid had no row, so the form is treated as a new patient.
                TxtPId.Text = "0"

            End If
        Else
            newClick()
        End If
    End Sub

    Private Sub TxtMobile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMobile.LostFocus
        LabMsg1.Visible = False


    End Sub

    Private Sub TxtDName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDName.LostFocus
        LabMsg1.Visible = False

    End Sub

    Private Sub BtnSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSMS.Click
        If ChkSMSAlert.Enabled Then
            ' SMS is allowed only when SENDID is exactly 6 characters long and already upper case.
            ' For example, "ABCDEF" passes, and "AbCDEF" or "ABCDE" shows the support message.
            If ToSMS.SENDID.Length <> 6 Or ToSMS.SENDID.ToUpper <> ToSMS.SENDID Then
                MsgBox("SMS option is not available for you." & vbCrLf & "Please contact Customer Support to upgrade", MsgBoxStyle.Information, "Support")
                Exit Sub
            End If

            If ChkSMSAlert.Checked Then
                Dim x As Object
                Dim msg As String
                ' The message template is read from datatable under key 'billsms', and a missing
                ' value falls back to "-".
                x = CLayer.getValue("select datavalue from datatable where datakey='billsms'")

                If x IsNot Nothing Then
                    msg = x.ToString
                Else
                    msg = "-"
                End If
                ' Placeholders are filled only in templates longer than 2 characters, so the "-"
                ' fallback is sent unchanged. <name> joins suffix and name with no space, e.g.
                ' "Mr." and "Ram" give "Mr.Ram".
                If msg.Length > 2 Then
                    msg = msg.Replace("<name>", CmbSuffix.Text & "" & TxtPName.Text)
                    msg = msg.Replace("<refno>", TxtRefNo.Text)
                    msg = msg.Replace("<lab>", CLayer.CompName)
                End If
                ' The balance check comes before the confirmation prompt, so nothing is shown for
                ' sending when the balance is 0 or less.
                If ToSMS.smsBal <= 0 Then
                    MsgBox("Your SMS Balance is 0" & vbCrLf & "Please purchase SMS...", MsgBoxStyle.Exclamation, "SMS Service")
                    Exit Sub
                End If
                If MsgBox("SMS :" & vbCrLf & msg & vbCrLf & "To:" & TxtMobile.Text & vbCrLf & vbTab & "Do you want to continue ?", MsgBoxStyle.YesNo, "Sending SMS(" & ToSMS.SENDID & ")") = MsgBoxResult.Yes Then

                    Dim res As String
                    res = ToSMS.sendSMS(msg, TxtMobile.Text)
                    ' An empty reply from sendSMS counts as failure and "000" as success. Any
                    ' other reply is shown to the user as a failed status code.
                    If res = "" Then
                        MsgBox("Failed to send SMS.", MsgBoxStyle.Exclamation, "SEND SMS")
                        Exit Sub
                    ElseIf res = "000" Then
                        Dim c, r As String
                        ' After a successful send, the sys_uid from sys_tab is passed to popSMS as
                        ' "comp_name=...". The local balance then drops by one, and the label
                        ' turns red below 50, e.g. 50 becomes 49 and turns red.
                        c = CLayer.getValue("select sys_uid from sys_tab")
                        r = ToSMS.popSMS("comp_name=" & c)

                        ToSMS.smsBal = ToSMS.smsBal - 1
                        LabSMSBal.Text = "SMS Balance: " & ToSMS.smsBal
                        If (ToSMS.smsBal < 50) Then
                            LabSMSBal.ForeColor = Color.Red
                        Else
                            LabSMSBal.ForeColor = Color.Black
                        End If
                        MsgBox("Status: " & res & vbCrLf & "SMS sent successfully", MsgBoxStyle.Information, "Result SMS")

                    Else
                        MsgBox("Status: " & res & vbCrLf & "Faile to sent SMS", MsgBoxStyle.Exclamation, "Result SMS")
                    End If
                End If
            End If
        Else
            ' With ChkSMSAlert disabled, the notice appears only when the button itself raised the
            ' event, and a call with any other sender returns silently.
            If sender Is BtnSMS Then

                MsgBox("SMS option not avilable", MsgBoxStyle.Exclamation, "SMS")
            End If
        End If
    End Sub

    Private Sub TxtDAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDAmt.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            CmbPMode.Focus()

        End If
    End Sub

    Private Sub TxtTender_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTender.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ' Enter in the tender box saves the bill by calling the save handler with the same
            ' sender and arguments.
            BtnSave_Click(sender, e)
        End If
    End Sub

    Private Sub TxtTender_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTender.TextChanged
        ' Change due is tender minus paid. Val reads the leading number and treats other text as
        ' 0, so "500" and "420" give 80.
        TxtBalRet.Text = Val(TxtTender.Text) - Val(TxtPaid.Text)
    End Sub

    Private Sub TxtEnter1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAge.Enter, CmbSuffix.Enter, CmbSex.Enter, TxtPName.Enter, Dtps.Enter, TxtDName.Enter, TxtEmail.Enter, TxtMobile.Enter

    End Sub

    Private Sub BtnWtsaApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWtsaApp.Click

        Dim msg As String
        Dim gtel As String
        Dim path As String

        ' The number is prefixed with "91" before being put into the send link.
        gtel = "91" & TxtMobile.Text
        path = "https://www.reports.example/reports/data/abc1.pdf"
        ' Spaces in the fixed wording are already written as %20, and the user-supplied values go
        ' through Uri.EscapeDataString so that spaces or '&' in a name can't break the query
        ' string.
        msg = "Hello%20" & Uri.EscapeDataString(TxtPName.Text) & ",%20Thank%20You%20for%20visiting%20" & Uri.EscapeDataString(CLayer.CompName) & ".Your%20Ref%20No%20is%20" & Uri.EscapeDataString(TxtRefNo.Text)
        Dim r As String
        r = "https://api.whatsapp.com/send?phone=" & gtel & "&text=" & msg
        ' Process.Start opens the built WhatsApp send link with the system's default handler.
        System.Diagnostics.Process.Start(r)
    End Sub


    Private Sub P1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Runs only when inAge is set. It reads the current bill counter ncurr from the active
        ' bill_set row and compares it with the number typed in TxtAge.
        If inAge Then
            Dim bno, age As Integer
            bno = getBillNumber()
            AccData.bno_check()
            age = Val(CLayer.getValue("select ncurr from bill_set where status=1 "))
            Dim toAge As Integer
            toAge = Val(TxtAge.Text)


            ' Acts only when the counter is 1 to 10 above the entered number. For example, ncurr
            ' 105 and input 100 give a difference of 5 and a prompt "from 100 To 105", while a
            ' difference of 0 or 11 does nothing.
            If age - toAge > 0 And age - toAge <= 10 Then
                If MsgBox("Are you sure to clear bills from " & toAge & " To " & age & ":", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    ' After confirmation, this removes patients rows whose reference number is at
                    ' least the entered value, acc_entry rows whose edesc is at least that value,
                    ' and every drdeptref row. It then sets the counter back to the entered value.
                    CLayer.executeUpdate("delete from patients where val(prefno)>=" & toAge)
                    CLayer.executeUpdate("delete from acc_entry where val(edesc)>='" & Val(toAge) & "'")
                    CLayer.executeUpdate("delete from drdeptref")

                    CLayer.executeUpdate("update bill_set set ncurr=" & toAge & " where status=1")
                End If
            End If

        End If


    End Sub

    Private Sub CmbPMode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbPMode.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtPaid.Focus()
        End If
    End Sub


    Private Sub MsgRefNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsgRefNo.Click
        TxtRefNo.Focus()
    End Sub

    Private Sub MsgMobile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MsgMobile.Click
        TxtMobile.Focus()
    End Sub


    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim frm As New FrmDoctors
        frm.setup("Category")
        frm.ShowDialog()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Panel3.Visible = False

    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Toggles Panel3 at a fixed spot on the form; Button5 only hides it.
        Panel3.Left = 402
        Panel3.Top = 44
        Panel3.Visible = Not Panel3.Visible

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Panel4.Visible = False

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Users other than Admin can't open the cancel panel once any bill_det row for this
        ' reference has an scode other than 'Nil', that is, once results are saved.
        If CLayer.UserMode <> "Admin" Then
            If CLayer.check("select * from bill_det where scode<>'Nil' and billno='" & TxtRefNo.Text.Replace("'", "''") & "'") Then
                MsgBox("Cancell Not allowed. Some results are already saved." & vbCrLf & "Please contact Admin user", MsgBoxStyle.Exclamation, "Sorry")
                Exit Sub

            End If
        End If
        ' The panel toggles before the cancelled-state check. A disabled TxtCancelNote marks the
        ' bill as already cancelled, so BtnDel is disabled while the panel is shown.
        Panel4.Visible = Not Panel4.Visible
        If TxtCancelNote.Enabled = False Then
            MsgBox("Bill Already Cancelled.", MsgBoxStyle.Exclamation, "Cancel")
            BtnDel.Enabled = False

        Else
            BtnDel.Enabled = True

        End If
    End Sub

    Private Sub LabNAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabNAmt.Click

    End Sub

    Private Sub LabNAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabNAmt.TextChanged
        ' Mirrors the net amount with grouping and two decimals, e.g. "1234.5" becomes "1,234.50";
        ' non-numeric text becomes "0.00".
        LabTotAmtL.Text = Format(Val(LabNAmt.Text), "##,##0.00")
    End Sub

    Private Sub TxtMobile_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMobile.Leave
        MsgMobile.Visible = False
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        Panel4.Visible = False

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CmbPMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPMode.SelectedIndexChanged
        ' CASH puts the whole net amount in TxtPaid and zero in the bank field. Any other mode
        ' moves the whole amount to TxtPaidBank, labels it with the mode name and zeroes TxtPaid.
        If CmbPMode.Text.ToUpper = "CASH" Then
            TxtPaidBank.Enabled = False
            TxtPaidBank.Text = "0"
            TxtPaid.Text = LabNAmt.Text
        Else
            TxtPaidBank.Enabled = True
            LabPaidBank.Text = CmbPMode.Text

            TxtPaidBank.Text = LabNAmt.Text
            TxtPaid.Text = "0"

        End If

    End Sub
    ''' <summary>
    ''' Right-aligns a number at x = right. The text goes through Val and Format first, so
    ''' non-numeric input is drawn as zero in the given format.
    ''' </summary>
    Private Sub drawRightText(g As Graphics, text As String, formatString As String, f As Font, b As Brush, right As Single, top As Single)
        Dim stext As String = Format(Val(text), formatString)
        'Measure the string
        Dim size As New SizeF(g.MeasureString(stext, f))
        ' For example, right 200 and a measured width of 45.5 give a left edge of 154.5.
        Dim offsetX As Single = right - size.Width 'Calculate the left position of the string
        'add the string
        g.DrawString(stext, f, b, offsetX, top)
    End Sub

    Private Sub TxtAge_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAge.KeyDown
        If e.KeyCode = Keys.Down Then
            ' Down cycles the age type 0 → 1 → 2 → 0; any other index, such as -1 with nothing
            ' selected, is left as it is.
            Select Case CmbAgeType.SelectedIndex
                Case 0
                    CmbAgeType.SelectedIndex = 1
                Case 1
                    CmbAgeType.SelectedIndex = 2
                Case 2
                    CmbAgeType.SelectedIndex = 0
            End Select

        End If
    End Sub

    Private Sub TxtPaidBank_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPaidBank.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtTender.Focus()
        End If

    End Sub

    Private Sub CmbAgeType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAgeType.SelectedIndexChanged
        ' Changing the age type reduces the age to its leading number, e.g. "12y" becomes "12" and
        ' "abc" becomes "0".
        TxtAge.Text = Val(TxtAge.Text)
    End Sub
    Private Sub CmbScheme_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbScheme.SelectedIndexChanged

    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        Dim p As New PrintPreviewDialog
        With PDocBC.DefaultPageSettings
            ' PaperSize takes hundredths of an inch, so the label page is 1.90 by 0.94 inches.
            .PaperSize = New System.Drawing.Printing.PaperSize("Custom", 190, 94)
        End With


        p.Document = PDocBC
        p.ShowDialog()
        ' Mono's preview keeps its own controller on the document; restore a printing one.
        PDocBC.PrintController = New StandardPrintController


    End Sub

    ''' <summary>
    ''' The label line is the name cut to 12 characters plus "(age/first letter of sex)". For
    ''' example, "Ramesh Kumar Sharma", 45, Male gives "Ramesh Kumar(45/M)".
    ''' </summary>
    Private Sub PDocBC_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PDocBC.PrintPage

        Dim g As Graphics = e.Graphics
        Dim bc As Bitmap
        Dim pname, refno As String
        refno = TxtRefNo.Text
        If TxtPName.Text.Length > 12 Then
            pname = TxtPName.Text.Substring(0, 12) & "(" & TxtAge.Text & "/" & CmbSex.Text.Substring(0, 1) & ")"
        Else
            pname = TxtPName.Text & "(" & TxtAge.Text & "/" & CmbSex.Text.Substring(0, 1) & ")"

        End If
        ' Size 30 gives a 240 by 90 pixel bitmap, which is drawn at (3, 10) and disposed right
        ' after drawing.
        bc = createBarCodeWithDescription(pname, refno, 30)
        g.DrawImage(bc, 3, 10)
        bc.Dispose()

    End Sub
    Public Function createBarCodeSimple(ByVal info As String) As Bitmap
        Dim finish As String = String.Empty
        Dim code As Char
        Dim strStar As String = "*"
        ' The asterisks are the Code 39 start and stop characters that the barcode font needs to
        ' form a scannable code.
        info = strStar & info & strStar
        Dim bmp As New Bitmap(1, 1)
        Dim NewFont As Font = New Font("IDAutomationHC39M Free Version", 12, FontStyle.Regular, GraphicsUnit.Point)
        Dim graphic As Graphics = Graphics.FromImage(bmp)
        Dim SizeNeeded As SizeF = graphic.MeasureString(info, NewFont)
        ' The 1 by 1 bitmap only provides a Graphics for measuring; this creates a copy at the
        ' measured size to draw on.
        bmp = New Bitmap(bmp, SizeNeeded.ToSize())
        graphic = Graphics.FromImage(bmp)
        graphic.Clear(Color.White)
        ' Single-bit rendering draws the barcode glyphs without anti-aliased grey edges, so the
        ' bars keep hard edges.
        graphic.TextRenderingHint = TextRenderingHint.SingleBitPerPixel
        For Each code In info
            finish &= code.ToString & " "
        Next
        graphic.DrawString(finish, NewFont, New SolidBrush(Color.Black), 2, 3)
        graphic.Flush()
        NewFont.Dispose()
        graphic.Dispose()
        Return bmp
    End Function

    ''' <summary>
    ''' Builds a label bitmap 8 × BarcodeSize wide and 3 × BarcodeSize high. The description goes at
    ''' the top in a small font, the starred barcode below it, and the plain reference spaced out
    ''' under the bars.
    ''' </summary>
    Public Function createBarCodeWithDescription(ByVal barcodeDescription As String, ByVal BarcodeNumber As String, ByVal BarcodeSize As Int32) As Bitmap
        Dim Finish As String = String.Empty
        Dim originalBarcodeString = BarcodeNumber
        Dim strStar As String = "*"
        BarcodeNumber = strStar & BarcodeNumber & strStar

        ' Preparing the Bitmap
        Dim bmp As Bitmap = New Bitmap(BarcodeSize * 8, BarcodeSize * 3)

        ' Small font for the barcode description 
        Dim smallerFont As Font = New Font("Calibri", 8, FontStyle.Regular)

        ' Initializing the barcode font
        Dim barcodeFont As Font = New Font("Free 3 of 9 Extended", BarcodeSize, FontStyle.Regular, GraphicsUnit.Point)

        ' Measuring strings
        Dim graphic As Graphics = Graphics.FromImage(bmp)
        Dim MeasureDescriptionString As SizeF = graphic.MeasureString(barcodeDescription, smallerFont)
        ' The starred number is measured in the small font, not the barcode font. That width and
        ' height set the vertical offset and the horizontal position of the readable digits.
        Dim MeasureBarcodeString As SizeF = graphic.MeasureString(BarcodeNumber, smallerFont)

        ' Write info about the barcode
        graphic.TextRenderingHint = TextRenderingHint.SystemDefault
        graphic.DrawString(barcodeDescription, smallerFont, Brushes.Black, 2, 0)


        ' Write the barcode based on the number
        graphic.TextRenderingHint = TextRenderingHint.SingleBitPerPixel
        ' The barcode starts 4 pixels under the measured height of the description line.
        graphic.DrawString(BarcodeNumber, barcodeFont, Brushes.Black, 0, MeasureDescriptionString.Height + 4)
        graphic.TextRenderingHint = TextRenderingHint.SystemDefault
        ' Write the original number below the barcode string
        Dim Code As Char
        For Each Code In originalBarcodeString
            Finish &= Code.ToString & " "
        Next
        ' Places the readable digits relative to a fixed 70 pixels, e.g. a measured width of 40
        ' gives x = 50. The result is rounded when stored in the Integer.
        Dim x As Integer = 70 - MeasureBarcodeString.Width / 2
        graphic.DrawString(Finish, smallerFont, Brushes.Black, x, MeasureDescriptionString.Height + MeasureBarcodeString.Height + 20)

        ' Dispose of objects to prevent memory hemorrage
        graphic.Flush()
        barcodeFont.Dispose()
        smallerFont.Dispose()
        graphic.Dispose()
        Return bmp
    End Function
    ''' <summary>
    ''' Draws a plain barcode for the fixed text "121" at (10, 10) using createBarCodeSimple.
    ''' </summary>
    Private Sub PDocBC_PrintPagex(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim g As Graphics = e.Graphics
        Dim p As New Pen(Color.Black)
        Dim bc As Bitmap
        bc = createBarCodeSimple("121")

        g.DrawImage(bc, 10, 10)
    End Sub

End Class
