' Shows patient records from a date window in a grid and lets the user pick one by keyboard or
' buttons. On load, and again on each text change, it builds a SELECT over the patients table,
' runs it through CLayer.getDataTable, binds the result to the grid and shows the row count. The
' combo's index decides which column the search text is matched against. Enter moves focus from
' the first date picker to the second, then to the combo and the text box. Enter or the first
' button then stores the current row's values in data1 and data2 before closing, while Escape or
' the second button clears them.
Imports ODBCCLayer

Public Class FrmSearchBill
    Public sql, data1, data2 As String

    Private Sub FrmSearchBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dtp2.Value = Date.Today
        ' The start picker defaults to ten days before today, so the first list covers that span.
        Dtp1.Value = DateAdd(DateInterval.Day, -10, Dtp2.Value)
        CmbSearchOn.SelectedIndex = 0
        Tb2.Focus()

        ' det joins the formatted rdate, the text ' Dr.' and dname into one display column. Rows
        ' come newest first, with refno breaking ties.
        Dim selectList As String = "refno,pname,paddr,format(rdate,'dd-MMM-yyyy')+' Dr.'+ dname as det, pid"
        Dim dt As DataTable
        Dim strOrderBy As String = "order by rdate desc, refno desc"
        With Tb2
            .Text = ""
        End With
        Lb2.Text = "Search On Mobile No"
        ' The upper bound is the day after the end picker, compared with < rather than <=, so rows
        ' stamped at any time on the end day still match. The dates go in as #-delimited literals.
        Dim strSQL As String = "select " & selectList & " from patients where rdate >= #" + Format(Dtp1.Value, "dd-MMM-yyyy") + "# and rdate < #" + Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") + "# " & strOrderBy
        dt = CLayer.getDataTable(strSQL)
        Dgv1.DataSource = dt
        If dt IsNot Nothing Then LabMsg.Text = dt.Rows.Count & " Rows Found"
    End Sub

    Private Sub Tb2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tb2.KeyDown
        If e.KeyCode = Keys.Down Then
            ' Down arrow moves focus to the grid only when the bound table has rows; otherwise
            ' focus stays in the text box.
            Dim dt As DataTable = CType(Dgv1.DataSource(), DataTable)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                Dgv1.Focus()
            End If
        End If
    End Sub

    Private Sub Tb2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb2.TextChanged
        Dim selectList As String = "refno,pname,paddr,format(rdate,'dd-MMM-yyyy')+' Dr.'+ dname as det, pid"
        Dim dt As DataTable
        Dim strSQL As String
        Dim strOrderBy As String = "order by rdate desc, refno desc"
        ' The query is rerun on every keystroke. Index 0 matches against paddr, 1 against refno
        ' and 2 against pname, each as a contains match. A single quote is doubled, so text such
        ' as a'b becomes a''b and stays inside the literal. Case Else covers an index such as -1,
        ' when nothing is selected.
        Select Case CmbSearchOn.SelectedIndex
            Case 0
                Lb2.Text = "Search On Mobile No"
                strSQL = "select " & selectList & " from patients where rdate >= #" + Format(Dtp1.Value, "dd-MMM-yyyy") + "# and rdate < #" + Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") + "# and paddr like '%" & Tb2.Text.Replace("'", "''") & "%'" & strOrderBy
            Case 1
                Lb2.Text = "Search On Ref No"
                strSQL = "select " & selectList & " from patients where rdate >= #" + Format(Dtp1.Value, "dd-MMM-yyyy") + "# and rdate < #" + Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") + "# and refno like '%" & Tb2.Text.Replace("'", "''") & "%'" & strOrderBy
            Case 2
                Lb2.Text = "Search On Patient Name"
                strSQL = "select " & selectList & " from patients where rdate >= #" + Format(Dtp1.Value, "dd-MMM-yyyy") + "# and rdate < #" + Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") + "# and pname like '%" & Tb2.Text.Replace("'", "''") & "%'" & strOrderBy
            Case Else
                MsgBox("Error")
                Exit Sub
        End Select
        dt = CLayer.getDataTable(strSQL)
        Dgv1.DataSource = dt
        If dt IsNot Nothing Then LabMsg.Text = dt.Rows.Count & " Rows Found"
    End Sub

    Private Sub Tb2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb2.KeyPress
        ' The character codes 13 and 27 equal the Keys.Enter and Keys.Escape values, so this
        ' catches Enter and Escape typed in the box.
        If Asc(e.KeyChar) = Keys.Enter Then
            OKClick()
        ElseIf Asc(e.KeyChar) = Keys.Escape Then
            CancelClick()
        End If
    End Sub

    ''' <summary>
    ''' The form is closed whether or not a row is selected. Callers read data1 and data2
    ''' afterwards, and an empty string means no choice was made. (Closed, not disposed: Mono
    ''' leaves the other windows disabled when a modal form is disposed.)
    ''' </summary>
    Public Sub OKClick()
        If Dgv1.CurrentRow IsNot Nothing Then
            data1 = Dgv1.CurrentRow.Cells("refno").Value
            data2 = Dgv1.CurrentRow.Cells("patid").Value
            Me.Close()
        Else
            MsgBox("No rows selected")
            data1 = ""
            data2 = ""
        End If
        Me.Close()
    End Sub

    Public Sub CancelClick()
        data1 = ""
        data2 = ""
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OKClick()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CancelClick()
    End Sub

    Private Sub CmbSearchOn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSearchOn.SelectedIndexChanged
        ' Only the label changes here; the grid is refreshed on the next text change.
        Select Case CmbSearchOn.SelectedIndex
            Case 0
                Lb2.Text = "Search On Mobile No"
            Case 1
                Lb2.Text = "Search On Ref No"
            Case 2
                Lb2.Text = "Search On Patient Name"
        End Select
    End Sub

    Private Sub Dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            OKClick()
        End If
    End Sub

    ''' <summary>
    ''' Enter walks focus from one date picker to the next, then to the combo and the text box, so
    ''' the whole form can be driven without the mouse.
    ''' </summary>
    Private Sub Dtp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dtp1.KeyDown
        If e.KeyCode = Keys.Enter Then Dtp2.Focus()
    End Sub

    Private Sub Dtp2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dtp2.KeyDown
        If e.KeyCode = Keys.Enter Then CmbSearchOn.Focus()
    End Sub

    Private Sub CmbSearchOn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbSearchOn.KeyDown
        If e.KeyCode = Keys.Enter Then Tb2.Focus()
    End Sub
End Class
