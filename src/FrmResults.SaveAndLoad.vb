Imports ODBCCLayer

Partial Public Class FrmResults
    Inherits System.Windows.Forms.Form

    Private Sub FrmResults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Outside labs are listed by code, the value bill_det.col_lab keeps and FrmLabView filters
        ' on.
        CLayer.fillList(CmbLabName, "select lab_code from col_labs order by lab_code")
        load_res_set()
        ' A caller that filled the form before showing it sets flag. Otherwise the form opens
        ' empty, with the grid and report buttons off until a bill is found.
        If Not flag Then newClick()
    End Sub

#Region "RESULT GRID"
    ''' <summary>
    ''' Reloads the grid with the result rows (QTestResult) of the bill in TxtRefNo for the tests
    ''' selected in v1, in bill order and then item order. With no test selected the grid is
    ''' empty. The grid is bound to the DataTable itself, which the auto calculations edit and
    ''' Save writes back.
    ''' </summary>
    Public Sub fillGridR()
        Dim values As New List(Of Object)
        Dim marks As New List(Of String)
        values.Add(TxtRefNo.Text)
        For Each li As ListViewItem In v1.SelectedItems
            values.Add(li.SubItems(1).Text)
            marks.Add("?")
        Next
        ' in(NULL) matches nothing, so no selection gives an empty table with the same columns.
        If marks.Count = 0 Then
            values.Add(DBNull.Value)
            marks.Add("?")
        End If
        dtc1 = CLayer.getDataTable("select * from QTestResult where refno=? and iname in(" & String.Join(",", marks) & ") order by bslno,slno", values.ToArray())
        Dgv.DataSource = dtc1
    End Sub

    ''' <summary>
    ''' Opens the bill refno the way Enter in TxtRefNo does and selects the test iname, or every
    ''' test when iname is "". Callers use it on a new form before showing or printing it.
    ''' </summary>
    Public Sub fillGridR(ByVal refno As String, ByVal iname As String)
        TxtRefNo.Text = refno
        load_patient()
        For Each li As ListViewItem In v1.Items
            li.Selected = (iname = "" OrElse li.SubItems(1).Text = iname)
        Next
        fillGridR()
    End Sub

    ''' <summary>
    ''' The highlight flag a row is saved with. A Numeric result outside the normal range of its
    ''' item (hrange "from#to") is highlighted ("1"), one inside it is not ("0"). Any other row
    ''' keeps the flag it has (set by hand with Highlight Result), "0" when it has none.
    ''' </summary>
    Private Function highlightFlag(ByVal r As DataRow) As String
        Dim current As String = "0"
        If r("hflag") IsNot DBNull.Value Then current = r("hflag").ToString()
        If r("rtype").ToString() <> "Numeric" OrElse Not IsNumeric(r("tresult")) Then Return current
        Dim hr() As String = r("hrange").ToString().Split("#")
        If hr.Length < 2 OrElse Not IsNumeric(hr(0)) OrElse Not IsNumeric(hr(1)) Then Return current
        Dim x As Double = Val(r("tresult"))
        If x < Val(hr(0)) Or x > Val(hr(1)) Then Return "1"
        Return "0"
    End Function

    ''' <summary>
    ''' Writes one grid row back to its test_result row (found by rkey), with its highlight flag.
    ''' Inside beginTrans it runs on that transaction.
    ''' </summary>
    Private Sub saveResultRow(ByVal r As DataRow)
        r("hflag") = highlightFlag(r)
        CLayer.exeUpdate("update test_result set tresult=?, munit=?, nvalues=?, hflag=? where rkey=?", r("tresult"), r("munit"), r("nvalues"), r("hflag"), r("rkey"))
    End Sub

    ''' <summary>
    ''' The grid row being edited as its DataRow, after the edit in progress is written to it.
    ''' Nothing when the grid has no current row.
    ''' </summary>
    Private Function currentResultRow() As DataRow
        If Dgv.CurrentRow Is Nothing Then Return Nothing
        Dgv.EndEdit()
        BindingContext(Dgv.DataSource).EndCurrentEdit()
        Return CType(Dgv.CurrentRow.DataBoundItem, DataRowView).Row
    End Function
#End Region

#Region "SAVE, DELETE, NEW"
    ''' <summary>
    ''' Saves every row of the grid, then marks each shown test that has a result other than "-"
    ''' as done: its bill line gets the user and the time of entry, and the test list turns green.
    ''' A blank result stops the save at that row.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim d As DataTable = TryCast(Dgv.DataSource, DataTable)
        If d Is Nothing OrElse d.Rows.Count = 0 Then
            MsgBox("No results to save", MsgBoxStyle.Exclamation, "Save")
            Exit Sub
        End If
        If isCancelled() Then Exit Sub
        Dgv.EndEdit()
        BindingContext(d).EndCurrentEdit()
        For x As Integer = 0 To d.Rows.Count - 1
            If d.Rows(x)("tresult").ToString().Trim = "" Then
                MsgBox("Enter the result of " & d.Rows(x)("tname").ToString() & " (- for none)", MsgBoxStyle.Exclamation, "Save")
                Dgv.CurrentCell = Dgv("tresult", x)
                Dgv.Focus()
                Exit Sub
            End If
        Next

        Dim done As New List(Of String)
        CLayer.beginTrans()
        For Each r As DataRow In d.Rows
            saveResultRow(r)
            If r("tresult").ToString().Trim <> "-" AndAlso Not done.Contains(r("iname").ToString()) Then done.Add(r("iname").ToString())
        Next
        Dim savedAt As Date = Now
        For Each tn As String In done
            CLayer.exeUpdate("update bill_det set scode=?, rdate=? where billno=? and iname=?", CLayer.UserName, savedAt, TxtRefNo.Text, tn)
        Next
        CLayer.commitTrans()

        ' The list shows the new state the way loadPat colours it.
        For Each li As ListViewItem In v1.Items
            If done.Contains(li.SubItems(1).Text) Then
                li.BackColor = Color.LightGreen
                li.SubItems(2).Text = CLayer.UserName
                li.SubItems(3).Text = Format(savedAt, "dd-MMM-yy, hh:mm tt")
            End If
        Next
        showMessage("Results saved.")
    End Sub

    ''' <summary>
    ''' Writes the current grid row alone.
    ''' </summary>
    Private Sub BtnSaveRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveRow.Click
        Dim r As DataRow = currentResultRow()
        If r Is Nothing Then Exit Sub
        saveResultRow(r)
    End Sub

    ''' <summary>
    ''' Removes the current result item from this bill, after a confirmation.
    ''' </summary>
    Private Sub BtnDelRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelRow.Click
        If Dgv.CurrentRow Is Nothing Then Exit Sub
        If isCancelled() Then Exit Sub
        If MsgBox("Delete " & Dgv.CurrentRow.Cells("tname").Value.ToString() & " from this bill ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete") = MsgBoxResult.Yes Then
            CLayer.executeUpdate("delete from test_result where rkey=?", Dgv.CurrentRow.Cells("rkey").Value)
            fillGridR()
        End If
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        newClick()
        TxtRefNo.Text = ""
        TxtRefNo.Focus()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Removes the spaces around every result in the grid, so " -" counts as no result again.
    ''' Save writes them.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim d As DataTable = TryCast(Dgv.DataSource, DataTable)
        If d Is Nothing Then Exit Sub
        For Each r As DataRow In d.Rows
            If r("tresult") IsNot DBNull.Value Then r("tresult") = r("tresult").ToString().Trim
        Next
    End Sub
#End Region

#Region "REFERENCE NUMBER AND NOTES"
    ''' <summary>
    ''' A changed number no longer matches the bill on show, so the form is cleared for the new
    ''' entry. Loading a bill does not change the number.
    ''' </summary>
    Private Sub TxtRefNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRefNo.TextChanged
        newClick()
        dtc1.Rows.Clear()
    End Sub

    Private Sub TxtRefNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtRefNo.KeyPress
        ' KeyDown loads the bill on Enter; the key itself is dropped so the box does not beep.
        If Asc(e.KeyChar) = Keys.Enter Then e.Handled = True
    End Sub

    Private Sub TxtRefNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefNo.LostFocus
        ' The search hint shown on GotFocus.
        LabMsg.Visible = False
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        TxtNote.Visible = CheckBox1.Checked
        If TxtNote.Visible Then TxtNote.Focus()
    End Sub

    ''' <summary>
    ''' Enter saves the bill's note (patients.rnote) and closes the note box.
    ''' </summary>
    Private Sub TxtNote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            CLayer.executeUpdate("update patients set rnote=? where refno=?", TxtNote.Text, TxtRefNo.Text)
            LabPatNote.Text = TxtNote.Text
            CheckBox1.Checked = False
        End If
    End Sub
#End Region

#Region "ROW EDITORS"
    ''' <summary>
    ''' Marks the unit of the current row as repeated, or takes the mark off. The mark is what
    ''' Dgv_CurrentCellChanged looks for ("Repe") to tick the box.
    ''' </summary>
    Private Sub ChkRepeated_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkRepeated.CheckedChanged
        If Dgv.CurrentRow Is Nothing Then Exit Sub
        Dim u As String = Dgv.CurrentRow.Cells("munit").Value.ToString()
        If ChkRepeated.Checked And Not u.Contains("Repe") Then
            u = (u & " (Repeated)").Trim
        ElseIf Not ChkRepeated.Checked And u.Contains("(Repeated)") Then
            u = u.Replace("(Repeated)", "").Trim
        Else
            Exit Sub
        End If
        Dgv.CurrentRow.Cells("munit").Value = u
        TxtUnit.Text = u
    End Sub

    ''' <summary>
    ''' What the user types in a row editor goes to the current grid row; Save writes it. The
    ''' editors are also filled from the row when it becomes current, which is not typing, hence
    ''' the focus test.
    ''' </summary>
    Private Sub RowEditor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbResult.TextChanged, TxtUnit.TextChanged, TxtNValue.TextChanged
        Dim box As Control = sender
        If Not box.Focused OrElse Dgv.CurrentRow Is Nothing Then Exit Sub
        If box Is CmbResult Then
            Dgv.CurrentRow.Cells("tresult").Value = CmbResult.Text
        ElseIf box Is TxtUnit Then
            Dgv.CurrentRow.Cells("munit").Value = TxtUnit.Text
        Else
            Dgv.CurrentRow.Cells("nvalues").Value = TxtNValue.Text
        End If
    End Sub

    Private Sub CmbResult_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbResult.KeyPress
        ' Enter takes the chosen result into the row and goes back to the grid.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            If Dgv.CurrentRow IsNot Nothing Then Dgv.CurrentRow.Cells("tresult").Value = CmbResult.Text
            PanelPResult.Visible = False
            Dgv.Focus()
        End If
    End Sub

    ''' <summary>
    ''' In the Edit Results panel, Escape closes the panel as X does, and Enter in the unit box
    ''' moves on to the normal value. Result and normal value are multi-line, so Enter stays a new
    ''' line there.
    ''' </summary>
    Private Sub PanelEditor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtResult.KeyPress, TxtUnit.KeyPress, TxtNValue.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then
            e.Handled = True
            Button13.PerformClick()
        ElseIf Asc(e.KeyChar) = Keys.Enter AndAlso sender Is TxtUnit Then
            e.Handled = True
            TxtNValue.Focus()
        End If
    End Sub
#End Region

#Region "REPORT"
    ''' <summary>
    ''' Previews the bill's entered results in the layout chosen with ChkEco and ChkMiddle. With
    ''' "Print Only Selected Tests" ticked, only the tests ticked in the list are printed.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        load_res_set()
        If ChkAllTest.Checked AndAlso v1.CheckedItems.Count > 0 Then
            Dim names As New List(Of String)
            For Each li As ListViewItem In v1.CheckedItems
                names.Add("'" & li.SubItems(1).Text.Replace("'", "''") & "'")
            Next
            preview(String.Join(",", names))
        Else
            preview()
        End If
    End Sub

    ''' <summary>
    ''' Exports the result report of the bill to a file chosen in the save dialog, after the same
    ''' payment rule as the preview (datatable due_report_print).
    ''' </summary>
    Private Sub BTnToPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTnToPDF.Click
        Dim t As Object = CLayer.getValue("select datavalue from datatable where datakey='due_report_print'")
        Dim drp As String = "0"
        If t IsNot Nothing Then drp = t.ToString()
        If Val(LabTotal.Text) > Val(TxtPAid.Text) Then
            If drp = "1" Then
                MsgBox("Payment not complete. Can not genereate report...!", MsgBoxStyle.Exclamation, "Account")
                Exit Sub
            ElseIf MsgBox("Payment not complete" & vbNewLine & "Do you want to continue ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Report") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' exportToPDF binds the report to dt.
        dt = CLayer.getDataTable("select * from QTestResult where refno=? and ltrim(tresult)<>'-' order by bslno,icateg,iname,slno", TxtRefNo.Text)
        If dt.Rows.Count = 0 Then
            MsgBox("Nothing to print ....", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim fname As String = exportToPDF()
        If fname Is Nothing Then Exit Sub
        If fname = "ERR" Then
            MsgBox("Faile to export due to some error.", MsgBoxStyle.Critical, "Export to PDF")
        ElseIf fname = "LOCK" Then
            MsgBox("PDF file already exist and currently open.Failed to overwrite", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Report saved to " & fname, MsgBoxStyle.Information, "Export to PDF")
        End If
    End Sub

    ''' <summary>
    ''' Prints PDoc on the printer chosen in the print dialog.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PrintDialog1.Document = PDoc
        If PrintDialog1.ShowDialog() = DialogResult.OK Then PDoc.Print()
    End Sub

    ''' <summary>
    ''' A print run starts on page 1 at the first row, with the fonts and pen of the page and the
    ''' footer settings read again.
    ''' </summary>
    Private Sub PDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PDoc.BeginPrint
        pageNo = 1
        rowCount = 0
        load_res_set()
        f = New Font("Arial", 10)
        hf = New Font("Arial", 12, FontStyle.Bold)
        gf = New Font("Arial", 10, FontStyle.Bold)
        p = New Pen(Color.Black)
    End Sub
#End Region

    ''' <summary>
    ''' Opens a web address in the browser.
    ''' </summary>
    Private Shared Sub openLink(ByVal url As String)
        ' Mono's shell execute finds xdg-open for an address and then gives up, so on Unix the
        ' address goes to xdg-open itself, quoted because names in it may hold spaces.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", """" & url & """")
        Else
            System.Diagnostics.Process.Start(url)
        End If
    End Sub

End Class
