' Maintains the account heads held in acc_master, each stored with a group and a type. On load,
' the list is filled with every head in name order and the group combo with each distinct group.
' Picking a head copies its type and group into the editor and enables Delete; any edit to the
' head text disables Delete again. Save validates the fields, asks for confirmation and inserts
' only heads not already listed. Delete needs Admin mode and refuses two fixed heads. After each
' change the controls are updated in place rather than reloaded.
Imports ODBCCLayer.CLayer

Public Class FrmAccHeads
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Dispose()
    End Sub

    Private Sub FrmAccHeads_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        Dim i As Integer
        Dim r As DataRow

        dt = getDataTable("select * from acc_master order by ahead")
        LstHead.Items.Clear()
        ' An empty table simply leaves the list empty.
        For i = 0 To dt.Rows.Count - 1
            r = dt.Rows.Item(i)
            LstHead.Items.Add(r.Item("ahead"))
        Next

        dt = getDataTable("select distinct agroup from acc_master order by agroup")
        CmbGroup.Items.Clear()
        For i = 0 To dt.Rows.Count - 1
            r = dt.Rows.Item(i)
            CmbGroup.Items.Add(r.Item(0))
        Next
    End Sub

    Private Sub TxtHead_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtHead.TextChanged
        BtnDel.Enabled = False
    End Sub

    Private Sub LstHead_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstHead.SelectedIndexChanged
        ' Setting TxtHead fires TextChanged, which disables Delete, so the enable at the end must
        ' come after this line.
        TxtHead.Text = LstHead.Text
        ' Single quotes are doubled to keep the literal intact, e.g. O'Neil becomes O''Neil.
        CmbType.Text = CStr(getValue("select atype from acc_master where ahead='" & Replace(TxtHead.Text, "'", "''") & "'"))
        CmbGroup.Text = CStr(getValue("select agroup from acc_master where ahead='" & Replace(TxtHead.Text, "'", "''") & "'"))
        BtnDel.Enabled = True
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If TxtHead.Text.Trim = "" Then
            MsgBox("Enter the account head", MsgBoxStyle.Information, "Save")
            TxtHead.Focus()
            Exit Sub
        End If

        If CmbType.Text.Trim = "" Then
            MsgBox("Select an account type", MsgBoxStyle.Information, "Save")
            CmbType.Focus()
            Exit Sub
        End If

        If CmbGroup.Text.Trim = "" Then
            MsgBox("Select an account group", MsgBoxStyle.Information, "Save")
            CmbGroup.Focus()
            Exit Sub
        End If

        If MsgBox("Do you want to save ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Save") <> MsgBoxResult.Yes Then Exit Sub

        ' The duplicate test is against the list items, not the table, and is an exact string
        ' match, so "Rent" and "rent" count as different heads.
        If Not LstHead.Items.Contains(TxtHead.Text) Then
            ' The values are positional, in the order head, group, type.
            executeUpdate("insert into acc_master values('" & Replace(TxtHead.Text, "'", "''") & "','" & Replace(CmbGroup.Text, "'", "''") & "','" & Replace(CmbType.Text, "'", "''") & "')")
            LstHead.Items.Add(TxtHead.Text)
            TxtHead.Text = ""
            CmbType.Text = ""
            ' A new group is added to the combo here, before the text is cleared below.
            If Not CmbGroup.Items.Contains(CmbGroup.Text) Then
                CmbGroup.Items.Add(CmbGroup.Text)
            End If
            CmbGroup.Text = ""
            TxtHead.Focus()
        Else
            MsgBox("Already existing head.", MsgBoxStyle.Information, "Save")
            TxtHead.Focus()
        End If
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If TxtHead.Text = AccData.LabFeesHead Or TxtHead.Text = AccData.PurchaseHead Then
            MsgBox("Can not Delete This Head", MsgBoxStyle.Information, "Save")
            Exit Sub
        End If

        If UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If

        If MsgBox("Do you want to delete ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Save") <> MsgBoxResult.Yes Then Exit Sub

        ' Deletion is matched by head name alone.
        executeUpdate("delete from acc_master where ahead='" & Replace(TxtHead.Text, "'", "''") & "'")
        LstHead.Items.Remove(TxtHead.Text)

        ' Clearing the head fires TextChanged, which disables Delete until another head is picked.
        TxtHead.Text = ""
        CmbType.Text = ""
        TxtHead.Focus()
    End Sub


End Class
