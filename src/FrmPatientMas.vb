Imports ODBCCLayer

''' <summary>
''' The patient register picker of the billing window. It lists the patient_mas rows whose mobile
''' number holds the text in TxtSearch; choosing one returns its id in pid. "New Patient", Esc or
''' closing leave pid empty, and the billing window then takes a new patient.
''' </summary>
Public Class FrmPatientMas
    Public pid As String = ""

    ''' <summary>
    ''' Starts a new pick: no patient chosen and an empty search.
    ''' </summary>
    Public Sub NewPatient()
        pid = ""
        TxtSearch.Text = ""
    End Sub

    Private Sub fillGrid()
        Dgv1.DataSource = CLayer.getDataTable("select pid,pname,page,age_type,pphone,paddr from patient_mas where pphone like ? order by pname", "%" & TxtSearch.Text.Trim & "%")
        LabMsg.Text = Dgv1.Rows.Count & " Patients Found"
    End Sub

    Private Sub FrmPatientMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fillGrid()
        TxtSearch.Focus()
        TxtSearch.SelectionStart = TxtSearch.Text.Length
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        fillGrid()
    End Sub

    Private Sub TxtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearch.KeyDown
        If e.KeyCode = Keys.Down Then
            If Dgv1.Rows.Count > 0 Then Dgv1.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            OKClick()
        End If
    End Sub

    Private Sub Dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            OKClick()
        End If
    End Sub

    Private Sub Dgv1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv1.CellDoubleClick
        If e.RowIndex >= 0 Then OKClick()
    End Sub

    ''' <summary>
    ''' Returns the id of the current row.
    ''' </summary>
    Public Sub OKClick()
        If Dgv1.CurrentRow Is Nothing Then
            MsgBox("No patient selected", MsgBoxStyle.Exclamation, "Patients")
            TxtSearch.Focus()
            Exit Sub
        End If
        Dim r As DataRowView = Dgv1.CurrentRow.DataBoundItem
        pid = r("pid").ToString
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OKClick()
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        pid = ""
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
