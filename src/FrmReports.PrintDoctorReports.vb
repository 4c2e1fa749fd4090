' Draws single pages of four columnar collection reports onto a print page, with one method per
' report layout. Each method prints a heading taken from the first $-separated piece of the cname
' column of billtext, then a title built from the Dtp1/Dtp2 date range and List1 text, a dotted
' column-heading band, and finally rows from DataGrid1's bound data. Rows resume at the shared
' index i and add into the shared totals tr, tp, tb, tc and namt, so a multi-page job works by
' calling the same method once per page while these fields carry over. A page ends either when the
' rows run out, which prints the totals, or when space near the bottom is used up, which sets
' HasMorePages and advances pageno. None of these fields is reset here, so they must be zeroed
' before a new print job starts.
Imports ODBCCLayer
Imports CtrlLib
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Left x of the table; body rows are drawn 3 units further right than the headings.
    ''' </summary>
    Dim leftX As Integer
    ''' <summary>
    ''' Y where the column-heading band starts; the dotted top rule sits 5 units above it, so it
    ''' must stay below the title lines drawn at y 45 to 70.
    ''' </summary>
    Dim topX As Integer
    ''' <summary>
    ''' i is the next data row to print and survives between page calls, so printing resumes where
    ''' the last page stopped; pageno is the number printed at the foot of the current page.
    ''' </summary>
    Dim i, pageno As Integer
    ''' <summary>
    ''' Set by each page method to choose whether its own foot prints the continuation note or the
    ''' totals.
    ''' </summary>
    Dim nextpage As Boolean
    ''' <summary>
    ''' Running totals across all pages; their meaning depends on the report, e.g. tr holds net
    ''' amount in PrintDeptReport and PrintDrReport but lab amount in the two ECG reports.
    ''' </summary>
    Dim tr, tp, tb, tc As Double

    ''' <summary>
    ''' Prints one page of the test-wise report: serial number, test name (iname), net amount (namt)
    ''' and a count from column c, with totals of amount and count on the last page.
    ''' </summary>
    Private Sub PrintDeptReport(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim dr As DataRow
        Dim g As Graphics = e.Graphics
        Dim pn As New Pen(System.Drawing.Color.Black)
        Dim lblfont As New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim gx As Integer = leftX
        Dim gy As Integer = topX
        ' Right end of every horizontal rule; each report sets its own width to cover its columns.
        Dim rightX As Integer = 700
        Dim x As String
        ' Only the first row of billtext is used; when there is none, the fixed placeholder name
        ' is printed instead.
        dr = CLayer.getDataRow("select * from billtext")
        If Not dr Is Nothing Then
            x = dr("cname")
        Else
            x = "THE COMPANY NAME "
        End If
        Dim fntstyle As FontStyle = FontStyle.Regular
        ' cname may hold several $-separated parts, and only the first is drawn as the heading. A
        ' fifth part, when present, goes through Integer.Parse, so non-numeric text there throws
        ' before the heading is drawn.
        Dim strary() As String = x.Split("$")
        If strary.Length > 4 Then fntstyle = Integer.Parse(strary(4))
        lblfont = New System.Drawing.Font("Times New Roman", 16, FontStyle.Regular)
        g.DrawString(strary(0), lblfont, pn.Brush, 50, 20)
        lblfont = New System.Drawing.Font("Times New Roman", 12, FontStyle.Regular)
        ' SelectedIndex 0 and -1 (nothing selected) both give the general title; any later entry
        ' switches to the doctor title and adds a name line from List1.Text.
        If List1.SelectedIndex > 0 Then
            g.DrawString("Dr. wise Test Details and Collection from " & Format(Dtp1.Value, "dd-MM-yy") & " to " & Format(Dtp2.Value, "dd-MM-yy"), lblfont, pn.Brush, 50, 45)
            g.DrawString("Dr. Name: " & List1.Text, lblfont, pn.Brush, 50, 65)
        Else
            g.DrawString("Test Details and Collection from " & Format(Dtp1.Value, "dd-MM-yy") & " to " & Format(Dtp2.Value, "dd-MM-yy"), lblfont, pn.Brush, 50, 45)
        End If
        gy = topX
        gx = leftX
        ' The pen stays dotted for every later rule on the page, including the rules under the
        ' headings and at the foot.
        pn.DashStyle = Drawing2D.DashStyle.Dot
        g.DrawLine(pn, gx, gy - 5, rightX, gy - 5)
        lblfont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
        g.DrawString("Sl.No.", lblfont, pn.Brush, gx, gy + 2)
        g.DrawString("Test Name", lblfont, pn.Brush, gx + 55, gy + 2)
        g.DrawString("Net Amount", lblfont, pn.Brush, gx + 500, gy + 2)

        gy += 20
        g.DrawLine(pn, gx, gy, rightX, gy)
        gy = gy + 1
        gx = leftX + 3
        Dim dt As DataTable
        Dim str As String
        ' This report needs DataGrid1 bound to a DataSet and reads its first table; a bare
        ' DataTable would fail the cast.
        dt = CType(DataGrid1.DataSource, DataSet).Tables(0)
        Dim deptsum As Single = 0
        lblfont = New System.Drawing.Font("Courier New", 12, FontStyle.Regular)
        ' Row i is read before any count check, so at least one unprinted row must remain when the
        ' page starts.
        While True
            dr = dt.Rows(i)
            g.DrawString(i + 1, lblfont, pn.Brush, gx, gy + 2)
            g.DrawString(dr("iname"), lblfont, pn.Brush, gx + 50, gy + 2)
            tr += Val(dr("namt"))
            ' Fixed-width Courier plus left padding to 15 characters right-aligns the amounts:
            ' 1234.5 becomes "1234.50" (7 characters) preceded by 8 spaces.
            str = Format(Val(dr("namt")), "0.00").PadLeft(15, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 400, gy + 2)
            tp += Val(dr("c"))
            ' The count is shown as a whole number, padded to 10 characters.
            str = Format(Val(dr("c")), "0").PadLeft(10, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 500, gy + 2)

            gy += 25
            i += 1
            ' The end test comes first, so the final row never triggers an extra page even near
            ' the bottom. Otherwise each row adds 25 to gy, and the page breaks once gy + 100
            ' exceeds the page height: with topX 120 and height 1100, gy starts at 141 and the
            ' 35th row takes it to 1016, ending the page.
            If i = dt.Rows.Count Then
                nextpage = False
                Exit While
            ElseIf gy + 100 > e.PageBounds.Height Then
                nextpage = True
                Exit While
            End If
        End While
        gy = gy + 1
        g.DrawLine(pn, gx, gy, rightX, gy)
        ' A continued page shows only its number; totals wait for the last page because tr and tp
        ' still hold only the rows printed so far.
        If nextpage = True Then
            g.DrawString("Page :" & pageno & ", Cont...", lblfont, pn.Brush, gx, gy + 1)
            e.HasMorePages = True
            ' Incremented after drawing, so the next page call prints the following number.
            pageno += 1
        Else
            lblfont = New System.Drawing.Font("Arial", 11, FontStyle.Regular)
            ' tr and tp now cover every row of every page; both are formatted with two decimals,
            ' including the test count.
            str = Format(tr, "0.00")
            g.DrawString("Total Amount:" & str, lblfont, pn.Brush, gx + 125, gy + 2)
            str = Format(tp, "0.00")
            g.DrawString("Total Test :" & str, lblfont, pn.Brush, gx + 350, gy + 2)

            g.DrawLine(pn, gx, gy + 22, rightX, gy + 22)
            g.DrawString("Page :" & pageno & ",END.", lblfont, pn.Brush, gx, gy)
        End If
    End Sub

    ''' <summary>
    ''' Prints one page of the per-referral list: reference number, date, patient and net, paid and
    ''' balance amounts, with the three column totals on the last page.
    ''' </summary>
    Private Sub PrintDrReport(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim x As String
        Dim dr As DataRow
        Dim g As Graphics = e.Graphics
        Dim pn As New Pen(System.Drawing.Color.Black)
        Dim lblfont As New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim gx As Integer = leftX
        Dim gy As Integer = topX
        Dim rightX As Integer = 720
        dr = CLayer.getDataRow("select * from billtext")
        If Not dr Is Nothing Then
            x = dr("cname")
        Else
            x = "THE COMPANY NAME "
        End If
        Dim fntstyle As FontStyle = FontStyle.Regular

        Dim strary() As String = x.Split("$")

        If strary.Length > 4 Then fntstyle = Integer.Parse(strary(4))
        lblfont = New System.Drawing.Font("Times New Roman", 16, FontStyle.Regular)
        g.DrawString(strary(0), lblfont, pn.Brush, 50, 20)
        lblfont = New System.Drawing.Font("Times New Roman", 12, FontStyle.Regular)
        g.DrawString("Lab/Dr. wise collection from " & Format(Dtp1.Value, "dd-MM-yy") & " to " & Format(Dtp2.Value, "dd-MM-yy"), lblfont, pn.Brush, 50, 45)
        g.DrawString("Lab/Dr.:  " & List1.Text, lblfont, pn.Brush, 50, 70)

        gy = topX
        gx = leftX
        pn.DashStyle = Drawing2D.DashStyle.Dot
        g.DrawLine(pn, gx, gy - 5, rightX, gy - 5)
        lblfont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
        g.DrawString("Sl.No.", lblfont, pn.Brush, gx, gy + 2)
        g.DrawString("Ref.No", lblfont, pn.Brush, gx + 50, gy + 2)
        g.DrawString("Date", lblfont, pn.Brush, gx + 125, gy + 2)
        g.DrawString("Patient", lblfont, pn.Brush, gx + 230, gy + 2)
        g.DrawString("Net Amt", lblfont, pn.Brush, gx + 420, gy + 2)
        g.DrawString("Paid Amt", lblfont, pn.Brush, gx + 500, gy + 2)
        g.DrawString("Balance", lblfont, pn.Brush, gx + 580, gy + 2)
        gy += 20
        g.DrawLine(pn, gx, gy, rightX, gy)
        gy = gy + 1
        gx = leftX + 3
        Dim dt As DataTable
        Dim str As String

        ' Assigned without a cast, so here DataGrid1 must be bound directly to a DataTable, unlike
        ' PrintDeptReport.
        dt = DataGrid1.DataSource
        lblfont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        While True
            dr = dt.Rows(i)

            g.DrawString(i + 1, lblfont, pn.Brush, gx, gy + 2)
            g.DrawString(dr("prefno"), lblfont, pn.Brush, gx + 45, gy + 2)
            ' rdate is shown as day-month-two-digit-year, the same pattern as the title range.
            g.DrawString(Format(dr("rdate"), "dd-MM-yy"), lblfont, pn.Brush, gx + 100, gy + 2)
            g.DrawString(dr("pname"), lblfont, pn.Brush, gx + 180, gy + 2)

            str = Format(Val(dr("namt")), "0.00").PadLeft(15, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 350, gy + 2)
            ' tr, tp and tb sum net, paid and balance in the same pass that draws them, so the
            ' last page's totals cover all pages.
            tr += Val(dr("namt"))

            str = Format(Val(dr("pamt")), "0.00").PadLeft(15, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 430, gy + 2)
            tp += Val(dr("pamt"))

            str = Format(Val(dr("bamt")), "0.00").PadLeft(15, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 510, gy + 2)
            tb += Val(dr("bamt"))

            gy += 25
            i += 1
            ' Same end-then-space check as the other reports, with a 25-unit row height and a
            ' 100-unit reserve at the bottom.
            If i = dt.Rows.Count Then
                nextpage = False
                Exit While
            ElseIf gy + 100 > e.PageBounds.Height Then
                nextpage = True
                Exit While
            End If
        End While
        gy = gy + 1
        g.DrawLine(pn, gx, gy, rightX, gy)
        If nextpage = True Then
            g.DrawString("Page No:" & pageno & ", Cont...", lblfont, pn.Brush, gx, gy + 1)
            e.HasMorePages = True
            pageno += 1
        Else

            ' Totals are printed only after the last row, using their own padding widths and x
            ' offsets rather than those of the rows.
            str = Format(tr, "0.00").PadLeft(15, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 340, gy + 2)
            str = Format(tp, "0.00").PadLeft(12, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 465, gy + 2)
            str = Format(tb, "0.00").PadLeft(12, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 550, gy + 2)


            g.DrawLine(pn, gx, gy + 20, rightX, gy + 20)
            g.DrawString("Page No:" & pageno & ", END OF REOPRT.", lblfont, pn.Brush, gx, gy)
        End If
    End Sub

    ''' <summary>
    ''' Prints one page of the per-patient amount breakdown: date, patient, then lab, X-ray, ECG,
    ''' USG (scamt) and total amounts, summed into tr, tp, tb, tc and namt.
    ''' </summary>
    Sub PrintDrLabXrayECGRef(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim x As String
        Dim dr As DataRow
        Dim g As Graphics = e.Graphics
        Dim pn As New Pen(System.Drawing.Color.Black)
        Dim lblfont As New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim gx As Integer = leftX
        Dim gy As Integer = topX
        ' The widest rule here, since this layout has five amount columns, the last headed at gx +
        ' 660.
        Dim rightX As Integer = 775


        dr = CLayer.getDataRow("select * from billtext")
        If Not dr Is Nothing Then
            x = dr("cname")
        Else
            x = "THE COMPANY NAME "
        End If
        Dim fntstyle As FontStyle = FontStyle.Regular

        Dim strary() As String = x.Split("$")

        If strary.Length > 4 Then fntstyle = Integer.Parse(strary(4))
        lblfont = New System.Drawing.Font("Times New Roman", 16, FontStyle.Regular)
        g.DrawString(strary(0), lblfont, pn.Brush, 50, 20)

        lblfont = New System.Drawing.Font("Times New Roman", 12, FontStyle.Regular)
        g.DrawString("Dr. wise collection from " & Format(Dtp1.Value, "dd-MM-yy") & " to " & Format(Dtp2.Value, "dd-MM-yy"), lblfont, pn.Brush, 50, 45)
        g.DrawString("Dr. Name " & List1.Text, lblfont, pn.Brush, 50, 65)

        gy = topX
        gx = leftX
        pn.DashStyle = Drawing2D.DashStyle.Dot
        g.DrawLine(pn, gx, gy - 5, rightX, gy - 5)
        lblfont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
        g.DrawString("Ref Date", lblfont, pn.Brush, gx + 5, gy + 2)
        g.DrawString("Patient", lblfont, pn.Brush, gx + 100, gy + 2)
        g.DrawString("Lab Amt", lblfont, pn.Brush, gx + 300, gy + 2)
        g.DrawString("XRay Amt", lblfont, pn.Brush, gx + 370, gy + 2)
        g.DrawString("ECG Amt", lblfont, pn.Brush, gx + 455, gy + 2)
        g.DrawString("USG", lblfont, pn.Brush, gx + 570, gy + 2)
        g.DrawString("Total ", lblfont, pn.Brush, gx + 660, gy + 2)

        gy += 20
        g.DrawLine(pn, gx, gy, rightX, gy)
        gy = gy + 1
        gx = leftX + 3
        Dim dt As DataTable
        Dim str As String

        ' Requires DataGrid1 bound to a DataTable.
        dt = CType(DataGrid1.DataSource, DataTable)
        While True
            dr = dt.Rows(i)
            ' The font is recreated on each row because the text columns use Arial and the amounts
            ' use Courier New; the Courier font left after the loop is the one the continuation
            ' line uses.
            lblfont = New System.Drawing.Font("Arial", 10, FontStyle.Regular)
            ' bdate is drawn as stored, not reformatted like rdate in PrintDrReport.
            g.DrawString(dr("bdate"), lblfont, pn.Brush, gx, gy + 2)
            g.DrawString(dr("pname"), lblfont, pn.Brush, gx + 90, gy + 2)


            lblfont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
            tr += Val(dr("lamt"))
            ' Padding to 8 characters fits amounts up to 99999.99; longer values push the text
            ' right.
            str = Format(Val(dr("lamt")), "0.00").PadLeft(8, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 275, gy + 2)
            tp += Val(dr("xamt"))
            str = Format(Val(dr("xamt")), "0.00").PadLeft(8, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 360, gy + 2)
            tb += Val(dr("eamt"))
            str = Format(Val(dr("eamt")), "0.00").PadLeft(8, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 440, gy + 2)
            tc += Val(dr("scamt"))
            str = Format(Val(dr("scamt")), "0.00").PadLeft(8, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 540, gy + 2)
            ' namt collects the row totals and, like the other totals, is kept across page calls.
            namt += Val(dr("totamt"))
            str = Format(Val(dr("totamt")), "0.00").PadLeft(8, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 640, gy + 2)

            gy += 25
            i += 1
            If i = dt.Rows.Count Then
                nextpage = False
                Exit While
            ElseIf gy + 100 > e.PageBounds.Height Then
                nextpage = True
                Exit While
            End If
        End While
        gy = gy + 1
        g.DrawLine(pn, gx, gy, rightX, gy)
        If nextpage = True Then
            g.DrawString("Page No:" & pageno & ", Cont...", lblfont, pn.Brush, gx, gy + 1)
            e.HasMorePages = True
            pageno += 1
        Else
            ' Totals use bold Courier 11, so each is padded to its own width rather than the rows'
            ' 8.
            lblfont = New System.Drawing.Font("Courier New", 11, FontStyle.Bold)
            str = Format(tr, "0.00").PadLeft(15, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 190, gy + 2)
            str = Format(tp, "0.00").PadLeft(10, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 330, gy + 2)
            str = Format(tb, "0.00").PadLeft(10, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 415, gy + 2)
            str = Format(tc, "0.00").PadLeft(10, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 520, gy + 2)
            str = Format(namt, "0.00").PadLeft(10, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 620, gy + 2)
            g.DrawLine(pn, gx, gy + 20, rightX, gy + 20)
            g.DrawString("Page No:" & pageno & ", END OF REOPRT.", lblfont, pn.Brush, gx, gy)
        End If

    End Sub

    ''' <summary>
    ''' Prints the same breakdown without the USG column, reading labamt, xrayamt, ecgamt and
    ''' totamt, and leaving tc untouched.
    ''' </summary>
    Public Sub PrintDrLabXrayECG(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim x As String
        Dim dr As DataRow
        Dim g As Graphics = e.Graphics
        Dim pn As New Pen(System.Drawing.Color.Black)
        Dim lblfont As New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim gx As Integer = leftX
        Dim gy As Integer = topX
        Dim rightX As Integer = 720
        dr = CLayer.getDataRow("select * from billtext")
        If Not dr Is Nothing Then
            x = dr("cname")
        Else
            x = "THE COMPANY NAME "
        End If
        Dim fntstyle As FontStyle = FontStyle.Regular

        Dim strary() As String = x.Split("$")

        If strary.Length > 4 Then fntstyle = Integer.Parse(strary(4))
        lblfont = New System.Drawing.Font("Times New Roman", 16, FontStyle.Regular)
        g.DrawString(strary(0), lblfont, pn.Brush, 50, 20)
        lblfont = New System.Drawing.Font("Times New Roman", 12, FontStyle.Regular)
        g.DrawString("Dr. wise collection from " & Format(Dtp1.Value, "dd-MM-yy") & " to " & Format(Dtp2.Value, "dd-MM-yy"), lblfont, pn.Brush, 50, 45)
        g.DrawString("Dr. Name " & List1.Text, lblfont, pn.Brush, 50, 65)
        gy = topX
        gx = leftX
        pn.DashStyle = Drawing2D.DashStyle.Dot
        g.DrawLine(pn, gx, gy - 5, rightX, gy - 5)
        lblfont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
        g.DrawString("Ref Date", lblfont, pn.Brush, gx + 5, gy + 2)
        g.DrawString("Patient", lblfont, pn.Brush, gx + 100, gy + 2)
        g.DrawString("Lab Amt", lblfont, pn.Brush, gx + 300, gy + 2)
        g.DrawString("XRay Amt", lblfont, pn.Brush, gx + 390, gy + 2)
        g.DrawString("ECG Amt", lblfont, pn.Brush, gx + 480, gy + 2)
        g.DrawString("Total ", lblfont, pn.Brush, gx + 590, gy + 2)


        gy += 20
        g.DrawLine(pn, gx, gy, rightX, gy)
        gy = gy + 1
        gx = leftX + 3
        Dim dt As DataTable
        Dim str As String

        ' Unlike PrintDrLabXrayECGRef, this expects a DataSet and prints its first table.
        dt = CType(DataGrid1.DataSource, DataSet).Tables(0)
        While True
            dr = dt.Rows(i)
            ' Rows here use 11-point fonts, one size larger than the USG variant, at the same
            ' 25-unit spacing.
            lblfont = New System.Drawing.Font("Arial", 11, FontStyle.Regular)
            g.DrawString(dr("bdate"), lblfont, pn.Brush, gx, gy + 2)
            g.DrawString(dr("pname"), lblfont, pn.Brush, gx + 90, gy + 2)


            lblfont = New System.Drawing.Font("Courier New", 11, FontStyle.Regular)
            tr += Val(dr("labamt"))
            str = Format(Val(dr("labamt")), "0.00").PadLeft(8, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 280, gy + 2)
            tp += Val(dr("xrayamt"))
            str = Format(Val(dr("xrayamt")), "0.00").PadLeft(8, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 370, gy + 2)
            tb += Val(dr("ecgamt"))
            str = Format(Val(dr("ecgamt")), "0.00").PadLeft(8, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 460, gy + 2)
            namt += Val(dr("totamt"))
            str = Format(Val(dr("totamt")), "0.00").PadLeft(8, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 560, gy + 2)

            gy += 25
            i += 1
            If i = dt.Rows.Count Then
                nextpage = False
                Exit While
            ElseIf gy + 100 > e.PageBounds.Height Then
                nextpage = True
                Exit While
            End If
        End While
        gy = gy + 1
        g.DrawLine(pn, gx, gy, rightX, gy)
        If nextpage = True Then
            g.DrawString("Page No:" & pageno & ", Cont...", lblfont, pn.Brush, gx, gy + 1)
            e.HasMorePages = True
            pageno += 1
        Else
            lblfont = New System.Drawing.Font("Courier New", 11, FontStyle.Bold)
            str = Format(tr, "0.00").PadLeft(15, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 210, gy + 2)
            str = Format(tp, "0.00").PadLeft(10, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 355, gy + 2)
            str = Format(tb, "0.00").PadLeft(10, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 445, gy + 2)
            ' namt, not tc, holds the grand total in this layout; the closing rule sits at gy +
            ' 20, just under the totals.
            str = Format(namt, "0.00").PadLeft(10, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 545, gy + 2)

            g.DrawLine(pn, gx, gy + 20, rightX, gy + 20)
            g.DrawString("Page No:" & pageno & ", END OF REOPRT.", lblfont, pn.Brush, gx, gy)
        End If

    End Sub
End Class
