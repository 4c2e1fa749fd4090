Imports ODBCCLayer.CLayer

''' <summary>
''' The master of the tests a bill can hold (test_mas) and, through FrmTestItemss, of each test's
''' result parameters (test_report, toutputs).
''' </summary>
Public Class FrmTestBillItems

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Dispose()
    End Sub

    Private Sub FrmTestBillItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fillList(LstIName, "select iname from test_mas order by iname")
        fillCombos()
        New_click()
    End Sub

    ''' <summary>
    ''' Offers the categories and departments already in use; a new one can be typed in the box.
    ''' </summary>
    Private Sub fillCombos()
        For Each r As DataRow In getDataTable("select distinct icateg from test_mas order by icateg").Rows
            If Not CmbCateg.Items.Contains(r(0).ToString) Then CmbCateg.Items.Add(r(0).ToString)
        Next
        For Each r As DataRow In getDataTable("select distinct idept from test_mas order by idept").Rows
            If Not CmbDept.Items.Contains(r(0).ToString) Then CmbDept.Items.Add(r(0).ToString)
        Next
    End Sub

    Sub New_click()
        TxtIName.Text = ""
        CmbCateg.Text = ""
        CmbDept.Text = ""
        TxtCode.Text = ""
        TxtCost.Text = ""
        TxtRate.Text = ""
        TxtRate1.Text = ""
        TxtRate2.Text = ""
        TxtRate3.Text = ""
        TxtMemo.Text = ""
        BtnSave.Text = "Add"
        BtnDel.Enabled = False
        TxtIName.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        LstIName.SelectedIndex = -1
        New_click()
    End Sub

    Private Sub LstIName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstIName.SelectedIndexChanged
        Dim dr As DataRow = getDataRow("select * from test_mas where iname=?", LstIName.Text)
        If dr Is Nothing Then Exit Sub
        TxtIName.Text = dr("iname").ToString
        CmbCateg.Text = dr("icateg").ToString
        CmbDept.Text = dr("idept").ToString
        TxtCode.Text = dr("icode").ToString
        TxtCost.Text = dr("icost").ToString
        TxtRate.Text = dr("irate").ToString
        TxtRate1.Text = dr("irate_1").ToString
        TxtRate2.Text = dr("irate_2").ToString
        TxtRate3.Text = dr("irate_3").ToString
        TxtMemo.Text = dr("test_memo").ToString
        ' Set after TxtIName.Text, whose TextChanged turns the form back to Add mode.
        BtnSave.Text = "Edit"
        BtnDel.Enabled = True
        GrpItems.Enabled = True
        fillItems()
    End Sub

    ''' <summary>
    ''' A changed name is a new test: the form drops back to Add mode, and parameters can be given
    ''' only to a stored test.
    ''' </summary>
    Private Sub TxtIName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtIName.TextChanged
        BtnSave.Text = "Add"
        BtnDel.Enabled = False
        GrpItems.Enabled = False
        DgvItems.DataSource = Nothing
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If TxtIName.Text.Trim = "" Then
            MsgBox("Enter a test name", MsgBoxStyle.Exclamation, "Save")
            TxtIName.Focus()
            Exit Sub
        End If
        If CmbDept.Text.Trim = "" Then
            MsgBox("Enter or select a department", MsgBoxStyle.Exclamation, "Save")
            CmbDept.Focus()
            Exit Sub
        End If
        If Not IsNumeric(TxtRate.Text) Then
            MsgBox("Enter a valid rate", MsgBoxStyle.Exclamation, "Save")
            TxtRate.Focus()
            Exit Sub
        End If
        ' Billing reads every rate, the cost and the code as they are, so none is left empty: a
        ' scheme without its own rate takes the rate, a blank cost is 0, a blank category or code
        ' is "-".
        For Each t As TextBox In New TextBox() {TxtRate1, TxtRate2, TxtRate3}
            If t.Text.Trim = "" Then t.Text = TxtRate.Text
        Next
        If TxtCost.Text.Trim = "" Then TxtCost.Text = "0"
        If CmbCateg.Text.Trim = "" Then CmbCateg.Text = "-"
        If TxtCode.Text.Trim = "" Then TxtCode.Text = "-"
        For Each t As TextBox In New TextBox() {TxtRate1, TxtRate2, TxtRate3, TxtCost}
            If Not IsNumeric(t.Text) Then
                MsgBox("Enter a valid amount", MsgBoxStyle.Exclamation, "Save")
                t.Focus()
                Exit Sub
            End If
        Next

        If BtnSave.Text = "Add" Then
            Dim name As String = TxtIName.Text.Trim
            If check("select iname from test_mas where iname=?", name) Then
                MsgBox("The same test exist", MsgBoxStyle.Exclamation, "Add")
                TxtIName.Focus()
                Exit Sub
            End If
            If MsgBox("Do you want to save new test ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Add") = MsgBoxResult.Yes Then
                executeUpdate("insert into test_mas(iname,icateg,idept,irate,irate_1,irate_2,irate_3,icost,icode,test_memo) values(?,?,?,?,?,?,?,?,?,?)",
                              name, CmbCateg.Text.Trim, CmbDept.Text.Trim, CDbl(TxtRate.Text), CDbl(TxtRate1.Text), CDbl(TxtRate2.Text), CDbl(TxtRate3.Text), CDbl(TxtCost.Text), TxtCode.Text.Trim, TxtMemo.Text)
                fillList(LstIName, "select iname from test_mas order by iname")
                fillCombos()
                ' Selecting the new test shows it in Edit mode, ready for its parameters.
                LstIName.SelectedItem = name
            End If
        Else
            If MsgBox("Do you want to save changes in test details ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Edit") = MsgBoxResult.Yes Then
                executeUpdate("update test_mas set icateg=?,idept=?,irate=?,irate_1=?,irate_2=?,irate_3=?,icost=?,icode=?,test_memo=? where iname=?",
                              CmbCateg.Text.Trim, CmbDept.Text.Trim, CDbl(TxtRate.Text), CDbl(TxtRate1.Text), CDbl(TxtRate2.Text), CDbl(TxtRate3.Text), CDbl(TxtCost.Text), TxtCode.Text.Trim, TxtMemo.Text, TxtIName.Text)
                ' The parameters carry the test's group heading and department (FrmTestItemss
                ' copies them in), so they follow the test.
                executeUpdate("update test_report set icateg=?,idept=? where iname=?", CmbCateg.Text.Trim, CmbDept.Text.Trim, TxtIName.Text)
                fillCombos()
            End If
        End If
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        ' Billed results are read through their parameters, so a test whose parameters hold
        ' results stays.
        If check("select rkey from test_result where tcode in (select tcode from test_report where iname=?)", TxtIName.Text) Then
            MsgBox("This test has results in bills and can not be deleted", MsgBoxStyle.Exclamation, "Delete")
            Exit Sub
        End If
        If MsgBox("Do you want to delete the test and its parameters ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete") = MsgBoxResult.Yes Then
            Dim name As String = TxtIName.Text
            executeUpdate("delete from toutputs where tcode in (select tcode from test_report where iname=?)", name)
            executeUpdate("delete from test_report where iname=?", name)
            executeUpdate("delete from test_mas where iname=?", name)
            LstIName.Items.Remove(name)
            New_click()
        End If
    End Sub

#Region "Parameters"
    ''' <summary>
    ''' The parameters of the shown test, in report order.
    ''' </summary>
    Private Sub fillItems()
        DgvItems.DataSource = getDataTable("select tcode,slno,ttype,tname,rtype,nunit,nvalue from test_report where iname=? order by slno,tcode", TxtIName.Text)
        DgvItems.Columns("tcode").Visible = False
        DgvItems.Columns("slno").HeaderText = "Sl.No."
        DgvItems.Columns("ttype").HeaderText = "Item Type"
        DgvItems.Columns("tname").HeaderText = "Test Name"
        DgvItems.Columns("rtype").HeaderText = "Result Type"
        DgvItems.Columns("nunit").HeaderText = "Units"
        DgvItems.Columns("nvalue").HeaderText = "Normal Values"
    End Sub

    ''' <summary>
    ''' The parameter editor for the shown test: it stores the billing name, group heading and
    ''' department from its labels.
    ''' </summary>
    Private Function itemForm() As FrmTestItemss
        Dim f As New FrmTestItemss
        f.LabIName.Text = TxtIName.Text
        f.LabICateg.Text = CmbCateg.Text
        f.LabIDept.Text = CmbDept.Text
        Return f
    End Function

    Private Function selectedTCode() As Object
        If DgvItems.CurrentRow Is Nothing Then
            MsgBox("Select a parameter", MsgBoxStyle.Exclamation, "Parameters")
            Return Nothing
        End If
        Return DgvItems.CurrentRow.Cells("tcode").Value
    End Function

    ''' <summary>
    ''' Shows the parameter editor beside this window, and the parameters again once it is gone. It
    ''' is no dialog: it closes itself with Dispose, and Mono leaves the windows behind a modal form
    ''' disabled when it is disposed.
    ''' </summary>
    Private Sub showItemForm(ByVal f As FrmTestItemss)
        AddHandler f.Disposed, Sub()
                                   If Not IsDisposed Then fillItems()
                               End Sub
        f.MdiParent = Me.MdiParent
        f.Show()
    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim f As FrmTestItemss = itemForm()
        ' FrmTestItemss adds a new line only while its OK button reads "Add"; it stays open for the
        ' next one until it is closed.
        f.BtnOK.Text = "Add"
        f.newEntry()
        showItemForm(f)
    End Sub

    Private Sub BtnEditItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditItem.Click
        Dim tcode As Object = selectedTCode()
        If tcode Is Nothing Then Exit Sub
        Dim f As FrmTestItemss = itemForm()
        f.find(tcode.ToString)
        showItemForm(f)
    End Sub

    Private Sub BtnDelItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelItem.Click
        Dim tcode As Object = selectedTCode()
        If tcode Is Nothing Then Exit Sub
        If check("select rkey from test_result where tcode=?", tcode) Then
            MsgBox("This parameter has results in bills and can not be deleted", MsgBoxStyle.Exclamation, "Delete")
            Exit Sub
        End If
        If MsgBox("Do you want to delete this parameter ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete") = MsgBoxResult.Yes Then
            executeUpdate("delete from toutputs where tcode=?", tcode)
            executeUpdate("delete from test_report where tcode=?", tcode)
            fillItems()
        End If
    End Sub
#End Region
End Class
