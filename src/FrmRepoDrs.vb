' Shows collection figures per referring doctor or lab for a date range, optionally limited to one
' patient scheme, and prints one doctor's statement. Choosing the first list entry loads a
' per-doctor summary grid. Choosing a doctor loads that doctor's patient rows into a second grid.
' In both cases LabFoot shows the sum of the namt column. Changes to List1, changes to CmbScheme
' and the OK button all rerun doctorwiseStatement. Printing walks the detail grid's DataTable
' across PrintPage calls, using form fields that BeginPrint resets.
Imports ODBCCLayer.CLayer
Imports System.Drawing.Printing
Imports System.Drawing.Printing.PrintDocument
Public Class FrmRepoDrs
    ''' <summary>
    ''' leftX and topX are the print margins. i is the index of the next DataTable row to print, and
    ''' it carries over from one PrintPage call to the next so a new page resumes where the last one
    ''' stopped.
    ''' </summary>
    Private leftX, topX, i As Integer
    Private pageno, currRow As Integer
    ''' <summary>
    ''' Set by PrintDrReport to tell the page footer whether rows remain for another page.
    ''' </summary>
    Private nextpage As Boolean
    Private namt As Double
    Private pamt As Double
    Private bamt As Double
    ''' <summary>
    ''' tr is the running net total for the whole print job, added to on every printed row and drawn
    ''' once on the last page.
    ''' </summary>
    Private tr As Double
    Private tp As Double
    Private tb As Double
    Private tc As Double
    Private Sub FrmRepoDrs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' List1 is refilled with doctor names in alphabetical order, and "Net Collection" is then
        ' put at index 0. Index 0 therefore always means the summary view, and any higher index is
        ' a single doctor.
        fillList(List1, "select drname from dr_tab order by drname")

        List1.Items.Insert(0, "Net Collection")
        ' Fires List1_SelectedIndexChanged. The query it runs is replaced by the one that the
        ' CmbScheme.SelectedIndex line below triggers.
        List1.SelectedIndex = 0
        Dtp1.Value = Today
        Dtp2.Value = Today
        CmbScheme.Items.Insert(0, "View All")
        ' Setting SelectedIndex here fires CmbScheme_SelectedIndexChanged, which reloads the grid
        ' with today's dates. The earlier load from List1.SelectedIndex ran with no scheme selected
        ' and the designer dates, so this line must stay last.
        CmbScheme.SelectedIndex = 0

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Label3 acts as a placeholder over the search box, so clicking it moves focus to the box.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        TxtSearch.Focus()
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        ' The placeholder shows only while the box is empty.
        If Me.TxtSearch.Text.Length < 1 Then
            Me.Label3.Visible = True
        Else
            Me.Label3.Visible = False
        End If
        ' The list is re-queried on every keystroke. Doubling single quotes lets names such as
        ' O'Brien sit inside the quoted LIKE pattern.
        fillList(List1, "select drname from dr_tab WHERE drname like '%" + TxtSearch.Text.Replace("'", "''") + "%'  order by drname")
        ' Re-added after each refill so that index 0 keeps its summary meaning.
        List1.Items.Insert(0, "Net Collection")
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        doctorwiseStatement()
    End Sub
    Private Sub doctorwiseStatement()
        Dim dt As DataTable
        Dim tot As Object
        ' Index -1 means the search left nothing selected, so there is no view to build.
        If List1.SelectedIndex = -1 Then
            MsgBox("No doctors selected...!", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If
        ' Index 0 builds a grouped summary, one row per dname with gross, discount, net and bill
        ' count. Any other index lists individual bills.
        If List1.SelectedIndex = 0 Then
            ' "View All" sits at index 0 of CmbScheme, so no pat_scheme filter is added in that
            ' case.
            If CmbScheme.SelectedIndex = 0 Then
                ' The upper bound is the day after Dtp2, excluded, because rdate compares whole
                ' timestamps. For a range ending on the 7th, the query runs up to but not including
                ' midnight at the start of the 8th, so all of the 7th is included. Only rows whose
                ' can_note is '-' are counted.
                dt = getDataTable("select dname,sum(tamt)as tamt1,sum(damt)as damt1,sum(tamt-damt)as namt,count(refno) as tcount from patients where can_note='-' AND (rdate >= #" + Format(Dtp1.Value.Date, "dd-MMM-yyyy") + "# and rdate < #" + Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") + "#) group by dname")

            Else
                dt = getDataTable("select dname,sum(tamt)as tamt1,sum(damt)as damt1,sum(tamt-damt)as namt,count(refno) as tcount from patients where can_note='-' AND pat_scheme='" + CmbScheme.Text.Replace("'", "''") + "' AND (rdate >= #" + Format(Dtp1.Value.Date, "dd-MMM-yyyy") + "# and rdate < #" + Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") _
                                + "#) group by dname")
            End If


            LabFoot.Text = "Total : 0.0"
            Try
                ' Compute returns DBNull when the table has no rows, which leaves the "0.0" text
                ' in place. Any exception from Compute shows 0.00 instead.
                tot = dt.Compute("sum(namt)", "")

                If tot IsNot DBNull.Value Then
                    ' For example, a net sum of 12345.5 is shown as "Total : 12,345.50".
                    LabFoot.Text = "Total : " + Format(Val(tot), "##,##0.00")
                End If
            Catch ex1 As Exception
                LabFoot.Text = "Total : 0.00"
            End Try
            ' Only one grid is visible at a time. The shown grid is docked to fill the space that
            ' the hidden one leaves.
            DgvDrSumm.DataSource = dt
            DgvDrStmt.Visible = False
            DgvDrSumm.Visible = True
            DgvDrSumm.Dock = DockStyle.Fill

        Else
            If CmbScheme.SelectedIndex = 0 Then
                ' The dates use Access-style #...# literals, and the dd-MMM-yyyy format spells the
                ' month so day and month cannot be swapped. The doctor name is matched with LIKE
                ' and no wildcards are added. Rows are ordered by rdate, which lets the printout
                ' show each date only on its first row.
                dt = getDataTable("select refno ,rdate,pname+'('+cstr(page)+ age_type +','+psex+')' AS pat_det,pname,page,psex, paddr,tamt,damt,tamt-damt as namt from patients where rdate >= #" + Format(Dtp1.Value.Date, "dd-MMM-yyyy") + "# and rdate < #" + Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") + "# and dname like '" + List1.SelectedItem.ToString.Replace("'", "''") + "' AND can_note='-' order by rdate,prefno")

            Else
                dt = getDataTable("select refno ,rdate,pname+'('+cstr(page)+ age_type+','+psex+')' AS pat_det,pname,page,psex, paddr,tamt,damt,tamt-damt as namt from patients where rdate >= #" + Format(Dtp1.Value.Date, "dd-MMM-yyyy") + "# and rdate < #" + Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") + "# and dname like '" + List1.SelectedItem.ToString.Replace("'", "''") + "' AND pat_scheme='" + CmbScheme.Text.Replace("'", "''") + "' AND can_note='-' order by rdate,prefno")

            End If
            ' Button2 reads the print source from this DataSource, so it always matches the last
            ' detail query.
            DgvDrStmt.DataSource = dt
            LabFoot.Text = "Total : 0.0"
            Try
                tot = dt.Compute("sum(namt)", "")

                If tot IsNot DBNull.Value Then
                    LabFoot.Text = "Total : " + Format(Val(tot), "##,##0.00")
                End If
            Catch ex1 As Exception
                LabFoot.Text = "Total : 0.00"
            End Try
            DgvDrStmt.Visible = True
            DgvDrSumm.Visible = False
            DgvDrStmt.Dock = DockStyle.Fill

        End If

    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        doctorwiseStatement()
    End Sub


    Private Sub PDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PDoc.BeginPrint
        ' Each print job, including each new rendering of the preview, starts again at row 0 on
        ' page 1 with totals at zero.
        currRow = 1
        leftX = 50
        topX = 100
        i = 0
        nextpage = False
        tp = 0
        tr = 0
        tb = 0
        tc = 0
        namt = 0
        pamt = 0
        bamt = 0
        pageno = 1
    End Sub
    ''' <summary>
    ''' Draws one page. PrintDrReport prints rows from index i until the table ends or the page
    ''' fills, and then sets HasMorePages. The header text comes from billtext.cname, split on "$".
    ''' </summary>
    Private Sub PrintDrReport(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim g As System.Drawing.Graphics = e.Graphics
        Dim row, dr As DataRow
        Dim p As Pen
        Dim f As Font
        Dim leftM, topM, ln, ht, caP As Integer
        Dim str, sdate As String
        Dim str1() As String
        Dim table, dt As DataTable
        Dim desc As String
        leftM = leftX
        topM = topX
        p = New Pen(Color.Black)
        f = New Font("Arial", 10, FontStyle.Regular)
        ln = 550
        ht = 720
        row = getDataRow("select * from billtext")

        If row IsNot Nothing Then
            ' The first "$" field is the heading text. A fifth field, if present, is parsed as an
            ' integer and used as the heading's FontStyle.
            desc = row("cname")
        Else
            desc = "THE COMPANY NAME "
        End If
        Dim fs As FontStyle = FontStyle.Regular
        str1 = desc.Split("$")
        If str1.Length > 4 Then fs = Integer.Parse(str1(4))
        f.Dispose()
        f = New Font("Times New Roman", 16, fs)
        g.DrawString(str1(0), f, p.Brush, 50, 20)
        f.Dispose()
        f = New Font("Times New Roman", 12, FontStyle.Regular)
        g.DrawString("Lab/Dr. wise collection from " + Format(Dtp1.Value, "dd-MM-yy") + " to " + Format(Dtp2.Value, "dd-MM-yy"), f, p.Brush, 50, 45)
        g.DrawString("Lab/Dr.:  " + List1.Text, f, p.Brush, 50, 70)
        ' Column headers and dotted rules are redrawn at topX on every page.
        topM = topX
        leftM = leftX 'start at leftmargin
        p.DashStyle = Drawing2D.DashStyle.Dot
        g.DrawLine(p, leftM, topM - 5, ht, topM - 5)

        f.Dispose()
        f = New Font("Arial", 10, FontStyle.Bold)
        g.DrawString("Sl.No.", f, p.Brush, leftM, topM)
        g.DrawString("Date", f, p.Brush, leftM + 50, topM)
        g.DrawString("REf.No", f, p.Brush, leftM + 130, topM)
        g.DrawString("Patient Details", f, p.Brush, leftM + 230, topM)
        g.DrawString("Net Amt", f, p.Brush, leftM + 530, topM)

        topM = topM + 20
        g.DrawLine(p, leftM, topM, ht, topM)
        topM = topM + 1
        ' Row text is inset 3 units from the margin. The lower rules are drawn from this inset
        ' position.
        leftM = leftX + 3
        table = DgvDrStmt.DataSource
        ' Reset on each page, so the first row on a page always shows its date.
        sdate = ""
        While True
            dr = table.Rows(i)
            f.Dispose()
            f = New Font("Arial", 10, FontStyle.Regular)
            ''sl.no
            g.DrawString(i + 1, f, p.Brush, leftM, topM + 2)
            ' A date is drawn only when it differs from the row above. This groups the bills by
            ' day, because the query orders them by rdate.
            If sdate <> Format(dr("rdate"), "dd-MM-yy") Then
                sdate = Format(dr("rdate"), "dd-MM-yy")
                g.DrawString(Format(dr("rdate"), "dd-MM-yy"), f, p.Brush, leftM + 45, topM + 2)
            End If

            ''reference no
            g.DrawString(dr("refno"), f, p.Brush, leftM + 120, topM + 2)

            'pat name
            g.DrawString(dr("pname") & "(" & Mid(dr("page"), 1, 5) & "," & Mid(dr("psex"), 1, 1) & ")", f, p.Brush, leftM + 200, topM + 2)
            ''collection
            g.DrawString(dr("paddr"), f, p.Brush, leftM + 450, topM + 2)
            ''Total
            drawRightText(g, Val(dr("namt")), "#0.00", f, Brushes.Black, leftM + 620, topM + 2)
            ' Val turns the namt value into a number for the running total. For example, row
            ' values of 100 and 250.5 leave tr at 350.5.
            tr = tr + Val(dr("namt"))
            If ChkDet.Checked = True Then
                ' With details checked, each bill's item codes are fetched from bill_det by its
                ' refno. They are drawn in a smaller font under the row.
                dt = getDataTable("select icode from bill_det where billno='" & dr("refno").ToString().Replace("'", "''") & "'")

                Dim str2 As String = ""
                Dim count1, count2 As Int32
                count1 = 0
                count2 = 0
                For Jl As Integer = 0 To dt.Rows.Count - 1

                    str2 = str2 & dt.Rows(Jl).Item(0) & ", "
                    count2 = count2 + 1
                    ' A line break is added after every 12 codes. count1 counts the breaks, and
                    ' each one adds 12 units of height to the advance of topM below. For example, 30
                    ' codes give count1 = 2 and an advance of 35 + 24 = 59.
                    If (count2 >= 12) Then
                        str2 = str2 + vbNewLine
                        count2 = 0
                        count1 = count1 + 1
                    End If
                Next
                caP = leftM + 120
                f.Dispose()
                f = New Font("Arial", 8, FontStyle.Regular)
                ' The check skips the bracket when a bill has no codes. Otherwise the trailing ",
                ' " is dropped before drawing.
                If str2.Length >= 2 Then g.DrawString("(" + Mid(str2, 1, str2.Length - 2) + ")", f, p.Brush, caP, topM + 18)
                topM = topM + 35 + (count1 * 12)
            Else


                topM = topM + 30
            End If
            i = i + 1
            ' The end-of-table test comes before the page-space test. Because of this order, a
            ' last row that lands near the bottom ends the report instead of starting an empty
            ' page.
            If i = table.Rows.Count Then
                nextpage = False
                Exit While
            End If
            ' A page break comes once topM passes PageBounds.Height minus 100. On a page 1100
            ' units tall without details, rows start at topM 121 and step by 30. After 30 rows
            ' topM is 1021, so the page breaks.
            If topM + 100 > e.PageBounds.Height Then
                nextpage = True
                Exit While

            End If
        End While
        topM = topM + 1
        g.DrawLine(p, leftM, topM, ht, topM)
        If nextpage = True Then

            g.DrawString("Page No:" & pageno & ", Cont...", f, p.Brush, leftM, topM + 1)
            ' Setting this makes PrintDocument call PrintPage again, and printing resumes from the
            ' saved i.
            e.HasMorePages = True
            pageno = pageno + 1
            f.Dispose()
            p.Dispose()
            Exit Sub
        Else
            ' PadLeft pushes the total toward the right under the Net Amt column. Only the last
            ' page prints it.
            str = Format(tr, "0.00").PadLeft(15, " ")
            g.DrawString(str, f, p.Brush, leftM + 500, topM + 2)
            g.DrawLine(p, leftM, topM + 20, ht, topM + 20)
            g.DrawString("Page No:" & pageno & ", END OF REOPRT.", f, p.Brush, leftM, topM)
            f.Dispose()
            p.Dispose()
            Exit Sub
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only the detail view is printed, because index 0 is the summary and -1 means nothing is
        ' selected. The row-count check matters because PrintDrReport reads the first row without
        ' testing for an empty table.
        If List1.SelectedIndex > 0 Then
            Dim dt As DataTable = DgvDrStmt.DataSource
            If dt.Rows.Count = 0 Then MsgBox("No data to print", MsgBoxStyle.Exclamation, "Print") : Exit Sub

            Dim ppv As New PrintPreviewDialog
            ppv.Document = PDoc
            ppv.ShowDialog()
        Else
            MsgBox("No Print option.", MsgBoxStyle.Exclamation, "Print")
        End If

    End Sub
    ''' <summary>
    ''' Draws a number so that it ends at the x position given in right. For example, if "1234.50"
    ''' measures 50 units wide and right is 673, it is drawn starting at x 623.
    ''' </summary>
    Private Sub drawRightText(ByVal g As System.Drawing.Graphics, ByVal text As String, ByVal formatString As String, ByVal f As Font, ByVal b As Brush, ByVal right As Single, ByVal top As Single)

        ' Format the text as a number with the specified format string.
        Dim dataStr As String = Format(Val(text), formatString)

        ' Measure the width of the string with the specified font.
        Dim textSize As New SizeF(g.MeasureString(dataStr, f))
        ' Subtract the width of the text from the right-most edge of the
        ' area that we have to draw the text in.
        Dim left As Single = right - textSize.Width

        ' Draw the text.
        g.DrawString(dataStr, f, b, left, top)
    End Sub
    ''' <summary>
    ''' Each page is drawn by PrintDrReport, which keeps its place through the form fields.
    ''' </summary>
    Private Sub PDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PDoc.PrintPage
        PrintDrReport(e)
    End Sub

    ''' <summary>
    ''' This also runs when Load sets the index, so the first grid load uses today's dates.
    ''' </summary>
    Private Sub CmbScheme_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbScheme.SelectedIndexChanged
        doctorwiseStatement()
    End Sub
End Class
