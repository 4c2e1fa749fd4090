' Handles saving, reprinting, searching and cancelling bills on the new-patient form. newClick
' resets the form and calls getBillNumber, which reads the active bill_set row to build the
' "year/number" reference. In "Save" mode, BtnSave_Click checks the input and then writes
' everything in one transaction: the patient master row (when the patient id is "0"), the bill
' header, the doctor reference, the bill lines, blank test results and account entries. It then
' advances the bill counter, prints and resets the form. Any edit to the reference number switches
' the save button to "Print" mode, where only the patient details are updated and the bill is
' reprinted. BtnDel_Click cancels a bill by zeroing its amounts and deleting its account and
' doctor rows.
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports ODBCCLayer
Imports ODBCCLayer.CLayer

Partial Public Class FrmNewPatient
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Turns Nothing or DBNull into "" and doubles every single quote, so the text can sit inside a
  ''' '...' SQL literal; for example O'Neil becomes O''Neil.
  ''' </summary>
  Private Shared Function SqlText(ByVal value As Object) As String
    If value Is Nothing OrElse value Is DBNull.Value Then Return ""
    Return value.ToString().Replace("'", "''")
  End Function

  ''' <summary>
  ''' Fills LabRno, LabYear, LabSText, TxtRefNo and LabUserId from the bill_set row with status=1;
  ''' callers rely on these controls being filled.
  ''' </summary>
  Function getBillNumber() As Integer
    Dim i As Integer
    ' Val gives 0 for a missing or non-numeric ncurr, which leads to the error branch.
    i = Val(CLayer.getValue("select ncurr from bill_set where status=1 "))
    If i = 0 Then
      LabRno.Text = "1"
      MsgBox("Error in getting bill number " & vbCrLf & "Invalid type '", vbExclamation, "Error")
    Else
      LabRno.Text = i
    End If
    Dim b As Integer
    Dim m As Object

    'enter additional parameter
    m = CLayer.getValue("select byear from bill_set where  status=1")
    ' A null byear or subtext leaves its label empty.
    If m Is DBNull.Value Then
      LabYear.Text = ""
    Else
      LabYear.Text = m
    End If

    m = CLayer.getValue("select subtext from bill_set where  status=1")
    If m Is DBNull.Value Then
      LabSText.Text = ""
    Else
      LabSText.Text = m
    End If

    ' For example, byear "Y1", ncurr 57 and subtext "LB" give TxtRefNo "Y1/57" and Tag "LB57".
    TxtRefNo.Text = LabYear.Text & "/" & i
    TxtRefNo.Tag = LabSText.Text & i

    'Generate new user id
    LabUserId.Text = OnlineReports.generateUserId(TxtRefNo.Text)

    Return b
  End Function

  ''' <summary>
  ''' Resets the form for a new bill, with a fresh bill number and password and all inputs unlocked.
  ''' </summary>
  Sub newClick()
    TxtPId.Text = "0"
    Dtp.Value = Now
    Dtps.Value = Now
    ' Setting TxtRefNo here fires TxtRefNo_TextChanged, which switches the button to "Print" and
    ' disables it; the later lines that restore "Save" and re-enable the buttons must stay after
    ' this call.
    Call getBillNumber()
    dt.Rows.Clear()
    LabTotal.Text = "0.00"
    LabStaff.Text = CLayer.UserName
    LabIName.Text = ""
    TxtRate.Text = ""
    TxtPName.Text = ""
    TxtMobile.Text = ""
    TxtAge.Text = ""
    TxtCancelNote.Text = ""
    TxtEmail.Text = ""
    CmbSex.SelectedIndex = 0
    CmbScheme.SelectedIndex = 0
    CmbScheme.Enabled = True
    LabTotal.Text = "0"
    TxtDAmt.Text = "0"
    LabNAmt.Text = "0"
    Lablamt.Text = "0"
    LabXAmt.Text = "0"
    LabEAmt.Text = "0"
    LabSCAmt.Text = "0"
    TxtPaid.Text = "0"
    ' A patient id of "0" tells BtnSave_Click to create a new patient_mas row.
    TxtPId.Text = "0"

    TxtPaid.Enabled = True
    ' The generated password is stored with the patients row when the bill is saved.
    LabPAss.Text = OnlineReports.generatePassword()
    CmbSuffix.SelectedIndex = 0

    CmbSex.SelectedIndex = 0
    BtnSave.Text = "Save"

    BtnSave.Enabled = True
    BtnAdd.Enabled = True
    BtnRemove.Enabled = True
    BtnSearchG.Enabled = True
    CmbDRate.Enabled = True
    TxtDAmt.Enabled = True
    CmbSuffix.Enabled = True

    Panel4.Visible = False

    TxtMobile.Enabled = True
    TxtPName.Enabled = True
    TxtDName.Enabled = True

    If ObratecGlobals.showQuickHelps Then
      ToolTip1.Active = True
    Else
      ToolTip1.Active = False
    End If

    TxtMobile.Focus()
  End Sub

  ''' <summary>
  ''' The button text picks the mode: "Save" inserts a new bill, and "Print" updates the patient
  ''' details and reprints.
  ''' </summary>
  Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
    ' At least one of cash or bank must be filled in; the blank one then becomes "0", so the
    ' checks below always see numbers.
    If TxtPaid.Text.Trim = "" And TxtPaidBank.Text.Trim = "" Then
      MsgBox("Enter paid amount", MsgBoxStyle.Exclamation, "Save") : TxtPaid.Focus() : Exit Sub
    End If

    If TxtPaid.Text.Trim = "" Then TxtPaid.Text = "0"
    If TxtPaidBank.Text.Trim = "" Then TxtPaidBank.Text = "0"

    If Not IsNumeric(TxtPaid.Text) Then
      MsgBox("Incorrect entry : Paid Amount(Cash)", MsgBoxStyle.Exclamation, "Save") : TxtPaid.Focus() : Exit Sub
    End If

    If Not IsNumeric(TxtPaidBank.Text) Then
      MsgBox("Incorrect entry : Paid Amount(Bank)", MsgBoxStyle.Exclamation, "Save") : TxtPaidBank.Focus() : Exit Sub
    End If

    If dt.Rows.Count = 0 Then
      MsgBox("No entries to process ?", MsgBoxStyle.Exclamation, "Save") : TxtRefNo.Focus() : Exit Sub
    End If
    If TxtRefNo.Text.Trim = "" Then
      MsgBox("Incorrect Ref. No.", MsgBoxStyle.Exclamation, "Save") : TxtRefNo.Focus() : Exit Sub
    End If
    If TxtPName.Text.Trim = "" Then MsgBox("Enter patient name", MsgBoxStyle.Exclamation, "Save") : TxtPName.Focus() : Exit Sub
    If TxtDName.Text.Trim = "" Then MsgBox("Select Docter", MsgBoxStyle.Exclamation, "Save") : TxtDName.Focus() : Exit Sub
    If TxtAge.Text.Trim = "" Then MsgBox("Incorrect entry : Age", MsgBoxStyle.Exclamation, "Save") : TxtAge.Focus() : Exit Sub

    ' For example, cash 300 plus bank 250 makes 550, which is rejected against a net amount of
    ' 500.
    If Val(TxtPaid.Text) + Val(TxtPaidBank.Text) > Val(LabNAmt.Text) Then
      MsgBox("Incorrect entry : Paid Amount greater than Net Amount", MsgBoxStyle.Exclamation, "Save") : TxtPaid.Focus() : Exit Sub
    End If

    ' Blank email, mobile and note fields are stored as "-".
    If TxtEmail.Text.Trim = "" Then
      TxtEmail.Text = "-"
    End If

    If TxtMobile.Text.Trim = "" Then
      TxtMobile.Text = "-"
    End If

    If TxtNote.Text.Trim = "" Then
      TxtNote.Text = "-"
    End If

    'set print
    If prn_name IsNot Nothing Then
      ' "Default" keeps the printer already set on PDoc.
      If prn_name <> "Default" Then
        PDoc.PrinterSettings.PrinterName = prn_name
      End If
    End If

    If BtnSave.Text = "Save" Then
      ' The duplicate-reference check runs before the transaction starts, so a rejection leaves
      ' nothing open.
      If check("select * from patients where refno='" & SqlText(TxtRefNo.Text) & "'") = True Then
        MsgBox("Already existing Ref.No.", MsgBoxStyle.Exclamation, "Save") : TxtRefNo.Focus() : Exit Sub
      End If
      beginTrans()
      If TxtPId.Text = "0" Then
        'get a new id  for patient
        Dim a As Object = CLayer.getValue("select max(pid) as p from patient_mas")
        Dim pid As Integer
        If a Is Nothing Or a Is DBNull.Value Then
          pid = 1
        Else
          pid = Val(a) + 1
        End If
        TxtPId.Text = pid

        exeUpdate("insert into patient_mas(pid,pname,psex,page,age_type, paddr,pphone,pdesc) values(" & pid & ",'" & SqlText(CmbSuffix.Text) & SqlText(TxtPName.Text) & "','" & SqlText(CmbSex.Text) & "'," & Val(TxtAge.Text) & ",'" & SqlText(CmbAgeType.Text) & "','" & SqlText(TxtEmail.Text.Trim) & "','" & SqlText(TxtMobile.Text) & "','" & SqlText(TxtNote.Text) & "')")
      End If

      ' This insert lists no columns, so the order of its values must match the column order of
      ' the patients table. Cash and bank amounts go into separate columns, and the status starts
      ' as 'Pending'.
      exeUpdate("insert into patients values('" & SqlText(TxtRefNo.Text) & "','" & LabSText.Text & LabRno.Text & "',#" & Format(Dtp.Value, "dd-MMM-yyyy hh:mm:ss tt") & "#,'" & SqlText(TxtNote.Text) & "','" & SqlText(CmbSuffix.Text.Trim) & " " & SqlText(TxtPName.Text.Trim()) & "','" & SqlText(CmbSex.Text) & "'," & Val(TxtAge.Text) & ",'" & SqlText(CmbAgeType.Text) & "','" & SqlText(TxtDName.Text) & "','" & SqlText(TxtMobile.Text) & "'," & Val(LabTotal.Text) & "," & Val(TxtDAmt.Text) & "," & Val(CmbDRate.Text) & "," & Val(TxtPaid.Text) & "," & Val(TxtPaidBank.Text) & ",'" & SqlText(CLayer.UserName) & "'," & Val(TxtPId.Text) & ",#" & Format(Dtps.Value, "dd-MMM-yyyy hh:mm:ss tt") & "#,'" & SqlText(TxtEmail.Text.Trim.ToLower) & "','" & LabPAss.Text & "',0,'-','" & SqlText(LstCateg.Text.Trim) & "','Pending','" & SqlText(CmbScheme.Text) & "')")

      ' A drdeptref row is written only when the doctor name is one of the LstDName entries.
      If LstDName.Items.Contains(TxtDName.Text) Then
        exeUpdate("insert into drdeptref values('" & SqlText(TxtRefNo.Text) & "',#" & Format(Dtp.Value, "dd-MMM-yyyy") & "#,'" & SqlText(TxtDName.Text) & "','" & SqlText(TxtPName.Text) & "'," & Val(Lablamt.Text) & "," & Val(LabXAmt.Text) & "," & Val(LabEAmt.Text) & "," & Val(LabSCAmt.Text) & ")")
      End If

      Dim r1 As DataRow
      Dim r2 As DataRow
      Dim i As Integer
      Dim j As Integer
      Dim k As DataTable
      ' Each grid row becomes one bill_det line.
      For i = 0 To dt.Rows.Count - 1
        r1 = dt.Rows(i)
        ' The test memo is copied into every result row for this test.
        Dim result As Object = getValue("select test_memo from test_mas where iname='" & SqlText(r1("iname")) & "'")
        Dim memo As String
        If (result IsNot Nothing And result IsNot DBNull.Value) Then
          memo = result.ToString()
        Else
          memo = ""
        End If
        k = getDataTable("select * from test_report where iname='" & SqlText(r1("iname")) & "'")
        ' A test with no test_report parameters gets the bill date. A test with parameters gets
        ' the '1-Jan-1900' placeholder date and one test_result row per parameter with result '-'.
        If k.Rows.Count = 0 Then
          exeUpdate("insert into bill_det values('" & SqlText(TxtRefNo.Text) & "','" & SqlText(r1("iname")) & "'," & r1("slno") & "," & r1("irate") & ",#" & Format(Dtp.Value, "dd-MMM-yyyy") & "#,'Nil','" & SqlText(r1("idept")) & "','Nil'," & r1("icost") & ",'" & SqlText(r1("icode")) & "')")
        Else
          exeUpdate("insert into bill_det values('" & SqlText(TxtRefNo.Text) & "','" & SqlText(r1("iname")) & "'," & r1("slno") & "," & r1("irate") & ",'1-Jan-1900','Nil','" & SqlText(r1("idept")) & "','Nil'," & r1("icost") & ",'" & SqlText(r1("icode")) & "')")

          For j = 0 To k.Rows.Count - 1
            r2 = k.Rows(j)
            ' bslno is i+1, so results are tied to bill lines by their 1-based position in the
            ' grid.
            exeUpdate("insert into test_result(tcode,tresult,refno,munit,nvalues,bslno,test_memo) values('" & SqlText(r2("tcode")) & "','-','" & SqlText(TxtRefNo.Text) & "','" & SqlText(r2("nunit")) & "','" & SqlText(r2("nvalue")) & "'," & i + 1 & ",'" & SqlText(memo) & "')")
          Next
        End If
      Next

      ' In a non-cash mode, each non-zero part gets its own row; for example, CARD with cash 100
      ' and bank 400 writes 400 under CARD and 100 under CASH. In CASH mode only the TxtPaid
      ' amount is booked. edesc holds the reference number, which BtnDel_Click uses to find these
      ' rows.
      If Val(TxtPaid.Text) + Val(TxtPaidBank.Text) > 0 Then
        'update acc entry
        If CmbPMode.Text <> "CASH" Then
          If Val(TxtPaidBank.Text) > 0 Then
            exeUpdate("insert into acc_entry(edate,ahead,incamt,expamt,edesc,ehead) values(#" & Format(Dtp.Value.Date, "dd-MMM-yyyy") & "#,'" & AccData.LabFeesHead & "'," & Val(TxtPaidBank.Text) & ",0,'" & SqlText(TxtRefNo.Text) & "','" & SqlText(CmbPMode.Text) & "')")
          End If
          If Val(TxtPaid.Text) > 0 Then
            exeUpdate("insert into acc_entry(edate,ahead,incamt,expamt,edesc,ehead) values(#" & Format(Dtp.Value.Date, "dd-MMM-yyyy") & "#,'" & AccData.LabFeesHead & "'," & Val(TxtPaid.Text) & ",0,'" & SqlText(TxtRefNo.Text) & "','CASH')")
          End If

        Else
          exeUpdate("insert into acc_entry(edate,ahead,incamt,expamt,edesc,ehead) values(#" & Format(Dtp.Value.Date, "dd-MMM-yyyy") & "#,'" & AccData.LabFeesHead & "'," & Val(TxtPaid.Text) & ",0,'" & SqlText(TxtRefNo.Text) & "','CASH')")
        End If

      End If

      ' The counter advances only when the reference is still the generated one; a manually typed
      ' reference leaves bill_set unchanged.
      If TxtRefNo.Text = LabYear.Text & "/" & LabRno.Text Then
        'increase the no. by 1
        exeUpdate("update bill_set set ncurr=ncurr+1, nfrom=nfrom+1 where byear='" & SqlText(LabYear.Text) & "' and status=1")
      End If

      ' Printing comes after the commit, so the bill stays stored even if printing fails.
      commitTrans() 'commit 



      'PRINT
      If ObratecGlobals.billShowPreview = False Then
        PDoc.PrinterSettings.Copies = 1
        PDoc.DocumentName = "Bill:" & TxtRefNo.Text
        PDoc.Print()
        ' After sending the SMS, newClick loads the next bill number.
        BtnSMS_Click(sender, e)
        newClick()

      ElseIf ObratecGlobals.billShowPreview = True Then
        Dim preview As New System.Windows.Forms.PrintPreviewDialog
        PDoc.DocumentName = "Bill:" & TxtRefNo.Text
        preview.Document = PDoc
        preview.ShowDialog()
        ' Mono's preview keeps its own controller on the document; restore a printing one.
        PDoc.PrintController = New StandardPrintController
        BtnSMS_Click(sender, e)
        newClick()

      End If


    ElseIf BtnSave.Text = "Print" Then

      ' Print mode changes only the name, email, age, age type and sex; amounts and bill lines
      ' stay as they were saved.
      executeUpdate("update patients set pname='" & SqlText(CmbSuffix.Text.Trim) & " " & SqlText(TxtPName.Text.Trim) & "',pemail='" & SqlText(TxtEmail.Text) & "',page=" & Val(TxtAge.Text) & ",age_type='" & SqlText(CmbAgeType.Text) & "',psex='" & SqlText(CmbSex.Text) & "' where refno='" & SqlText(TxtRefNo.Text) & "'")

      'PRINT
      If ObratecGlobals.billShowPreview = False Then

      ElseIf ObratecGlobals.billShowPreview = True Then
        Dim preview As New System.Windows.Forms.PrintPreviewDialog
        PDoc.DocumentName = "Bill:" & TxtRefNo.Text
        preview.Document = PDoc
        preview.ShowDialog()
        ' Mono's preview keeps its own controller on the document; restore a printing one.
        PDoc.PrintController = New StandardPrintController
        Exit Sub

      Else
        Exit Sub
      End If
      ' This line is reached only when preview is off; the preview branch and the Else branch both
      ' exit first.
      PDoc.DocumentName = "Bill:" & TxtRefNo.Text
      PDoc.Print()
    End If

  End Sub

  Private Sub BtnSearchRef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearchRef.Click
    ' The form is reset before the search, and the chosen reference is then loaded by find;
    ' setting TxtRefNo puts the form into Print mode.
    newClick()
    Dim frm As New FrmSearchBill
    frm.Text = "Search Patients"
    frm.Owner = Me
    frm.ShowDialog()

    TxtRefNo.Text = frm.data1
    TxtPId.Text = frm.data2
    find()
    LstDName.Visible = False
  End Sub

  Private Sub TxtRefNo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefNo.Enter
    ' The hint appears on entry while the reference is shorter than 5 characters.
    If TxtRefNo.Text.Length < 5 Then
      MsgRefNo.Visible = True
    End If
  End Sub

  Private Sub TxtRefNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefNo.GotFocus
  End Sub

  Private Sub TxtRefNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRefNo.KeyDown
    If e.KeyCode = Keys.Enter Then
      find()
      LstDName.Visible = False
    ElseIf e.KeyCode = Keys.F1 Then
      newClick()
      Dim frm As New FrmSearchBill
      frm.Text = "Search Patients"
      frm.Owner = Me
      frm.ShowDialog()

      TxtRefNo.Text = frm.data1
      TxtPId.Text = frm.data2
      find()
    End If
  End Sub

  Private Sub TxtRefNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtRefNo.KeyPress
    ' KeyPress fires before the typed character is added, so the length here does not include the
    ' key being pressed.
    If TxtRefNo.Text.Length > 6 Then
      MsgRefNo.Visible = False
    Else
      MsgRefNo.Visible = True
    End If
  End Sub

  Private Sub TxtRefNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefNo.LostFocus
    MsgRefNo.Visible = False
  End Sub

  Private Sub TxtRefNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefNo.TextChanged
    ' Any edit to the reference disables saving, deleting and Button7 and switches the button to
    ' Print mode, so an existing bill is never saved a second time.
    BtnDel.Enabled = False
    BtnSave.Enabled = False
    Button7.Enabled = False
    BtnSave.Text = "Print"
  End Sub

  Private Sub BtnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDel.Click
    'chk for security
    If CLayer.UserMode <> "Admin" Then
      ' Users who are not Admin cannot cancel once any bill line has an scode other than 'Nil'.
      If check("select * from bill_det where scode<>'Nil' and billno='" & SqlText(TxtRefNo.Text) & "'") Then
        MsgBox("Cancell Not allowed. Some results are already saved." & vbCrLf & "Please contact Admin user", MsgBoxStyle.Exclamation, "Sorry") : Exit Sub
      End If
    End If
    If TxtCancelNote.Text.Trim = "" Then
      MsgBox("Please enter the reason for cancellation", MsgBoxStyle.Exclamation, "Error") : TxtCancelNote.Focus() : Exit Sub
    End If
    If TxtRefNo.Text.Trim <> "" Then
      If MsgBox("Are you sure to Cancel Ref:" & TxtRefNo.Text, MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then
        ' The patients row is kept, with "(Cancelled)" appended to the name and all amounts set to
        ' 0; the bill_det lines are also kept, with their cost set to 0.
        executeUpdate("update patients set can_note='" & SqlText(TxtCancelNote.Text) & "' , pname=pname+'(Cancelled)',pamt=0,tamt=0,damt=0,bank_amt=0 where refno='" & SqlText(TxtRefNo.Text) & "'")
        executeUpdate("update bill_det set icost=0,col_lab='Nil' where billno='" & SqlText(TxtRefNo.Text) & "'")
        ' Account rows are matched on edesc, which holds the reference number written at save.
        executeUpdate("delete from acc_entry where edesc='" & SqlText(TxtRefNo.Text) & "'")
        executeUpdate("delete from drdeptref where refno='" & SqlText(TxtRefNo.Text) & "'")

        newClick()
      End If
    End If
  End Sub
End Class
