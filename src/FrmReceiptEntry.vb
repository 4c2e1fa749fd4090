' Takes a further payment against a patient bill that is looked up by reference number, and posts
' it to the patients table and the acc_entry ledger. A reference is loaded by typing it and
' pressing Enter, or by picking it in FrmSearchBill. find then fills the patient fields and
' computes the outstanding balance. Any change to the reference clears the form and disables Save,
' so a save only runs for a reference that find has just loaded. BtnSave_Click checks the amount,
' then writes both records inside one CLayer transaction.
Option Strict Off
Option Explicit On
Imports ODBCCLayer

Public Class FrmReceiptEntry
    Public Sub find()

        ' A blank reference skips the lookup with no message.
        If TxtRefNo.Text.Trim() = "" Then Exit Sub

        Dim rs As DataTable
        rs = CLayer.getDataTable("select * from patients where refno='" & Replace(TxtRefNo.Text, "'", "''") & "'")
        If rs.Rows.Count > 0 Then
            LabRDate.Text = Format(rs.Rows(0)("rdate"), "dd-MMM-yyyy")
            TxtPName.Text = rs.Rows(0)("pname")
            TxtAddr.Text = rs.Rows(0)("paddr")
            CmbDName.Text = rs.Rows(0)("dname")
            ' Example: tamt 1000, damt 100, pamt 500 and bank_amt 200 give a total of 900, paid
            ' 700 and a balance of 200, and 200 is prefilled as the amount to receive.
            LabTotal.Text = Val(rs.Rows(0)("tamt")) - Val(rs.Rows(0)("damt"))
            TxtPAid.Text = Val(rs.Rows(0)("pamt")) + Val(rs.Rows(0)("bank_amt"))
            LabBal.Text = Val(LabTotal.Text) - Val(TxtPAid.Text)
            TxtAmt.Text = LabBal.Text
            ' Save is enabled only here, after a successful lookup.
            BtnSave.Enabled = True
            TxtAmt.Focus()

        Else
            MsgBox("Not Found", MsgBoxStyle.Exclamation, "Find")
            TxtRefNo.Focus()
        End If

    End Sub
    Private Sub BtnSearchRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchRef.Click
        ' Setting TxtRefNo from f.data1 fires TxtRefNo_TextChanged, which clears the form again
        ' before find loads the chosen record.
        newClick()
        Dim f As New FrmSearchBill
        f.Text = "Search Patients"
        f.Owner = Me
        f.ShowDialog()
        TxtRefNo.Text = f.data1
        find()

    End Sub
    ''' <summary>
    ''' The reference box is left unchanged, so this can run from that box's own TextChanged
    ''' handler.
    ''' </summary>
    Public Sub newClick()
        TxtPName.Text = ""
        CmbDName.Text = ""
        LabTotal.Text = ""
        LabBal.Text = ""
        TxtAddr.Text = ""
        TxtPAid.Text = "0"
        TxtAmt.Text = ""
        BtnSave.Enabled = False
        TxtRefNo.Focus()
    End Sub

    Private Sub TxtRefNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRefNo.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            find()
        ElseIf e.KeyCode = Windows.Forms.Keys.F1 Then
            newClick()
            Dim f As New FrmSearchBill
            f.Text = "Search Patients"
            f.Owner = Me
            f.ShowDialog()
            TxtRefNo.Text = f.data1
            TxtRefNo.Focus()
        End If
    End Sub

    Private Sub TxtAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If Asc(e.KeyChar) = Keys.Enter Then
            If Not IsNumeric(TxtAmt.Text) And TxtAmt.Text <> "" Then
                MsgBox("Invalid Entry", MsgBoxStyle.Exclamation, "Error")
                TxtAmt.Focus()
                Exit Sub
            End If
            If Val(TxtAmt.Text) > Val(LabBal.Text) Then
                MsgBox("Paid amount greater than Balance Amount", MsgBoxStyle.Exclamation, "Error")
                TxtAmt.Focus()
                Exit Sub
            End If
            If MsgBox("Do you want to save ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save") = MsgBoxResult.No Then Exit Sub
            CLayer.beginTrans()

            CLayer.exeUpdate("update patients set pamt=pamt+" & Val(TxtAmt.Text) & " where refno='" & Replace(TxtRefNo.Text, "'", "''") & "'")
            CLayer.exeUpdate("insert into acc_entry(edate,ahead,incamt,expamt,edesc) values(#" & _
              Format(Dtp.Value.Date, "dd-MMM-yyyy") & "#,'" & AccData.LabFeesBal & "'," & _
              Val(TxtAmt.Text) & ",0,'" & Replace(TxtRefNo.Text, "'", "''") & "')")

            CLayer.commitTrans()

            newClick()
        End If

    End Sub

    Private Sub TxtAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not IsNumeric(TxtAmt.Text) And TxtAmt.Text <> "" Then
            MsgBox("Invalid Entry", MsgBoxStyle.Exclamation, "Error")
            TxtAmt.Focus()
            Exit Sub
        End If
        If Val(TxtAmt.Text) > Val(LabBal.Text) Then
            MsgBox("Paid amount greater than Balance Amount", MsgBoxStyle.Exclamation, "Error")
            TxtAmt.Focus()
            Exit Sub
        End If

        LabCBal.Text = Val(LabBal.Text) - Val(TxtAmt.Text)
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Empty text passes here because Val gives 0; non-numeric text and negative amounts are
        ' rejected.
        If (Not IsNumeric(TxtAmt.Text) And TxtAmt.Text <> "") Or Val(TxtAmt.Text) < 0 Then
            MsgBox("Invalid Entry", MsgBoxStyle.Exclamation, "Error")
            TxtAmt.Focus()
            Exit Sub
        End If
        ' The amount may equal LabBal, the balance from find, but may not exceed it.
        If Val(TxtAmt.Text) > Val(LabBal.Text) Then
            MsgBox("Paid amount greater than Balance Amount", MsgBoxStyle.Exclamation, "Error")
            TxtAmt.Focus()
            Exit Sub
        End If
        If MsgBox("Do you want to save ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save") = MsgBoxResult.No Then Exit Sub
        CLayer.beginTrans()
        ' Any mode other than CASH is a bank head from acc_master. That amount goes to bank_amt
        ' and the head name to ehead, while cash goes to pamt with ehead 'CASH'; either way it
        ' counts toward find's paid total.
        If CmbPMode.Text <> "CASH" Then
            CLayer.exeUpdate("update patients set bank_amt=bank_amt+" & Val(TxtAmt.Text) & " where refno='" & Replace(TxtRefNo.Text, "'", "''") & "'")
            ' The picker's date is written as a #dd-MMM-yyyy# literal, with the amount in incamt,
            ' 0 in expamt and the reference in edesc.
            CLayer.exeUpdate("insert into acc_entry(edate,ahead,incamt,expamt,edesc,ehead) values(#" & _
              Format(Dtp.Value.Date, "dd-MMM-yyyy") & "#,'" & AccData.LabFeesBal & "'," & _
              Val(TxtAmt.Text) & ",0,'" & Replace(TxtRefNo.Text, "'", "''") & "','" & Replace(CmbPMode.Text, "'", "''") & "')")
        Else
            CLayer.exeUpdate("update patients set pamt=pamt+" & Val(TxtAmt.Text) & " where refno='" & Replace(TxtRefNo.Text, "'", "''") & "'")
            CLayer.exeUpdate("insert into acc_entry(edate,ahead,incamt,expamt,edesc,ehead) values(#" & _
              Format(Dtp.Value.Date, "dd-MMM-yyyy") & "#,'" & AccData.LabFeesBal & "'," & _
              Val(TxtAmt.Text) & ",0,'" & Replace(TxtRefNo.Text, "'", "''") & "','CASH')")
        End If
        ' Commit happens only after both statements, then the form is cleared for the next
        ' receipt.
        CLayer.commitTrans()
        newClick()
    End Sub

    Private Sub TxtRefNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRefNo.TextChanged
        ' Editing the reference throws away the loaded values, so a balance from one reference
        ' cannot be saved against another.
        BtnSave.Enabled = False
        newClick()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Dispose()
    End Sub

    Private Sub FrmReceiptEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dtp.Value = Date.Today
        ' Bank heads are loaded first; CASH is then inserted at the top and selected, making cash
        ' the default mode.
        CLayer.fillList(CmbPMode, "select ahead from acc_master WHERE agroup='Bank' order by ahead")
        CmbPMode.Items.Insert(0, "CASH")
        CmbPMode.SelectedIndex = 0
    End Sub
End Class
