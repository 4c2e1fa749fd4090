Imports ODBCCLayer

''' <summary>
''' Editor of the master lists the billing window offers: the doctors (dr_tab, with a phone
''' number), the categories (categ_mas) and the name titles (listtab rows of lkey 'Title', kept in
''' lorder). setup chooses the list; without it the form edits the doctors.
''' </summary>
Public Class FrmDoctors
    Dim kind As String = "Doctor"
    ' The list's table, its name column and the condition that picks its rows.
    Dim tab As String = "dr_tab"
    Dim col As String = "drname"
    Dim cond As String = ""

    Public Sub setup(ByVal kind As String)
        Me.kind = kind
        Select Case kind
            Case "Category"
                tab = "categ_mas" : col = "categ_name" : cond = ""
                Me.Text = "Category List"
                Label6.Text = "Categories"
                Label8.Text = "Select Category"
                Label2.Text = "Category"
            Case "Title"
                tab = "listtab" : col = "litem" : cond = " and lkey='Title'"
                Me.Text = "Name Titles"
                Label6.Text = "Name Titles"
                Label8.Text = "Select Title"
                Label2.Text = "Title"
            Case Else
                Me.kind = "Doctor"
                tab = "dr_tab" : col = "drname" : cond = ""
        End Select
        ' Only a doctor has a second field, the phone number.
        Label4.Visible = (Me.kind = "Doctor")
        TxtPhone.Visible = (Me.kind = "Doctor")
    End Sub

    Private Sub fillNames()
        CLayer.fillList(LstName, "select " & col & " from " & tab & " where 1=1" & cond & " order by " & If(kind = "Title", "lorder", col))
    End Sub

    Private Sub FrmDoctors_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fillNames()
        New_click()
    End Sub

    Sub New_click()
        TxtName.Text = ""
        TxtPhone.Text = ""
        BtnSave.Text = "Add"
        BtnDel.Enabled = False
        TxtName.Focus()
    End Sub

    Private Sub LstName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstName.SelectedIndexChanged
        If LstName.SelectedIndex < 0 Then Exit Sub
        TxtName.Text = LstName.Text
        If kind = "Doctor" Then
            Dim v As Object = CLayer.getValue("select drphone from dr_tab where drname=?", LstName.Text)
            TxtPhone.Text = If(v Is Nothing, "", v.ToString)
        End If
        ' Set after TxtName, whose change handler turns the form back to Add. Only a doctor has a
        ' field left to edit, the phone.
        If kind = "Doctor" Then BtnSave.Text = "Edit"
        BtnDel.Enabled = True
    End Sub

    Private Sub TxtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtName.TextChanged
        BtnSave.Text = "Add"
        BtnDel.Enabled = False
    End Sub

    ''' <summary>
    ''' "Add" stores a new name; "Edit" stores the phone of the doctor chosen in the list. A blank
    ''' phone is stored as "-".
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If TxtName.Text.Trim = "" Then
            MsgBox("Enter the " & Label2.Text.ToLower, MsgBoxStyle.Exclamation, "Save")
            TxtName.Focus()
            Exit Sub
        End If
        If TxtPhone.Text.Trim = "" Then TxtPhone.Text = "-"
        Dim name As String = TxtName.Text.Trim
        If BtnSave.Text = "Add" Then
            If CLayer.check("select " & col & " from " & tab & " where " & col & "=?" & cond, name) Then
                MsgBox(name & " is already in the list", MsgBoxStyle.Exclamation, "Add")
                TxtName.Focus()
                Exit Sub
            End If
            Select Case kind
                Case "Doctor"
                    CLayer.executeUpdate("insert into dr_tab(drname,drphone) values(?,?)", name, TxtPhone.Text.Trim)
                Case "Category"
                    CLayer.executeUpdate("insert into categ_mas(categ_name) values(?)", name)
                Case "Title"
                    ' A new title goes to the end of the list.
                    Dim last As Object = CLayer.getValue("select max(lorder) from listtab where lkey='Title'")
                    CLayer.executeUpdate("insert into listtab(lkey,litem,lorder) values('Title',?,?)", name, Val(last) + 1)
            End Select
        Else
            CLayer.executeUpdate("update dr_tab set drphone=? where drname=?", TxtPhone.Text.Trim, name)
        End If
        fillNames()
        New_click()
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If LstName.SelectedIndex < 0 Then Exit Sub
        If MsgBox("Do you want to delete " & LstName.Text & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete") = MsgBoxResult.Yes Then
            CLayer.executeUpdate("delete from " & tab & " where " & col & "=?" & cond, LstName.Text)
            fillNames()
            New_click()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        New_click()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Close()
    End Sub
End Class
