Public Class FrmPatHistory

    Private Sub FrmPatHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadpatients()
    End Sub

    ''' <summary>
    ''' Lists the patients of the bills, one row for each patient id, whose mobile number or name
    ''' holds the search text. An empty search lists them all.
    ''' </summary>
    Sub loadpatients()
        Dim s As String = "%" & TxtSearch.Text.Trim & "%"
        DgvPatient.DataSource = ODBCCLayer.CLayer.getDataTable("select pid,max(pname) as pname,max(paddr) as paddr,count(refno) as bills from patients where paddr like ? or pname like ? group by pid order by max(pname)", s, s)
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        loadpatients()
    End Sub

    ''' <summary>
    ''' Shows the chosen patient's bills by date, and every test of those bills with the results
    ''' saved for its parameters. A test without parameters has one row with no result.
    ''' </summary>
    Private Sub DgvPatient_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DgvPatient.SelectionChanged
        If DgvPatient.CurrentRow Is Nothing Then Exit Sub
        Dim pid As Object = DgvPatient.CurrentRow.Cells(PatId.Index).Value
        DgvBill.DataSource = ODBCCLayer.CLayer.getDataTable("select refno,rdate,dname,tamt-damt as namt from patients where pid=? order by rdate", pid)
        DgvResult.DataSource = ODBCCLayer.CLayer.getDataTable("select p.rdate,b.billno,b.iname,q.tname,q.tresult,q.munit,q.nvalues from (patients p inner join bill_det b on b.billno=p.refno) left join QTestResult q on (q.refno=b.billno and q.iname=b.iname) where p.pid=? order by p.rdate,b.slno,q.slno", pid)
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
