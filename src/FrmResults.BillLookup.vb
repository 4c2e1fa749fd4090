' Looks up a bill by its reference number and fills the form with patient details, payment figures
' and one list row per billed test. The search button clears the form with newClick, takes a
' reference from a search dialog, then calls loadPat. loadPat reads the patients and bill_det rows
' for that reference into the shared dt table, calls fillGridR, and enables the grid and the
' export buttons. getBillNumber builds a reference from the active bill_set row.
Imports System.Drawing.Printing

Partial Public Class FrmResults
    Inherits System.Windows.Forms.Form

    Private WithEvents gridCellTextBox As DataGridViewTextBoxEditingControl = New DataGridViewTextBoxEditingControl
    Public flag As Boolean = False
    Dim dt As New DataTable
    Dim dtc1 As New DataTable
    Dim nextpage As Boolean = False
    Dim labPickedByClick As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Function getBillNumber() As Integer
        Dim tcurrno As Integer = Val(CLayer.getValue("select ncurr from bill_set where status=1 "))
        Dim st As String
        ' An Integer equals Nothing only when it is 0, so a zero or non-numeric ncurr leaves the
        ' number part empty.
        If tcurrno = Nothing Then
            st = ""
        Else
            st = tcurrno.ToString
            ' Drops the last digit, so ncurr 1234 gives "123" and a single digit gives "".
            st = st.Substring(0, st.Length - 1)
        End If
        Dim yy As Object = CLayer.getValue("select byear from bill_set where  status=1")
        ' A null byear shows "ERR" in place of a reference.
        If yy Is DBNull.Value Then
            TxtRefNo.Text = "ERR"
        Else
            TxtRefNo.Text = yy & "/" & st
        End If
    End Function

    Public Sub loadPat()
        ' Apostrophes are doubled so that a typed reference cannot break the quoted SQL literal.
        Dim dtPat As Data.DataTable = CLayer.getDataTable("select * from patients where refno='" & TxtRefNo.Text.Replace("'", "''") & "'")
        If dtPat.Rows.Count > 0 Then
            LabMsg.Visible = False
            LabRDate.Text = Format(dtPat.Rows(0).Item("rdate"), "dd-MM-yyyy")
            LabSmplDate.Text = Format(dtPat.Rows(0).Item("sdate"), "dd-MM-yyyy hh:mm tt")
            LabRefDtTime.Text = Format(dtPat.Rows(0).Item("rdate"), "dd-MM-yyyy hh:mm tt")
            CmbRepSatatus.Text = dtPat.Rows(0).Item("rep_status")
            LabPRefNo.Text = dtPat.Rows(0).Item("prefno")
            TxtPName.Text = dtPat.Rows(0).Item("pname")
            TxtAddr.Text = dtPat.Rows(0).Item("paddr")
            TxtEMail.Text = dtPat.Rows(0).Item("pemail")
            TxtAge.Text = dtPat.Rows(0).Item("page") & " " & dtPat.Rows(0).Item("age_type")
            CmbSex.Text = dtPat.Rows(0).Item("psex")
            CmbDName.Text = dtPat.Rows(0).Item("dname")
            ' With tamt 500, damt 50, pamt 300 and bank_amt 100, the total is 450, paid is 400 and
            ' the balance is 50.
            LabTotal.Text = Val(dtPat.Rows(0).Item("tamt")) - Val(dtPat.Rows(0).Item("damt"))
            TxtPAid.Text = Val(dtPat.Rows(0).Item("pamt")) + Val(dtPat.Rows(0).Item("bank_amt"))
            LabBal.Text = Val(LabTotal.Text) - Val(TxtPAid.Text)
            LabPID.Text = dtPat.Rows(0).Item("pid")
            TxtNote.Text = dtPat.Rows(0).Item("rnote")
            TxtCanNote.Text = ""
            LabPatNote.Text = dtPat.Rows(0).Item("rnote")
            TxtCanNote.Text = dtPat.Rows(0).Item("can_note")
            LabStaff.Text = dtPat.Rows(0).Item("scode")
            Dim dst, nfrom, nto As String
            dst = TxtRefNo.Text
            ' The login is the reference without its slash, so "24/123" gives "24123". A reference
            ' with no slash makes Substring throw.
            nfrom = dst.Substring(0, dst.IndexOf("/"))
            nto = dst.Substring(dst.IndexOf("/") + 1)
            LabLogin.Text = nfrom & nto
            LabPassword.Text = dtPat.Rows(0).Item("ppass")
            ' This replaces the shared dt with the bill's test rows in slno order.
            dt = CLayer.getDataTable("select * from bill_det where billno='" & TxtRefNo.Text.Replace("'", "''") & "' order by slno")
            Dim LVItem As ListViewItem
            v1.Items.Clear()
            Dim ComponentName As String = ""
            For x As Integer = 0 To dt.Rows.Count - 1
                Dim rw As DataRow = dt.Rows(x)
                LVItem = New ListViewItem(rw("slno").ToString)
                ' The first test is selected and focused so the list opens with a current item.
                If x = 0 Then
                    LVItem.Focused = True
                    LVItem.Selected = True
                End If
                LVItem.SubItems.Add(rw("iname"))
                ' An scode of "Nil" marks a test with no result yet. It shows yellow with
                ' "Pending", while a finished test shows green with its staff code and time.
                If rw("scode") = "Nil" Then
                    LVItem.BackColor = Color.LightGoldenrodYellow
                    LVItem.SubItems.Add("Pending")
                    LVItem.SubItems.Add("Pending")
                Else
                    LVItem.BackColor = Color.LightGreen
                    LVItem.SubItems.Add(rw("scode"))
                    LVItem.SubItems.Add(Format(rw("rdate"), "dd-MMM-yy, hh:mm tt"))
                End If
                v1.Items.Add(LVItem)
            Next
            v1.Focus()
            fillGridR()
            Dgv.Enabled = True
            BtnPdfWhatsApp.Enabled = True
            BTnToPDF.Enabled = True
            BtnRepStatus.Enabled = True
        Else
            MsgBox("Not Found", MsgBoxStyle.Exclamation, "Find")
            TxtRefNo.Focus()
        End If
        ' P1 is hidden whether or not the reference was found.
        P1.Visible = False
    End Sub

    ''' <summary>
    ''' The form is cleared before the dialog opens, and the dialog's data1 is then loaded as the
    ''' reference.
    ''' </summary>
    Private Sub BtnSearchRef_Click(sender As System.Object, e As System.EventArgs) Handles BtnSearchRef.Click
        newClick()
        Dim ser As New FrmSearchBill
        ser.Text = "Search Patients"
        ser.Owner = Me
        ser.ShowDialog()
        TxtRefNo.Text = ser.data1
        ser.Dispose()
        loadPat()
    End Sub

    Public Sub newClick()
        ' Clearing only the rows keeps dt's columns.
        dt.Rows.Clear()
        v1.Items.Clear()
        LabTotal.Text = "0.00"
        LabTest.Text = ""
        LabTest.Tag = ""
        CmbResult.Text = ""
        CmbResult.Tag = ""
        TxtUnit.Text = ""
        TxtNValue.Text = ""
        TxtPName.Text = ""
        TxtAddr.Text = ""
        TxtAge.Text = ""
        TxtPAid.Text = ""
        Dgv.Enabled = False
        BtnRepStatus.Enabled = False
        BtnPdfWhatsApp.Enabled = False
        BTnToPDF.Enabled = False
    End Sub

End Class
