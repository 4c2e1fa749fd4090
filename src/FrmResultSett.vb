' Loads and saves the layout settings of the result printout: three footers and the header and
' footer heights. Each is kept as one row of the result_settings table, keyed by item_name. On
' load, each row's text and x/y values fill the text boxes, and a missing row leaves fixed
' defaults instead. On save, each section is checked, its row is created if absent, and an UPDATE
' writes the text and positions. The sections are processed in order, so a later invalid value
' stops the handler after earlier sections are already stored.
Imports ODBCCLayer.CLayer

Public Class FrmResultSett

    Private Sub FrmResultSett_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim dr As DataRow = getDataRow("select * from result_settings where item_name='middle_footer'")
        If Not (dr Is Nothing) Then
            Dim txt As String = CStr(dr.Item("item_text"))
            ' The middle and right footers keep three lines in one item_text joined by '#', so the
            ' stored text must hold at least three parts; " #A# " splits into " ", "A" and " ".
            Dim arr As String() = txt.Split("#"c)
            TxtMF1.Text = arr(0)
            TxtMF2.Text = arr(1)
            TxtMF3.Text = arr(2)
            TxtMFLeft.Text = CStr(dr.Item("item_x"))
            TxtMFTop.Text = CStr(dr.Item("item_y"))
        Else
            ' Single-space defaults match what the save handler writes for a blank line.
            TxtMF1.Text = " "
            TxtMF2.Text = " "
            TxtMF3.Text = " "
            TxtMFLeft.Text = "5000"
            TxtMFTop.Text = "25"
        End If

        dr = getDataRow("select * from result_settings where item_name='right_footer'")
        If Not (dr Is Nothing) Then
            Dim txt As String = CStr(dr.Item("item_text"))
            Dim arr As String() = txt.Split("#"c)
            TxtRF1.Text = arr(0)
            TxtRF2.Text = arr(1)
            TxtRF3.Text = arr(2)
            TxtRFLeft.Text = CStr(dr.Item("item_x"))
            TxtRFTop.Text = CStr(dr.Item("item_y"))
        Else
            TxtRF1.Text = " "
            TxtRF2.Text = " "
            TxtRF3.Text = " "
            TxtRFLeft.Text = "7895"
            TxtRFTop.Text = "25"
        End If

        dr = getDataRow("select * from result_settings where item_name='bottom_footer'")
        If Not (dr Is Nothing) Then
            TxtBF.Text = CStr(dr.Item("item_text"))
            TxtBFLeft.Text = CStr(dr.Item("item_x"))
            TxtBFTop.Text = CStr(dr.Item("item_y"))
        Else
            TxtBF.Text = " "
            TxtBFLeft.Text = "7895"
            TxtBFTop.Text = "25"
        End If

        dr = getDataRow("select * from result_settings where item_name='height'")
        If Not (dr Is Nothing) Then
            ' The height row reuses the position columns: item_x holds the header height and
            ' item_y the footer height.
            TxtHHeight.Text = CStr(dr.Item("item_x"))
            TxtFHeight.Text = CStr(dr.Item("item_y"))
        Else
            TxtHHeight.Text = "3070"
            TxtFHeight.Text = "3261"
        End If
    End Sub

    ''' <summary>
    ''' Adds the settings row when it is missing, so the UPDATE that follows has a row to store into.
    ''' </summary>
    Private Sub EnsureRow(ByVal name As String)
        If Not check("select * from result_settings where item_name=?", name) Then executeUpdate("insert into result_settings (item_name) values (?)", name)
    End Sub

    ''' <summary>
    ''' A position as SQL number text: "1,000", which IsNumeric accepts, becomes "1000".
    ''' </summary>
    Private Function SqlNumber(ByVal text As String) As String
        ' Parsing uses the current culture while output uses the invariant one, so a decimal
        ' always reaches SQL with a '.' separator; in a culture with a comma decimal, "12,5"
        ' becomes "12.5".
        Return CDbl(text).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub ButtSave_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Blank lines become one space, so the joined text always has three non-empty parts: "",
        ' "A", "" is stored as " #A# ".
        If TxtMF1.Text.Trim = "" Then TxtMF1.Text = " "
        If TxtMF2.Text.Trim = "" Then TxtMF2.Text = " "
        If TxtMF3.Text.Trim = "" Then TxtMF3.Text = " "
        Dim errstr As String = ""
        ' Each position is checked with IsNumeric before SqlNumber runs, since CDbl throws on
        ' non-numeric text. Each failing check shows only its own message and stops the save, so
        ' only the first bad field is reported.
        If Not IsNumeric(TxtMFTop.Text) Then
            errstr = "-> Invalid Top Position for Middle Footer" & vbCrLf
            MsgBox(errstr, MsgBoxStyle.Exclamation, "Error")
            TxtMFTop.Focus()
            Exit Sub
        End If
        If Not IsNumeric(TxtMFLeft.Text) Then
            errstr &= "-> Invalid Left Position for Middle Footer" & vbCrLf
            MsgBox(errstr, MsgBoxStyle.Exclamation, "Error")
            TxtMFLeft.Focus()
            Exit Sub
        End If

        Dim str As String = TxtMF1.Text & "#" & TxtMF2.Text & "#" & TxtMF3.Text
        ' Single quotes are doubled for the string literal. A row missing from the table is
        ' created first so the UPDATE has a row to store into.
        EnsureRow("middle_footer")
        executeUpdate("update result_settings SET item_text='" & str.Replace("'", "''") & "', item_x=" & SqlNumber(TxtMFLeft.Text) & ", item_y=" & SqlNumber(TxtMFTop.Text) & " where item_name='middle_footer'")

        If TxtRF1.Text.Trim = "" Then TxtRF1.Text = " "
        If TxtRF2.Text.Trim = "" Then TxtRF2.Text = " "
        If TxtRF3.Text.Trim = "" Then TxtRF3.Text = " "
        'check rf
        If Not IsNumeric(TxtRFTop.Text) Then
            errstr = "-> Invalid Top Position for Right Footer" & vbCrLf
            MsgBox(errstr, MsgBoxStyle.Exclamation, "Error")
            TxtRFTop.Focus()
            Exit Sub
        End If
        If Not IsNumeric(TxtRFLeft.Text) Then
            errstr &= "-> Invalid Left Position for Right Footer" & vbCrLf
            MsgBox(errstr, MsgBoxStyle.Exclamation, "Error")
            TxtRFLeft.Focus()
            Exit Sub
        End If

        str = TxtRF1.Text & "#" & TxtRF2.Text & "#" & TxtRF3.Text
        EnsureRow("right_footer")
        executeUpdate("update result_settings SET item_text='" & str.Replace("'", "''") & "', item_x=" & SqlNumber(TxtRFLeft.Text) & ", item_y=" & SqlNumber(TxtRFTop.Text) & " where item_name='right_footer'")

        If TxtBF.Text.Trim = "" Then TxtBF.Text = " "
        If Not IsNumeric(TxtBFTop.Text) Then
            errstr = "-> Invalid Top Position for Bottom Footer" & vbCrLf
            MsgBox(errstr, MsgBoxStyle.Exclamation, "Error")
            TxtBFTop.Focus()
            Exit Sub
        End If
        If Not IsNumeric(TxtBFLeft.Text) Then
            errstr &= "-> Invalid Left Position for Bottom Footer" & vbCrLf
            MsgBox(errstr, MsgBoxStyle.Exclamation, "Error")
            TxtBFLeft.Focus()
            Exit Sub
        End If

        ' The bottom footer is a single line, so its text is stored as typed, without '#' joining.
        str = TxtBF.Text
        EnsureRow("bottom_footer")
        executeUpdate("update result_settings SET item_text='" & str.Replace("'", "''") & "', item_x=" & SqlNumber(TxtBFLeft.Text) & ", item_y=" & SqlNumber(TxtBFTop.Text) & " where item_name='bottom_footer'")

        If Not IsNumeric(TxtHHeight.Text) Then
            errstr = "Invalid Header Height"
            MsgBox(errstr, MsgBoxStyle.Exclamation, "Error")
            TxtHHeight.Focus()
            Exit Sub
        End If
        If Not IsNumeric(TxtFHeight.Text) Then
            errstr = "Invalid Footer Height"
            MsgBox(errstr, MsgBoxStyle.Exclamation, "Error")
            TxtFHeight.Focus()
            Exit Sub
        End If

        EnsureRow("height")
        ' Only the two numeric columns are written here; the item_text of the height row is left
        ' untouched.
        executeUpdate("update result_settings SET item_x=" & SqlNumber(TxtHHeight.Text) & ", item_y=" & SqlNumber(TxtFHeight.Text) & " where item_name='height'")

        MsgBox("Changes have been saved", MsgBoxStyle.Information, "Save")
    End Sub

    Private Sub BtnDel_Click(sender As System.Object, e As System.EventArgs) Handles BtnDel.Click
        ' Disposing closes the form, so edits not yet saved with the save button are discarded.
        Me.Dispose()
    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs)

    End Sub
End Class
