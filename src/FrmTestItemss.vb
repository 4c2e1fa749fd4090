' Adds and edits one test item row in test_report together with its output values in toutputs.
' BtnOK validates the inputs for the chosen result type and then calls saveData when its caption
' is "Add", or editData otherwise. find switches the form to edit mode and keeps the row's tcode
' in Me.Tag, which editData and BtnDel put into their SQL. Numeric ranges are stored as "from#to",
' or "-" when unused. newEntry resets the form after each insert and proposes the next serial
' number within the item shown in LabIName.
Imports ODBCCLayer.CLayer
Public Class FrmTestItemss
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL string literal, for
    ''' example it's becomes it''s. Form text is passed through it before being concatenated into
    ''' the insert, update, select and delete statements.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(CStr(value), "'", "''")
    End Function

    ''' <summary>
    ''' Closes the form without saving, so any unsaved changes on screen are dropped.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Result-type checks run first, then the name and sub head checks. The first failure shows a
    ''' message, moves focus to the offending field and stops, so saveData or editData only run once
    ''' every check has passed.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' A List result needs at least two outputs, so a list holding one entry is rejected and
        ' the list group is shown again so more can be added.
        If CmbResultType.Text = "List" Then
            If LstOp.Items.Count <= 1 Then
                MsgBox("Atleast two items to be added", MsgBoxStyle.Exclamation, "Save")
                GrpList.Visible = True
                TxtOp.Focus()
                Exit Sub
            End If
        ElseIf CmbResultType.Text = "Numeric" Then
            ' Both ends must be present and numeric, and From must be strictly below To. From 10
            ' with To 5 fails, and so does 5 with 5, because of the >= comparison.
            If ChkAllowedRange.Checked Then
                If TxtAllowedFrom.Text.Trim = "" Then
                    MsgBox("Enter Start value for allowed range", MsgBoxStyle.Exclamation, "Save")
                    TxtAllowedFrom.Focus()
                    Exit Sub
                ElseIf Not IsNumeric(TxtAllowedFrom.Text.Trim) Then
                    MsgBox("Enter a valid Start value for allowed range", MsgBoxStyle.Exclamation, "Save")
                    TxtAllowedFrom.Focus()
                    Exit Sub
                ElseIf TxtAllowedTo.Text.Trim = "" Then
                    MsgBox("Enter End value for allowed range", MsgBoxStyle.Exclamation, "Save")
                    TxtAllowedTo.Focus()
                    Exit Sub
                ElseIf Not IsNumeric(TxtAllowedTo.Text.Trim) Then
                    MsgBox("Enter a valid End value for allowed range", MsgBoxStyle.Exclamation, "Save")
                    TxtAllowedTo.Focus()
                    Exit Sub
                ElseIf Val(TxtAllowedFrom.Text) >= Val(TxtAllowedTo.Text) Then
                    MsgBox("Start value should be less than End value for allowed range", MsgBoxStyle.Exclamation, "Save")
                    TxtAllowedFrom.Focus()
                    Exit Sub
                End If
            End If
            ' The highlight range is checked the same way as the allowed range and independently
            ' of it.
            If ChkHighlight.Checked Then
                If TxtHighFrom.Text.Trim = "" Then
                    MsgBox("Enter Start value for normal range to highlight", MsgBoxStyle.Exclamation, "Save")
                    TxtHighFrom.Focus()
                    Exit Sub
                ElseIf Not IsNumeric(TxtHighFrom.Text.Trim) Then
                    MsgBox("Enter a valid Start value for normal range to highlight", MsgBoxStyle.Exclamation, "Save")
                    TxtHighFrom.Focus()
                    Exit Sub
                ElseIf TxtHighTo.Text.Trim = "" Then
                    MsgBox("Enter End value for normal range to highlight", MsgBoxStyle.Exclamation, "Save")
                    TxtHighTo.Focus()
                    Exit Sub
                ElseIf Not IsNumeric(TxtHighTo.Text.Trim) Then
                    MsgBox("Enter a valid End value for normal range to highlight", MsgBoxStyle.Exclamation, "Save")
                    TxtHighTo.Focus()
                    Exit Sub
                ElseIf Val(TxtHighFrom.Text) >= Val(TxtHighTo.Text) Then
                    MsgBox("Start value should be less than End value for high light range", MsgBoxStyle.Exclamation, "Save")
                    TxtHighFrom.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' A Page Break row may be saved without a test name, but every row needs a sub head.
        If TxtTName.Text = "" And CmbTType.Text <> "Page Break" Then
            MsgBox("Enter a test name", MsgBoxStyle.Exclamation, "Save")
            TxtTName.Focus()
        ElseIf CmbTType.Text.Trim = "" Then
            MsgBox("Enter or select a sub head ", MsgBoxStyle.Exclamation, "Save")
            CmbTType.Focus()
        Else
            ' Empty note, normal value and unit fields are replaced by a single space, so these
            ' columns are stored as " " rather than as empty text.
            If TxtINote.Text.Trim = "" Then TxtINote.Text = " "
            If TxtNValue.Text.Trim = "" Then TxtNValue.Text = " "
            If TxtUnit.Text.Trim = "" Then TxtUnit.Text = " "
            ' The button caption selects the mode: find sets it to "Edit", and any caption other
            ' than "Add" leads to an update.
            If BtnOK.Text = "Add" Then
                saveData()
            Else
                editData()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears the per-test fields for the next entry. LabIName, LabICateg and LabIDept are left
    ''' untouched, so the next test goes under the same item.
    ''' </summary>
    Sub newEntry()
        TxtTName.Text = ""
        GrpList.Visible = False
        TxtINote.Text = ""
        TxtNValue.Text = ""
        TxtUnit.Text = ""
        CmbTType.Text = "Test Item"
        CmbResultType.Text = "Text"
        LstOp.Items.Clear()
        TxtOp.Text = ""
        Dim sl As Object
        ' The next serial number is the item's largest slno plus one. For example, a maximum of 7
        ' gives 8. When the item has no rows yet, the query yields DBNull and numbering starts at
        ' 1.
        sl = getValue("select max(slno) from test_report where iname='" & SqlText(LabIName.Text) & "'")
        If sl Is DBNull.Value Then
            TxtSlNo.Text = "1"
        Else
            Dim s As Integer
            s = Val(sl)
            TxtSlNo.Text = s + 1
        End If
        TxtTName.Focus()
    End Sub
    ''' <summary>
    ''' Loads the test_report row with the given tcode and puts the form into edit mode. The tcode
    ''' stored in Me.Tag is reused later by editData and BtnDel. If no row matches, the fields keep
    ''' their current values, but the output list is still filled.
    ''' </summary>
    Sub find(ByVal tcode As String)
        BtnOK.Text = "Edit"
        Me.Tag = tcode
        Me.Text = "Edit " & tcode
        Dim dtb As DataTable, drw As DataRow
        dtb = getDataTable("select * from test_report where tcode=" & tcode)
        If dtb.Rows.Count > 0 Then
            drw = dtb.Rows(0)
            CmbTType.Text = drw("ttype")
            TxtTName.Text = drw("tname")
            LabIName.Text = drw("iname")
            TxtSlNo.Text = drw("slno")
            TxtNValue.Text = drw("nvalue")
            TxtUnit.Text = drw("nunit")
            CmbResultType.Text = drw("rtype")
            TxtINote.Text = drw("tnote")
            ' Ranges are stored as "from#to", so "5#10" fills From with 5 and To with 10. A value
            ' without a '#' leaves ls with one element, ls(1) throws, and the check box is cleared
            ' again.
            If drw("rtype") = "Numeric" Then
                If drw("rrange") <> "-" Then
                    ChkAllowedRange.Checked = True
                    Try
                        Dim ls() As String = drw("rrange").ToString.Split("#"c)
                        TxtAllowedFrom.Text = ls(0)
                        TxtAllowedTo.Text = ls(1)
                    Catch ex As Exception
                        ChkAllowedRange.Checked = False
                    End Try
                End If
                If drw("hrange") <> "-" Then
                    ChkHighlight.Checked = True
                    Try
                        Dim ls() As String = drw("hrange").ToString.Split("#"c)
                        TxtHighFrom.Text = ls(0)
                        TxtHighTo.Text = ls(1)
                    Catch ex As Exception
                        ChkHighlight.Checked = False
                    End Try
                End If
            End If
        End If
        ' The output values are loaded in alphabetical order of their text, not in the order they
        ' were added.
        fillList(LstOp, "select toutput from toutputs where tcode=" & tcode & " order by toutput")
    End Sub

    ''' <summary>
    ''' Only a Numeric result stores ranges, built from the checked boxes. Every other result type
    ''' stores "-" for both ranges.
    ''' </summary>
    Sub saveData()
        Dim highlightRange, allowedRange As String
        If CmbResultType.Text = "List" Then
            highlightRange = "-"
            allowedRange = "-"
        ElseIf CmbResultType.Text = "Text" Then
            highlightRange = "-"
            allowedRange = "-"
        ElseIf CmbResultType.Text = "Numeric" Then
            If ChkAllowedRange.Checked Then
                allowedRange = TxtAllowedFrom.Text & "#" & TxtAllowedTo.Text
            Else
                allowedRange = "-"
            End If
            If ChkHighlight.Checked Then
                highlightRange = TxtHighFrom.Text & "#" & TxtHighTo.Text
            Else
                highlightRange = "-"
            End If
        Else
            highlightRange = "-"
            allowedRange = "-"
        End If
        ' Answering No writes nothing, and the form keeps its contents.
        If MsgBox("Do you want to save new test details ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save") = MsgBoxResult.Yes Then
            Try
                executeUpdate("insert into test_report(tname,slno,icateg,iname,nvalue,nunit,tnote,ttype,idept,rtype,hrange,rrange)values('" & SqlText(TxtTName.Text) & "'," & Val(TxtSlNo.Text) & ",'" & SqlText(LabICateg.Text) & "','" & SqlText(LabIName.Text) & "','" & SqlText(TxtNValue.Text) & "','" & SqlText(TxtUnit.Text) & "','" & SqlText(TxtINote.Text) & "','" & SqlText(CmbTType.Text) & "','" & SqlText(LabIDept.Text) & "','" & SqlText(CmbResultType.Text) & "','" & SqlText(highlightRange) & "','" & SqlText(allowedRange) & "')")
                Dim t, c As Integer
                ' The new row's tcode is read back as the largest tcode in the table, and the
                ' output rows are linked to that number.
                t = getValue("select max(tcode) from test_report")
                For c = 0 To LstOp.Items.Count - 1
                    executeUpdate("insert into toutputs values('" & t & "','" & SqlText(LstOp.Items(c)) & "')")
                Next c
                ' After a successful insert the form stays open and is reset for another test
                ' under the same item.
                newEntry()
            Catch ex As OleDb.OleDbException
                ' This one error code is reported as a duplicate test. Any other OleDb error shows
                ' its code followed by its message.
                If ex.ErrorCode = -2147467259 Then
                    MsgBox("The same test exist", MsgBoxStyle.Exclamation, "Save")
                Else
                    MsgBox(ex.ErrorCode & ex.Message)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Updates the row whose tcode is held in Me.Tag. Only the columns named in the statement
    ''' change, so iname, icateg and idept keep their stored values.
    ''' </summary>
    Sub editData()
        Dim highlightRange, allowedRange As String
        If CmbResultType.Text = "List" Then
            highlightRange = "-"
            allowedRange = "-"
        ElseIf CmbResultType.Text = "Text" Then
            highlightRange = "-"
            allowedRange = "-"
        ElseIf CmbResultType.Text = "Numeric" Then
            If ChkAllowedRange.Checked Then
                allowedRange = TxtAllowedFrom.Text & "#" & TxtAllowedTo.Text
            Else
                allowedRange = "-"
            End If
            If ChkHighlight.Checked Then
                highlightRange = TxtHighFrom.Text & "#" & TxtHighTo.Text
            Else
                highlightRange = "-"
            End If
        Else
            highlightRange = "-"
            allowedRange = "-"
        End If
        If MsgBox("Do you want to save changes in result details ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save") = MsgBoxResult.Yes Then
            Try
                executeUpdate("update test_report set slno='" & Val(TxtSlNo.Text) & "',tname='" & SqlText(TxtTName.Text) & "',nvalue='" & SqlText(TxtNValue.Text) & "',nunit='" & SqlText(TxtUnit.Text) & "',tnote='" & SqlText(TxtINote.Text) & "',ttype='" & SqlText(CmbTType.Text.Trim) & "',rtype='" & SqlText(CmbResultType.Text) & "',rrange='" & SqlText(allowedRange) & "',hrange='" & SqlText(highlightRange) & "' where tcode=" & Me.Tag)
                ' Numeric and Multiline results keep no output values, so all of the test's
                ' outputs are deleted and the form stays open. Text and List results have their
                ' outputs replaced by the current list, after which the form closes. Any other
                ' result type updates only the main row.
                If CmbResultType.Text = "Numeric" Or CmbResultType.Text = "Multiline" Then
                    executeUpdate("delete from toutputs where tcode=" & Me.Tag)
                    LstOp.Items.Clear()
                ElseIf CmbResultType.Text = "Text" Or CmbResultType.Text = "List" Then
                    executeUpdate("delete from toutputs where tcode=" & Me.Tag)
                    Dim c As Integer
                    For c = 0 To LstOp.Items.Count - 1
                        executeUpdate("insert into toutputs values('" & Me.Tag & "','" & SqlText(LstOp.Items(c)) & "')")
                    Next c
                    Me.Dispose()
                End If
            Catch ex As OleDb.OleDbException
                If ex.ErrorCode = -2147467259 Then
                    MsgBox("The same test exist", MsgBoxStyle.Exclamation, "Save")
                    TxtTName.Focus()
                Else
                    MsgBox(ex.ErrorCode & ex.Message)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub FrmTestItemss_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' "Test Item" enables both the name and Panel1. "Page Break" disables both, which matches
    ''' BtnOK allowing an empty name for it. Any other sub head keeps the name editable but disables
    ''' Panel1.
    ''' </summary>
    Private Sub CmbTType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTType.SelectedIndexChanged
        If CmbTType.Text = "Test Item" Then
            Panel1.Enabled = True
            TxtTName.Enabled = True
        Else
            If CmbTType.Text = "Page Break" Then
                Panel1.Enabled = False
                TxtTName.Enabled = False
            Else
                Panel1.Enabled = False
                TxtTName.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' An output can only be added once a test name is entered. The text is added untrimmed, and
    ''' the same text can be added more than once.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        If TxtTName.Text.Trim = "" Then
            MsgBox("Enter a test name", MsgBoxStyle.Exclamation, "Save")
            TxtTName.Focus()
        ElseIf TxtOp.Text.Trim = "" Then
            MsgBox("Enter a Output Text", MsgBoxStyle.Exclamation, "Save")
            TxtOp.Focus()
        Else
            LstOp.Items.Add(TxtOp.Text)
            TxtOp.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Deletion hits the database immediately, without waiting for BtnOK, and removes every
    ''' toutputs row of this tcode that has the selected text.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If LstOp.SelectedIndex >= 0 Then
            executeUpdate("delete from toutputs where tcode=" & Me.Tag & " and toutput='" & SqlText(LstOp.Text) & "'")
            LstOp.Items.RemoveAt(LstOp.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Numeric shows the range group in the list group's place. Multiline only disables Panel1 and
    ''' leaves both groups as they were. Text and List show the list group, with a caption that
    ''' depends on which of the two is selected.
    ''' </summary>
    Private Sub CmbResultType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbResultType.SelectedIndexChanged
        If CmbResultType.Text = "Numeric" Then
            Panel1.Enabled = True
            GrpList.Visible = False
            GrpRange.Visible = True
            GrpRange.Left = GrpList.Left
        Else
            If CmbResultType.Text = "Multiline" Then
                Panel1.Enabled = False
            Else
                Panel1.Enabled = True
                GrpList.Visible = True
                GrpRange.Visible = False
                GrpRange.Left = GrpList.Left
                If CmbResultType.Text = "List" Then
                    GrpList.Text = "List of Reuslt Values"
                Else
                    GrpList.Text = "List of Possible Reuslts"
                End If
            End If
        End If
    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub

    ''' <summary>
    ''' Also runs when find sets Checked, so loaded ranges are editable straight away.
    ''' </summary>
    Private Sub ChkAllowedRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAllowedRange.CheckedChanged
        TxtAllowedFrom.Enabled = ChkAllowedRange.Checked
        TxtAllowedTo.Enabled = ChkAllowedRange.Checked
    End Sub

    ''' <summary>
    ''' Also runs when find sets Checked, so loaded highlight values are editable straight away.
    ''' </summary>
    Private Sub ChkHighlight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkHighlight.CheckedChanged
        TxtHighFrom.Enabled = ChkHighlight.Checked
        TxtHighTo.Enabled = ChkHighlight.Checked
    End Sub
End Class
