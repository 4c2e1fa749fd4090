' Prints paginated summary reports for the reports form, and also handles its search box, Excel
' export, grid drill-down and row styling. PDoc_BeginPrint resets the shared print state once per
' job: the row index i, the running totals, the page number and the continuation flag.
' PDoc_PrintPage then sends each page to a routine chosen by MyType. Each routine draws a header,
' then draws rows from i until the data ends or the page fills. It either sets HasMorePages so the
' next call resumes at the same i, or prints the totals gathered across every page.
Imports ODBCCLayer.CLayer

Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb

Partial Public Class FrmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the report the form shows. PDoc_PrintPage handles only DeptSummary, DrReport,
    ''' DrDeptReport, DrLabXrayECG, DrLabXrayECGRef and BillSummary; any other value prints a blank
    ''' page.
    ''' </summary>
    Public Enum FrmRecPayViewType
        DrReport
        DrDeptReport
        DrLabXrayECG
        DrLabXrayECGRef
        BillSummary
        MonthlySummary
        DeptReports
        DeptSummary
        DeptNetColl
        TestRepots
        UserBillSummary
        UserResultSummary
        UserBilling
        UserResult
        PendingResults
    End Enum

#Region "Print Shop"
    ''' <summary>
    ''' Set to 1 at the start of each print job by PDoc_BeginPrint.
    ''' </summary>
    Private currRow As Integer

    ''' <summary>
    ''' Draws one page of the doctor-wise net collection report from the grid's data, using the
    ''' dname, namt and tcount columns. Page breaks and totals depend on the fields that
    ''' PDoc_BeginPrint resets.
    ''' </summary>
    Private Sub PrintDrNetReport(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim g As Graphics = e.Graphics
        Dim p As Pen
        Dim font As Font
        Dim rightX As Integer
        Dim leftX, topX As Integer
        Dim s As String
        Dim s1() As String
        Dim dr As DataRow

        ' The form-level margins come from PDoc_BeginPrint (50 and 100) unless print_billSummary
        ' has overwritten them.
        leftX = Me.leftX
        topX = Me.topX

        p = New Pen(Color.Black)
        font = New Font("Arial", 10, FontStyle.Regular)

        ' Right end of every separator line on this report.
        rightX = 700
        Dim cname As String
        ' The first row of billtext supplies the header. When its cname holds at least five
        ' "$"-separated fields, the fifth must parse as an integer and sets the header style.
        dr = getDataRow("select * from billtext")
        If Not dr Is Nothing Then
            cname = dr.Item("cname")
        Else
            cname = "THE COMPANY NAME "
        End If
        Dim style As FontStyle
        style = FontStyle.Regular
        s1 = cname.Split("$")
        If s1.Length > 4 Then style = CType(Integer.Parse(s1(4)), FontStyle)

        font = New Font("Times New Roman", 16, style)

        ' The first "$" field is the company name; a cname without "$" is printed whole.
        g.DrawString(s1(0), font, p.Brush, 50, 20)
        font = New Font("Times New Roman", 12, FontStyle.Regular)
        g.DrawString("Dr. wise net collection from " + Format(Dtp1.Value, "dd-MM-yy") + " to " + Format(Dtp2.Value, "dd-MM-yy"), font, p.Brush, 50, 45)

        topX = Me.topX
        leftX = Me.leftX

        p.DashStyle = DashStyle.Dot

        g.DrawLine(p, leftX, topX - 5, rightX, topX - 5)

        font = New Font("Arial", 10, FontStyle.Bold)
        g.DrawString("Sl.No.", font, p.Brush, leftX, topX + 2)
        g.DrawString("Doctor's Name", font, p.Brush, leftX + 90, topX + 2)
        g.DrawString("Net Amount", font, p.Brush, leftX + 400, topX + 2)
        g.DrawString("No of Patients", font, p.Brush, leftX + 550, topX + 2)

        topX = topX + 20

        g.DrawLine(p, leftX, topX, rightX, topX)
        topX = topX + 1

        leftX = Me.leftX + 3

        ' This report expects the grid to be bound to a DataSet and reads its first table; a grid
        ' bound to a bare DataTable makes this CType throw InvalidCastException.
        Dim dt As DataTable = CType(DataGrid1.DataSource, DataSet).Tables(0)

        font = New Font("Courier New", 12, FontStyle.Regular)
        ' Rows are drawn while any remain, so an empty table prints only the totals.
        Do While i < dt.Rows.Count
            dr = dt.Rows(i)

            ' The serial number comes from the shared index i, so numbering continues across pages
            ' instead of restarting at 1.
            g.DrawString(i + 1, font, p.Brush, leftX, topX + 2)

            g.DrawString(dr.Item("dname"), font, p.Brush, leftX + 80, topX + 2)

            ' tr and tp are never cleared between pages, so the grand totals printed on the last
            ' page cover rows from every page.
            tr = tr + Val(dr.Item("namt"))
            ' Each amount is padded to 15 characters in a fixed-width font so decimal points line
            ' up; for example 1234.5 becomes "1234.50" preceded by eight spaces.
            s = Format(Val(dr.Item("namt")), "0.00").PadLeft(15, " ")
            g.DrawString(s, font, p.Brush, leftX + 300, topX + 2)

            tp = tp + Val(dr.Item("tcount"))
            s = Format(Val(dr.Item("tcount")), "0").PadLeft(10, " ")
            g.DrawString(s, font, p.Brush, leftX + 500, topX + 2)

            topX = topX + 25
            i = i + 1
            ' The last-row test runs before the page-full test, so a final row that lands near the
            ' bottom does not start an empty extra page.
            If i = dt.Rows.Count Then
                nextpage = False
                Exit Do
            End If
            ' Keeps 100 units free at the bottom for the total line and footer. On a
            ' 1100-unit-high page, rows 25 apart stop once topX passes 1000.
            If topX + 100 > e.PageBounds.Height Then
                nextpage = True
                Exit Do
            End If
        Loop

        topX = topX + 1
        g.DrawLine(p, leftX, topX, rightX, topX)

        ' On a continuation page no totals are drawn; pageno advances and the next PrintPage call
        ' resumes at row i.
        If nextpage Then
            g.DrawString("Page No:" & pageno & ", Cont...", font, p.Brush, leftX, topX + 1)
            e.HasMorePages = True
            pageno = pageno + 1
        Else

            s = Format(tr, "0.00").PadLeft(15, " ")
            g.DrawString(s, font, p.Brush, leftX + 300, topX + 2)
            s = Format(tp, "0").PadLeft(10, " ")
            g.DrawString(s, font, p.Brush, leftX + 500, topX + 2)

            g.DrawLine(p, leftX, topX + 20, rightX, topX + 20)

            g.DrawString("Page No:" & pageno & ", END OF REOPRT.", font, p.Brush, leftX, topX)
        End If

    End Sub

    ''' <summary>
    ''' Draws one page of the bill summary from the DataTable bound to the grid. Net, paid and
    ''' balance amounts are added into namt, pamt and bamt, which carry across pages until the final
    ''' totals.
    ''' </summary>
    Public Sub print_billSummary(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim cname As String
        Dim dr As DataRow

        Dim pagarea As Rectangle
        Dim p As New Pen(Color.Black)
        Dim g As Graphics
        pagarea = e.PageBounds
        p.DashStyle = DashStyle.Dot
        g = e.Graphics
        Dim font As Font
        Dim s As String
        Dim strArr() As String
        ' Each call resets the form-level margins to 40 and 50, so every page of this report
        ' starts at the same origin.
        Me.leftX = 40
        Me.topX = 50

        Dim leftX, topX As Integer
        leftX = Me.leftX
        topX = Me.topX

        dr = getDataRow("select * from billtext")
        If Not dr Is Nothing Then
            cname = dr.Item("cname")
        Else
            cname = "THE COMPANY NAME "
        End If


        ' Only the first "$" field, the company name, is used here.
        strArr = cname.Split("$")

        font = New Font("Times New Roman", 13, FontStyle.Regular)
        g.DrawString(strArr(0), font, Brushes.Black, leftX, topX)

        topX = topX + 25

        font = New Font("Times New Roman", 10, FontStyle.Bold)
        g.DrawString("Bill Summary From " & Dtp1.Text & " To " & Dtp2.Text & "(" & CmbFilter.Text & ")", font, Brushes.Black, leftX, topX)
        topX = topX + 25

        ' Separator lines run from 5 units left of the margin to 55 units short of the page width,
        ' so they follow the paper size.
        g.DrawLine(Pens.Black, Me.leftX - 5, topX - 2, pagarea.Width - 55, topX - 2)
        topX = topX + 2

        font = New Font("Times New Roman", 10, FontStyle.Bold)
        g.DrawString("SNo", font, Brushes.Black, leftX + 0, topX)
        g.DrawString("Bill No", font, Brushes.Black, leftX + 30, topX)
        g.DrawString("Date", font, Brushes.Black, leftX + 90, topX)
        g.DrawString("Party Name", font, Brushes.Black, leftX + 150, topX)

        g.DrawString("Bill Amt", font, Brushes.Black, leftX + 360, topX)
        g.DrawString("Disc.Amt", font, Brushes.Black, leftX + 430, topX)
        g.DrawString("Net.Amt", font, Brushes.Black, leftX + 500, topX)
        g.DrawString("Paid", font, Brushes.Black, leftX + 580, topX)
        g.DrawString("Bal.Amt", font, Brushes.Black, leftX + 640, topX)

        topX = topX + 20
        g.DrawLine(Pens.Black, Me.leftX - 5, topX, pagarea.Width - 55, topX)
        topX = topX + 2

        ' This report expects a DataTable and not a DataSet, unlike PrintDrNetReport.
        Dim dt As DataTable = DataGrid1.DataSource

        Dim lastDate As String
        lastDate = ""

        Do While i < dt.Rows.Count
            dr = dt.Rows(i)
            leftX = Me.leftX
            ' The font is rebuilt for every row and disposed again before the amount columns. The
            ' first pass also disposes the header font.
            font.Dispose()
            font = New Font("Arial", 8, FontStyle.Regular)

            g.DrawString(i + 1, font, Brushes.Black, leftX + 2, topX + 2)
            leftX = leftX + 30
            ' Drops the first three characters of refno, so "BIL1023" prints as "1023". A refno
            ' shorter than three characters makes Substring throw.
            g.DrawString(dr.Item("refno").ToString.Substring(3), font, Brushes.Black, leftX, topX + 2)

            leftX = Me.leftX + 75

            ' The date is printed only when it differs from the previous row's date, which groups
            ' bills under their date. Because lastDate is local to each call, the first row on
            ' every page always shows its date.
            If lastDate <> Format(dr.Item("rdate"), "dd/MM/yy") Then
                lastDate = Format(dr.Item("rdate"), "dd/MM/yy")
                g.DrawString(lastDate, font, Brushes.Black, leftX, topX + 2)
            End If
            leftX = Me.leftX + 135
            g.DrawString(dr.Item("pname").ToString + "," + dr("paddr").ToString, font, Brushes.Black, leftX, topX + 2)

            font.Dispose()
            font = New Font("Courier New", 8, FontStyle.Regular)


            leftX = Me.leftX + 330
            ' Bill and discount amounts are shown per row but never totalled; the discount uses
            ' one decimal place.
            s = Format(Val(dr.Item("tamt")), "0.00").PadLeft(10, " ")
            g.DrawString(s, font, Brushes.Black, leftX, topX + 2)

            leftX = Me.leftX + 395
            s = Format(Val(dr.Item("damt")), "0.0").PadLeft(10, " ")
            g.DrawString(s, font, Brushes.Black, leftX, topX + 2)

            leftX = Me.leftX + 465
            namt = namt + Val(dr("namt"))
            s = Format(Val(dr.Item("namt")), "0.00").PadLeft(10, " ")
            g.DrawString(s, font, Brushes.Black, leftX, topX + 2)

            leftX = Me.leftX + 540
            pamt = pamt + Val(dr.Item("paid_amt"))
            s = Format(Val(dr.Item("paid_amt")), "0.00").PadLeft(10, " ")
            g.DrawString(s, font, Brushes.Black, leftX, topX + 2)

            leftX = Me.leftX + 600
            bamt = bamt + Val(dr.Item("bamt"))
            s = Format(Val(dr.Item("bamt")), "0.00").PadLeft(10, " ")
            g.DrawString(s, font, Brushes.Black, leftX, topX + 2)

            topX = topX + 28
            i = i + 1
            If i = dt.Rows.Count Then
                nextpage = False
                Exit Do
            End If
            ' Reserves 150 units at the bottom, more than PrintDrNetReport does, to leave room for
            ' the larger bold totals line.
            If topX + 150 > e.PageBounds.Height Then
                nextpage = True
                Exit Do
            End If

        Loop

        topX = topX + 1
        g.DrawLine(Pens.Black, Me.leftX - 5, topX, pagarea.Width - 55, topX)
        leftX = Me.leftX
        If nextpage Then

            g.DrawString("Page No:" & pageno & ", Cont...", font, Brushes.Black, leftX, topX + 1)

            e.HasMorePages = True
            pageno = pageno + 1
        Else
            ' Final page only: the three totals are printed under the Net, Paid and Balance
            ' columns with the page footer.
            font.Dispose()
            font = New Font("Courier New", 11, FontStyle.Bold)
            s = Format(namt, "0.00").PadLeft(12, " ")
            g.DrawString(s, font, Brushes.Black, leftX + 435, topX + 5)

            s = Format(pamt, "0.00").PadLeft(12, " ")
            g.DrawString(s, font, Brushes.Black, leftX + 530, topX + 5)

            s = Format(bamt, "0.00").PadLeft(12, " ")
            g.DrawString(s, font, Brushes.Black, leftX + 605, topX + 5)

            g.DrawString("Page No:" & pageno & ", END OF REOPRT.", font, Brushes.Black, leftX, topX + 5)
            g.DrawLine(Pens.Black, Me.leftX - 5, topX + 30, pagarea.Width - 55, topX + 30)

        End If
        font.Dispose()
        p.Dispose()

    End Sub

    ''' <summary>
    ''' Runs once before the first page of each job. Without this reset, a second print would resume
    ''' at the old row index and add onto the previous totals.
    ''' </summary>
    Private Sub PDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PDoc.BeginPrint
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

    Private Sub PDoc_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PDoc.PrintPage

        Select Case MyType

            Case FrmRecPayViewType.DeptSummary
                print_deptSummary(e)
            Case FrmRecPayViewType.DrReport
                ' Within DrReport, the first entry of List1 selects the net collection layout; any
                ' other selection uses the detailed doctor report.
                If List1.SelectedIndex = 0 Then
                    PrintDrNetReport(e)
                Else
                    PrintDrReport(e)
                End If

            Case FrmRecPayViewType.DrDeptReport
                PrintDeptReport(e)
            Case FrmRecPayViewType.DrLabXrayECG
                PrintDrLabXrayECG(e)
            Case FrmRecPayViewType.DrLabXrayECGRef
                PrintDrLabXrayECGRef(e)
            Case FrmRecPayViewType.BillSummary
                print_billSummary(e)
        End Select

    End Sub

    Private Sub TextBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        ' Placeholder behaviour: the grey hint text is cleared on focus and restored on leave when
        ' the box is empty.
        If TextBox1.Text = "TYPE HERE TO SEARCH ..." Then
            TextBox1.Text = ""
            TextBox1.ForeColor = Color.Black
        End If
    End Sub

    Private Sub TextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        If TextBox1.Text = "" Then
            TextBox1.Text = "TYPE HERE TO SEARCH ..."
            TextBox1.ForeColor = Color.DarkGray
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Skips the search when the change is only the placeholder being restored.
        If TextBox1.Text = "TYPE HERE TO SEARCH ..." Then Exit Sub
        ' Doubling single quotes keeps the typed text inside the SQL string literal, so a name
        ' such as O'Brien still matches.
        Dim search As String = TextBox1.Text.Replace("'", "''")
        Select Case MyType
            Case FrmRecPayViewType.TestRepots
                Lab1.Text = "Select Test"
                Me.Text = "Test Details"
                ' Test views list distinct test names, and every other view lists doctor names. In
                ' both cases List1 is refilled with entries containing the typed text anywhere.
                fillList(Me.List1, "select distinct iname from test_mas where iname like '%" + search + "%' order by iname")
            Case Else
                fillList(Me.List1, "select drname from dr_tab where drname like '%" + search + "%' order by drname")
        End Select

    End Sub

    Private Sub ButExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExp.Click
        ' Only a grid bound to a DataTable is exported; the Net Collection summary is bound to a
        ' DataSet. Views other than the two below export nothing.
        Dim dt As DataTable = TryCast(DataGrid1.DataSource, DataTable)
        Select Case MyType
            Case FrmRecPayViewType.DrReport
                If dt IsNot Nothing Then ToExcel.exportToExcel("", dt)
            Case FrmRecPayViewType.BillSummary
                ToExcel.exportToExcelSMS("", dt)
        End Select

    End Sub

    ''' <summary>
    ''' Opens FrmResults for the bill under the grid's current row; with no current row, the dialog
    ''' opens without any bill loaded.
    ''' </summary>
    Private Sub DataGrid1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseDoubleClick

        Dim frm As New FrmResults


        If DataGrid1.CurrentRowIndex < 0 Then
            frm.ShowDialog()
            frm.Dispose()
            Exit Sub
        End If

        If Not TypeOf DataGrid1.DataSource Is DataSet AndAlso Not TypeOf DataGrid1.DataSource Is DataTable Then
            MsgBox("Nothing to show", MsgBoxStyle.Exclamation, "Search")
            frm.Dispose()
            Exit Sub
        End If
        Dim dr As DataRow
        ' Reading the current item through BindingContext with DataSource and DataMember yields
        ' the selected row whether the grid is bound to a DataSet or a DataTable; the row must
        ' have a refno column.
        dr = CType(DataGrid1.BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).Current, DataRowView).Row
        Dim refno As String
        refno = dr.Item("refno").ToString
        frm.flag = True
        ' flag is set and the grid filled before the modal dialog is shown, and the form is
        ' disposed once the dialog closes.
        frm.fillGridR(refno, "")
        frm.ShowDialog()
        frm.Dispose()

    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid1.Navigate

    End Sub

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click

    End Sub

    Private Sub DgvBillDetails_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvBillDetails.CellFormatting
        ' Row styling is done once per row, when the BAmt1 column is formatted, rather than for
        ' every cell.
        If e.ColumnIndex <> BAmt1.Index Then
            Return
        End If

        ' A bill whose BAmt1 balance is greater than 0 turns red.
        If DgvBillDetails.Item("BAmt1", e.RowIndex).Value > 0 Then
            DgvBillDetails.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
        End If

        ' Any can_note value other than "-" strikes the whole row through, keeping the cell's font
        ' name and size.
        If DgvBillDetails.Item("can_note", e.RowIndex).Value <> "-" Then
            Dim f As Font = e.CellStyle.Font
            DgvBillDetails.Rows(e.RowIndex).DefaultCellStyle.Font = New Font(f.Name, f.Size, FontStyle.Strikeout)
        End If

    End Sub

    Private Sub CmbFilter_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFilter.VisibleChanged
        ' The filter label shows and hides together with its combo box.
        LabFilter.Visible = CmbFilter.Visible
    End Sub


    Private Sub FrmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub BtnPrintD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintD.Click

    End Sub
#End Region

End Class
