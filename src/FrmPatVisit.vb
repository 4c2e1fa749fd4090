Public Class FrmPatVisit

    Private Sub FrmPatVisit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadpatients()
    End Sub

    ''' <summary>
    ''' Lists the registered patients whose mobile number or name holds the search text. An empty
    ''' search lists them all.
    ''' </summary>
    Sub loadpatients()
        Dim s As String = "%" & TxtSearch.Text.Trim & "%"
        DgvPatient.DataSource = ODBCCLayer.CLayer.getDataTable("select pid,pname,pphone,page,age_type,psex from patient_mas where pphone like ? or pname like ? order by pname", s, s)
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        loadpatients()
    End Sub

    ''' <summary>
    ''' Shows the chosen patient's visits: the bills made for their patient id, oldest first.
    ''' </summary>
    Private Sub DgvPatient_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DgvPatient.SelectionChanged
        If DgvPatient.CurrentRow Is Nothing Then Exit Sub
        Dim pid As Object = DgvPatient.CurrentRow.Cells(PatId.Index).Value
        DgvVisit.DataSource = ODBCCLayer.CLayer.getDataTable("select rdate,refno,dname,tamt-damt as namt,pamt+bank_amt as paid,tamt-damt-pamt-bank_amt as bamt from patients where pid=? order by rdate", pid)
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Dispose()
    End Sub
End Class
