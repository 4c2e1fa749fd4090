' Runs the billing side of a patient form: it loads an existing bill by reference number, or
' builds a new one by picking tests and totalling their rates. The form-level table dt holds the
' bill lines and feeds the grid Dg. Load must run first, because it adds dt's columns before
' addtest can fill them. selectTest reads the chosen test's rate and hands it to addtest, which
' keeps the department sub-totals, gross total, discount, net amount and balance labels in step.
' BtnRemove reverses those sums, and the TextChanged handler recomputes the balance whenever the
' amounts change.
Imports ODBCCLayer.CLayer
Imports System.Data.Odbc
Imports System.Drawing.Printing
Partial Public Class FrmNewPatient
    Inherits System.Windows.Forms.Form

    Sub find()
        Dim dr As DataRow
        Dim dt1 As DataTable
        ' An empty reference number ends the lookup at once, so nothing on the form is changed.
        If TxtRefNo.Text.Trim = "" Then Exit Sub

        If Not TxtPId.Text.Trim = "" Then
            ' The patient master row is only a first fill; if a bill with this reference is found
            ' below, its own stored copy of these fields overwrites them.
            dr = getDataRow("select * from patient_mas where pid=" & Val(TxtPId.Text))
            If Not dr Is Nothing Then
                Dim st As String
                st = dr("pname").ToString
                ' The stored name carries its title before the first dot, so "Mr.John" yields
                ' suffix "Mr." and name "John"; with no dot, IndexOf gives -1, leaving the suffix
                ' empty and the name whole.
                TxtPName.Text = st.Substring(st.IndexOf(".") + 1)
                CmbSuffix.Text = st.Substring(0, st.IndexOf(".") + 1)
                TxtAge.Text = dr("page")
                CmbAgeType.Text = dr("age_type")
                TxtMobile.Text = dr("pphone")
                TxtEmail.Text = dr("paddr")
                BtnSave.Enabled = True
                TxtDName.Focus()
            Else
                ' A patient id that matches no master row is reset to "0".
                TxtPId.Text = "0"
            End If
        End If

        dt1 = getDataTable("select * from patients where refno='" & TxtRefNo.Text.Replace("'", "''") & "'")
        If dt1.Rows.Count > 0 Then
            CmbDRate.Enabled = True
            ' The Tag keeps the bill's prefno alongside the visible reference number.
            TxtRefNo.Tag = dt1.Rows(0).Item("prefno")

            Dtp.Value = dt1.Rows(0)("rdate")
            Dtps.Value = dt1.Rows(0)("sdate")

            Dim st As String
            st = dt1.Rows(0)("pname").ToString
            TxtPName.Text = st.Substring(st.IndexOf(".") + 1)
            CmbSuffix.Text = st.Substring(0, st.IndexOf(".") + 1)
            TxtMobile.Text = dt1.Rows(0)("paddr")

            TxtAge.Text = dt1.Rows(0)("page")
            CmbAgeType.Text = dt1.Rows(0)("age_type")
            CmbSex.Text = dt1.Rows(0)("psex")
            TxtDName.Text = dt1.Rows(0)("dname")
            TxtEmail.Text = dt1.Rows(0)("pemail")

            LabTotal.Text = dt1.Rows(0)("tamt")

            CmbDRate.Text = dt1.Rows(0)("drate")
            TxtDAmt.Text = dt1.Rows(0)("damt")
            TxtNote.Text = dt1.Rows(0)("rnote")
            LabStaff.Text = dt1.Rows(0)("scode")
            TxtPId.Text = dt1.Rows(0)("pid")
            LabPAss.Text = dt1.Rows(0)("ppass")
            CmbScheme.Text = dt1.Rows(0)("pat_scheme")
            TxtMobile.Enabled = False
            TxtPName.Enabled = False
            TxtDName.Enabled = False
            BtnDel.Enabled = True
            TxtCancelNote.Text = dt1.Rows(0)("can_note")
            ' A cancel note of "-" marks a live bill, which may still be deleted and given a note;
            ' any other value means it was already cancelled, so both stay locked.
            If dt1.Rows(0)("can_note") <> "-" Then
                TxtCancelNote.Enabled = False
                BtnDel.Enabled = False
            Else
                BtnDel.Enabled = True
                TxtCancelNote.Enabled = True
            End If

            Dim s1, s2 As String
            s1 = TxtRefNo.Text
            ' The reference must contain a "/", or Substring(0, -1) throws; "AB/123" gives
            ' LabUserId "AB123".
            s2 = s1.Substring(0, s1.IndexOf("/"))
            s1 = s1.Substring(s1.IndexOf("/") + 1)
            LabUserId.Text = s2 & s1

            Call calcu()


            ' The stored paid amounts are written after calcu, so they take the place of whatever
            ' that call left in these boxes.
            TxtPaid.Text = dt1.Rows(0)("pamt")
            TxtPaidBank.Text = dt1.Rows(0)("bank_amt")
            TxtPaid.Enabled = False

            ' Replacing dt with the saved bill lines shows the bill as it was stored, and the
            ' buttons below lock it into a print-only view.
            dt = getDataTable("select * from bill_det where billno='" & TxtRefNo.Text.Replace("'", "''") & "' order by slno")
            Dg.DataSource = dt


            BtnSave.Text = "Print"
            BtnSave.Enabled = True
            Button7.Enabled = True
            BtnAdd.Enabled = False
            BtnRemove.Enabled = False
            BtnSearchG.Enabled = False
            CmbDRate.Enabled = False
            TxtDAmt.Enabled = False
        Else
            MsgBox("Not Found", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Find")
            TxtRefNo.Focus()
        End If
    End Sub
    Sub selectTest()
        Dim dr As DataRow
        Dim fi As String
        LabIName.Text = ""
        TxtRate.Text = ""
        Dim f As New FrmSearch


        ' The scheme picks which rate column the search shows; the other columns are aliased to
        ' irate so the dialog always reads a column of that name.
        Select Case CmbScheme.SelectedIndex
            Case 0
                f.c2 = "irate"
            Case 1
                f.c2 = "irate_1 as irate"
            Case 2
                f.c2 = "irate_2 as irate"
            Case 3
                f.c2 = "irate_3 as irate"
            Case Else
                f.c2 = "irate"
        End Select
        f.Text = "Search"
        f.c1 = "iname"
        f.c3 = "abc"
        f.i1 = "Test Name"
        f.i2 = "Rate"
        f.i3 = "Category/Group"
        f.sql = ",icateg as abc from test_mas"
        f.Owner = Me
        f.Top = 10
        f.Left = 500
        f.ShowDialog()
        ' A dialog closed without a choice leaves data2 as Nothing, which ends the pick loop.
        If (Not f.data2 Is Nothing) Then
            Select Case CmbScheme.SelectedIndex
                Case 0
                    fi = "irate"
                Case 1
                    fi = "irate_1"
                Case 2
                    fi = "irate_2"
                Case 3
                    fi = "irate_3"
                Case Else
                    fi = "irate"
            End Select
            ' The selected name is matched exactly, with quotes doubled, and the raw scheme column
            ' is read here because this query has no alias.
            dr = getDataRow("select " & fi & ",idept,icost,icode from test_mas where iname='" & If(f.data1 Is Nothing, f.data1, f.data1.Replace("'", "''")) & "'")
            LabIName.Text = f.data1
            If Not dr Is Nothing Then
                TxtRate.Text = Format(CDbl(dr(fi)), "#.00")
                TxtCost.Text = Format(CDbl(dr("icost")), "#.00")
                LabIName.Tag = dr("idept")
                TxtICode.Text = dr("icode")
                Call addtest()
                ' After each successful add the search reopens, so the user can pick test after
                ' test until the dialog is closed empty; each nested call then unwinds through its
                ' own focus steps.
                Call selectTest()
            End If
            BtnAdd.Focus()
        End If
        TxtDAmt.Focus()
    End Sub

    Sub addtest()
        If LabIName.Text = "" Or Not IsNumeric(TxtRate.Text) Then
            MsgBox("Incomplet test selection.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Error")
            BtnSearchG.Focus()
            Exit Sub
        End If
        ' The check happens before the add, so a bill already holding 25 lines can take one more
        ' and is capped at 26.
        If dt.Rows.Count > 25 Then
            MsgBox("No more items is possible. Try on next bill", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If
        Dim dr() As DataRow

        ' A test name already on the bill is refused, so each test appears once.
        dr = dt.Select("iname='" & LabIName.Text.Replace("'", "''") & "'")
        If dr.Length > 0 Then
            MsgBox("Already added test.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Billing")
            Exit Sub
        End If

        Dim drr As DataRow = dt.NewRow
        drr("slno") = (dt.Rows.Count + 1)
        drr("iname") = LabIName.Text
        drr("irate") = TxtRate.Text
        drr("icost") = TxtCost.Text
        drr("idept") = LabIName.Tag
        drr("icode") = TxtICode.Text
        ' The department in the Tag routes the rate to a sub-total: CARDIOLOGY, RADIOLOGY and
        ' SCANS have their own labels, and any other department goes to Lablamt.
        If LabIName.Tag = "CARDIOLOGY" Then
            LabEAmt.Text = Val(LabEAmt.Text) + Val(TxtRate.Text)
        ElseIf LabIName.Tag = "RADIOLOGY" Then
            LabXAmt.Text = Val(LabXAmt.Text) + Val(TxtRate.Text)
        ElseIf LabIName.Tag = "SCANS" Then
            LabSCAmt.Text = Val(LabSCAmt.Text) + Val(TxtRate.Text)
        Else
            Lablamt.Text = Val(Lablamt.Text) + Val(TxtRate.Text)
        End If

        dt.Rows.Add(drr)
        LabTotal.Text = Format(Val(LabTotal.Text) + Val(TxtRate.Text), "#.00")

        If Val(CmbDRate.Text) <> 0 Then
            ' The discount is recomputed on the whole total after each add, e.g. total 500 at rate
            ' 10 gives 50.00; at rate 0 the typed discount amount is kept.
            TxtDAmt.Text = Math.Round(Val(LabTotal.Text) * Val(CmbDRate.Text) / 100, 2)
        End If

        ' The scheme is locked once a line exists, so every line on the bill is priced from the
        ' same rate column.
        CmbScheme.Enabled = False

        LabNAmt.Text = Val(LabTotal.Text) - Val(TxtDAmt.Text)
        ' Paid defaults to the full net amount, so the balance here is 0; with 500 and 50 off, net
        ' and paid are both 450.
        TxtPaid.Text = LabNAmt.Text
        LabBal.Text = Val(LabNAmt.Text) - Val(TxtPaid.Text)


        Dg.DataSource = dt

        LabIName.Text = ""
        TxtRate.Text = ""
        BtnSearchG.Focus()
    End Sub


    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' Disposing the form closes it and releases its controls.
        Me.Dispose()
    End Sub

    Private Sub SearchGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchG.Click
        Call selectTest()
    End Sub


    Private Sub FrmNewPatient_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bno_check()

        LabSMSBal.Text = "SMS Balance: " & smsBal
        If smsBal < 50 Then
            LabSMSBal.ForeColor = Color.Red
        Else
            LabSMSBal.ForeColor = Color.Black
        End If
        CmbScheme.SelectedIndex = 0
        Dim o, v As Object

        Try
            ' A missing category key leaves the box blank rather than failing the load.
            v = getValue("select datavalue from datatable where datakey='categ_name'")
            If v IsNot Nothing Then
                TxtCategName.Text = v.ToString
            Else
                TxtCategName.Text = ""
            End If
            fillList(LstCateg, "select categ_name from categ_mas order by categ_name")
            If LstCateg.Items.Count > 0 Then
                LstCateg.SelectedIndex = 0
            End If

            fillList(CmbPMode, "select ahead from acc_master WHERE agroup='Bank' order by ahead")
            ' CASH is inserted at index 0 ahead of the bank account heads, so selecting index 0
            ' makes cash the default payment mode.
            CmbPMode.Items.Insert(0, "CASH")
            CmbPMode.SelectedIndex = 0

            fillList(CmbSuffix, "select litem from listtab where lkey='Title' order by lorder")
            CmbSuffix.SelectedIndex = 0

            CmbAgeType.SelectedIndex = 0
            CmbDRate.SelectedItem = "0"
            CmbSex.SelectedIndex = 0

            ' These columns must exist before addtest writes rows, which is why they are added
            ' ahead of newClick.
            dt.Columns.Add("slno")
            dt.Columns.Add("iname")
            dt.Columns.Add("irate")
            dt.Columns.Add("icost")
            dt.Columns.Add("idept")
            dt.Columns.Add("icode")

            ChkSMSAlert.Checked = False
            ChkSMSAlert.Enabled = False
            o = getValue("select comp_code from sys_tab")
            If Not o Is Nothing Then
                SENDID = o.ToString
                ' The SMS checkbox stays disabled unless the company code is exactly six
                ' characters and all upper case; then the stored billsms status of "1" ticks it.
                If SENDID.Length = 6 And SENDID.ToUpper = SENDID Then
                    o = getValue("select datastatus from datatable where datakey='billsms'")
                    Dim para As String = "-"
                    If Not o Is Nothing Then
                        If o.ToString = "1" Then
                            ChkSMSAlert.Checked = True
                            ChkSMSAlert.Enabled = True
                        Else
                            ChkSMSAlert.Checked = False
                            ChkSMSAlert.Enabled = True
                        End If
                    Else
                        MsgBox("Error in getting SMS status", MsgBoxStyle.Critical, "Error")
                    End If
                End If
            Else
                MsgBox("Error in getting COMPCODE status", MsgBoxStyle.Critical, "Error")
            End If


            ' The path is relative, so the printer name is read from the process's working
            ' directory only if that file exists there.
            If My.Computer.FileSystem.FileExists("prnname.txt") Then
                prn_name = My.Computer.FileSystem.ReadAllText("prnname.txt")
            End If
            Call newClick()
        Catch ex As Exception
            ' Any failure during setup is shown as a message, and the steps after the failing one
            ' are skipped.
            MsgBox(ex.ToString)

        End Try
    End Sub


    Private Sub Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Call addtest()
    End Sub



    Private Sub BtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemove.Click
        ' A negative row index means no grid row is selected, so nothing is removed.
        If Not Dg.CurrentRowIndex < 0 Then
            If MsgBox("Are you sure to delete the test :" & Dg.CurrentRowIndex + 1, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim dr As DataRow = dt.Rows(Dg.CurrentRowIndex)

                ' The line's rate is taken back out of the gross total and out of the same
                ' department sub-total it was added to.
                LabTotal.Text = Format(Val(LabTotal.Text) - Val(dr("irate")), "#.00")
                If dr("idept").ToString = "CARDIOLOGY" Then
                    LabEAmt.Text = Val(LabEAmt.Text) - Val(dr("irate"))
                ElseIf dr("idept").ToString = "RADIOLOGY" Then
                    LabXAmt.Text = Val(LabXAmt.Text) - Val(dr("irate"))
                ElseIf dr("idept").ToString = "SCANS" Then
                    LabSCAmt.Text = Val(LabSCAmt.Text) - Val(dr("irate"))
                Else
                    Lablamt.Text = Val(Lablamt.Text) - Val(dr("irate"))
                End If

                Dim i As Integer

                ' Renumbering runs before removal: with slno 1,2,3 and row index 1 removed, rows 1
                ' and 2 get 1 and 2, and once row 1 is gone the rest read 1,2.
                For i = Dg.CurrentRowIndex To dt.Rows.Count - 1
                    dt.Rows(i)("slno") = i
                Next

                dt.Rows.RemoveAt(Dg.CurrentRowIndex)
                Call calcu()
            End If
        End If
    End Sub

    Private Sub TxtPaid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPaid.KeyPress
        ' Enter moves on to the bank amount when that box is enabled, otherwise straight to Save.
        If Asc(e.KeyChar) = Keys.Enter Then
            If TxtPaidBank.Enabled Then
                TxtPaidBank.Focus()
            Else
                BtnSave.Focus()
            End If
        End If

    End Sub

    Private Sub LabTotal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabTotal.GotFocus
        LabMsg2.Visible = False
        ' An empty paid box gets a hint label placed over it instead of a blank field.
        If TxtPaid.Text.Trim = "" Then
            LabMsg2.Text = "Paid Amount"
            LabMsg2.Visible = True
            LabMsg2.Left = TxtPaid.Left + 2
            LabMsg2.Top = TxtPaid.Top + 5
        End If

    End Sub

    Private Sub LabTotal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabTotal.LostFocus
        LabMsg2.Visible = False
    End Sub

    ''' <summary>
    ''' One handler serves the cash, bank and total boxes, so the balance, net minus cash minus
    ''' bank, is recomputed whenever any of them changes.
    ''' </summary>
    Private Sub TxtPaid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPaid.TextChanged, LabTotal.TextChanged, TxtPaidBank.TextChanged
        LabMsg2.Visible = False
        If TxtPaid.Text.Trim = "" Then
            LabMsg2.Text = "Paid Amount"
            LabMsg2.Visible = True
            LabMsg2.Left = TxtPaid.Left + 2
            LabMsg2.Top = TxtPaid.Top + 5
        End If
        LabBal.Text = Val(LabNAmt.Text) - Val(TxtPaid.Text) - Val(TxtPaidBank.Text)
        ' The tender box mirrors the cash paid.
        TxtTender.Text = TxtPaid.Text
    End Sub


    Private Sub BtnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Call newClick()
    End Sub
End Class
