Imports ODBCCLayer.CLayer

''' <summary>
''' The account entries of a date range: listed to delete one (DeleteEntry), or summed by head
''' (PRSummary) or by the heads' group (GroupSummary).
''' </summary>
Public Class FrmAccEView
    Private viewType As AccViewType

    ''' <summary>
    ''' Chooses the view; the main windows call it before Show.
    ''' </summary>
    Public Sub setUpFrom(ByVal t As AccViewType)
        viewType = t
        Select Case t
            Case AccViewType.DeleteEntry
                Me.Text = "View / Delete Entries"
            Case AccViewType.PRSummary
                Me.Text = "Payment / Receipt Summary"
            Case AccViewType.GroupSummary
                Me.Text = "Group Summary"
        End Select
        BtnDel.Visible = (t = AccViewType.DeleteEntry)
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Dispose()
    End Sub

    Private Sub FrmAccEView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dtp1.Value = Date.Today
        Dtp2.Value = Date.Today
        showData()
    End Sub

    Private Sub BtnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnView.Click
        showData()
    End Sub

    ''' <summary>
    ''' Every view names its amounts receipt and payment, and the totals below add them up.
    ''' </summary>
    Sub showData()
        Dim d1 As Date = Dtp1.Value.Date, d2 As Date = Dtp2.Value.Date
        Dim dt As DataTable
        Select Case viewType
            Case AccViewType.DeleteEntry
                dt = getDataTable("select eno,edate,ahead,incamt as receipt,expamt as payment,edesc,ehead from acc_entry where edate between ? and ? order by edate,eno", d1, d2)
            Case AccViewType.PRSummary
                dt = getDataTable("select ahead,sum(incamt) as receipt,sum(expamt) as payment from acc_entry where edate between ? and ? group by ahead order by ahead", d1, d2)
            Case Else
                ' Entries whose head is no longer in acc_master still count, under an empty group.
                dt = getDataTable("select acc_master.agroup,sum(acc_entry.incamt) as receipt,sum(acc_entry.expamt) as payment from acc_entry left join acc_master on acc_entry.ahead=acc_master.ahead where acc_entry.edate between ? and ? group by acc_master.agroup order by acc_master.agroup", d1, d2)
        End Select
        Dgv1.DataSource = dt
        For Each c As DataGridViewColumn In Dgv1.Columns
            Select Case c.Name
                Case "eno" : c.HeaderText = "No."
                Case "edate"
                    c.HeaderText = "Date"
                    c.DefaultCellStyle.Format = "dd-MMM-yyyy"
                Case "ahead" : c.HeaderText = "Head"
                Case "agroup" : c.HeaderText = "Group"
                Case "receipt", "payment"
                    c.HeaderText = StrConv(c.Name, VbStrConv.ProperCase)
                    c.DefaultCellStyle.Format = "0.00"
                Case "edesc" : c.HeaderText = "Description"
                Case "ehead" : c.HeaderText = "Cash/Bank"
            End Select
        Next

        Dim rec, pay As Double
        For Each r As DataRow In dt.Rows
            rec += Val(r("receipt").ToString)
            pay += Val(r("payment").ToString)
        Next
        LabTotal.Text = "Receipts: " & Format(rec, "0.00") & "    Payments: " & Format(pay, "0.00") & "    Balance: " & Format(rec - pay, "0.00")
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If Dgv1.CurrentRow Is Nothing Then
            MsgBox("Select an entry", MsgBoxStyle.Information, "Delete")
            Exit Sub
        End If
        Dim r As DataGridViewRow = Dgv1.CurrentRow
        ' Bill payments are made and removed with their bills, so their fee heads stay here.
        If r.Cells("ahead").Value.ToString = AccData.LabFeesHead Or r.Cells("ahead").Value.ToString = AccData.LabFeesBal Then
            MsgBox("Bill payments can not be deleted here", MsgBoxStyle.Information, "Delete")
            Exit Sub
        End If
        If MsgBox("Do you want to delete ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Delete") <> MsgBoxResult.Yes Then Exit Sub
        executeUpdate("delete from acc_entry where eno=?", r.Cells("eno").Value)
        showData()
    End Sub
End Class
