' Shows one of three lab reports in a grid and prints it: tests sent to outside labs, money
' collected, or bills still due. setup_Form must run first, because it alone sets FType, and every
' load, reload and print routine picks its branch from FType. Each load method builds an SQL query
' from the two date pickers, the combo box and, for outside tests, the search box. It binds the
' result to that report's grid, puts a total in LabFoot and the row count in Label3. Printing
' walks the bound grid table page by page, using row, page and total counters kept in form fields
' and reset in BeginPrint.
Imports System.Data.Odbc
Imports ODBCCLayer.Clayer
Public Class FrmLabView
    ''' <summary>
    ''' Chooses which report the form shows. It is set only in setup_Form and read by every dispatch
    ''' below.
    ''' </summary>
    Dim FType As LabViewTypes

    ''' <summary>
    ''' Sets both dates to today and shows only the grid for the chosen report. Whichever grid is
    ''' shown is moved to Dg1's position. Setting Cmb1.SelectedIndex to 0 raises
    ''' Cmb1_SelectedIndexChanged, and that handler loads the first result.
    ''' </summary>
    Public Sub setup_Form(ByVal x As LabViewTypes)
        ' FType must be assigned before SelectedIndex changes below, because the change handler
        ' dispatches on FType.
        FType = x
        Dtp2.Value = Today.Date
        Dtp1.Value = Today.Date
        Lab2.Text = "Select Date"
        Select Case FType
            Case LabViewTypes.OutwordTest
                fillList(Cmb1, "select lab_code from col_labs order by lab_code")
                ' View All goes in at index 0, ahead of the entries fillList adds.
                ' load_BillSummary and print_outWordSummary both treat index 0 as "all labs".
                Cmb1.Items.Insert(0, "View All")
                Lab1.Text = "Select Lab"
                Me.Text = "Outword Test Details"
                Dg1.Visible = True
                dg2.Visible = False
                DgDueBill.Visible = False
                Cmb1.SelectedIndex = 0
            Case LabViewTypes.Collection
                TextBox1.Visible = False
                ' Item order is significant: load_CollSummary maps index 0 to all, 1 to cash, 2 to
                ' non-cash, 3 to LabFees and 4 to LabFees(Balance).
                Cmb1.Items.Add("View All")
                Cmb1.Items.Add("All Cash Collection")
                Cmb1.Items.Add("All Bank Collection")
                Cmb1.Items.Add("Billing Collection")
                Cmb1.Items.Add("Due Collection")
                Me.Text = "Collection Details"
                Lab1.Text = "Select category"
                clmbalamt.Visible = False
                ClmPaidAmt.Visible = False
                Dg1.Visible = False
                DgDueBill.Visible = False
                dg2.Visible = True
                ' dg2 takes Dg1's place so the collection grid appears where the hidden one was.
                dg2.Location = Dg1.Location
                Cmb1.SelectedIndex = 0
                Label1.Text = "Total Collection"
            Case LabViewTypes.DueBills
                Cmb1.Visible = False
                Lab1.Visible = False
                TextBox1.Visible = False
                Me.Text = "Due Bills"
                Dg1.Visible = False
                dg2.Visible = False
                DgDueBill.Visible = True
                DgDueBill.Location = Dg1.Location
                clmcateg.Visible = False
                Label1.Text = "Total Due"
                ' This report has no combo selection, so no change event fires, and the report is
                ' loaded directly.
                load_DueBillSummary()
        End Select
    End Sub
    ''' <summary>
    ''' Joins patients to bill_det by bill number and filters by date range, lab and the search
    ''' text. The result is bound to Dg1, and the sum of dueamt (the item cost) goes to LabFoot.
    ''' </summary>
    Public Sub load_BillSummary()
        ' pdet joins name, sex and age into one column; print_outWordSummary prints it as a single
        ' field.
        Dim flds As String = "billno,patients.rdate, pname+','+psex+','+cstr(page) As pdet,iname,icost as dueamt,col_lab,dname"
        Dim tabs As String = "patients, bill_det"
        Dim link As String = "patients.refno=bill_det.billno"
        ' The upper bound, left out, is midnight at the start of the day after Dtp2. A range
        ' ending on day D therefore covers all of day D.
        Dim datecheck As String = "patients.rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and patients.rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "#"
        Dim clabcheck As String
        Dim strcheck As String
        If Cmb1.SelectedIndex = 0 Then
            ' View All still leaves out rows whose col_lab is 'Nil', so only tests assigned to a
            ' lab are listed.
            clabcheck = "col_lab<>'Nil'"
        Else
            ' Single quotes are doubled so a quote in the lab code can't end the SQL string
            ' literal early.
            clabcheck = "col_lab='" & Cmb1.Text.Replace("'", "''") & "'"
        End If
        ' The text is matched as a substring of patient name, bill number or test name. With an
        ' empty box the pattern is '%%', which places no limit. Example: typing 12 keeps bill 1203
        ' and any name or test containing 12.
        strcheck = "pname like '%" & TextBox1.Text.Replace("'", "''") & "%' OR billno like '%" & TextBox1.Text.Replace("'", "''") & "%' OR iname like '%" & TextBox1.Text.Replace("'", "''") & "%'"

        ' Each clause is wrapped in parentheses so the ORs inside strcheck stay grouped and don't
        ' combine with the surrounding ANDs.
        Dim qry As String = "select " & flds & " from " & tabs & " where (" & link & ") AND (" & datecheck & ") AND (" & clabcheck & ") AND (" & strcheck & ")order by patients.rdate,refno"
        Dim dt As DataTable = getDataTable(qry)
        Dg1.DataSource = dt
        ' The Nothing check guards only the total. The grid is bound and Label3 is read either
        ' way.
        If dt IsNot Nothing Then
            Dim n
            Try
                ' With no rows the sum is DBNull and the footer shows 0.00. Example: 12345.6 is
                ' shown as "12,345.60".
                LabFoot.Text = "0.00"
                ' An empty filter string makes Compute sum dueamt over every row in the table.
                n = dt.Compute("sum(dueamt)", "")
                If Not n Is System.DBNull.Value Then
                    n = Format(Val(n), "##,##0.00")
                    LabFoot.Text = n
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        Label3.Text = dt.Rows.Count
    End Sub
    ''' <summary>
    ''' Joins patients to acc_entry, where acc_entry.edesc holds the bill reference, filtered by
    ''' entry date and category. The cash and non-cash sums are computed separately and written to
    ''' LabFoot as one line.
    ''' </summary>
    Public Sub load_CollSummary()
        Dim flds As String = "refno,rdate,edate, pname+'('+psex+','+cstr(page)+')' As pdet,incamt,ahead+' '+ehead as entry_note,ehead"
        Dim tabs As String = "patients, acc_entry"
        Dim link As String = "patients.refno=acc_entry.edesc"
        ' Unlike the other two reports, this range filters on the entry date (edate) and uses
        ' BETWEEN.
        Dim datecheck As String = "edate between #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and #" & Format(Dtp2.Value, "dd-MMM-yyyy") & "#"
        Dim clabcheck As String
        If Cmb1.SelectedIndex = 0 Then
            ' "1" is a filter that holds for every row, so View All adds no real condition.
            clabcheck = "1"
        ElseIf Cmb1.SelectedIndex = 1 Then
            clabcheck = "ehead='CASH'"
        ElseIf Cmb1.SelectedIndex = 2 Then
            ' Any head other than 'CASH' counts as bank, both here and in the totals below.
            clabcheck = "ehead<>'CASH'"
        ElseIf Cmb1.SelectedIndex = 3 Then
            clabcheck = "ahead='LabFees'"
        ElseIf Cmb1.SelectedIndex = 4 Then
            clabcheck = "ahead='LabFees(Balance)'"
        End If

        Dim qry As String = "select " & flds & " from " & tabs & " where (" & link & ") AND (" & datecheck & ") AND (" & clabcheck & ") order by edate,edesc"
        Dim dt As DataTable = getDataTable(qry)
        dg2.DataSource = dt
        ' Starting at "0" means the footer shows zero when the query returns no table.
        Dim n As Object = "0"
        If dt IsNot Nothing Then
            Try
                ' Sums only cash rows. With no matching rows Compute returns DBNull, which is
                ' turned into 0 further down.
                n = dt.Compute("sum(incamt)", "ehead='CASH'")
                If Not n Is System.DBNull.Value Then
                    ' The format has no thousands separator. This matters because Val later reads
                    ' the string back, and Val stops at a comma.
                    n = Format(Val(n), "####0.00")
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        Dim m As Object = "0"
        If dt IsNot Nothing Then
            Try
                m = dt.Compute("sum(incamt)", "ehead<>'CASH'")
                If Not m Is System.DBNull.Value Then
                    m = Format(Val(m), "####0.00")
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        If n Is DBNull.Value Then n = 0
        If m Is DBNull.Value Then m = 0
        ' Example: cash rows of 100 and 50.5 and one bank row of 200 give "Total: 350.50 (Cash:
        ' 150.50,Bank: 200.00)". print_CollSummary copies this text into its footer.
        LabFoot.Text = "Total: " & Format((Val(n) + Val(m)), "####0.00") & " (Cash: " & n & ",Bank: " & m & ")"
        Label3.Text = dt.Rows.Count
    End Sub
    ''' <summary>
    ''' Reads patients only. It works out net (tamt-damt), paid (pamt+bank_amt) and balance, keeps
    ''' bills with a positive balance, and sums bal_amt into LabFoot.
    ''' </summary>
    Public Sub load_DueBillSummary()
        Dim flds As String = "refno,rdate, pname+','+psex+','+cstr(page) As pdet,tamt-damt as net_amt,pamt+bank_amt as paid_amt,tamt-damt-pamt-bank_amt as bal_amt"
        Dim tabs As String = "patients"
        ' Restates the bal_amt expression as the filter. Example: tamt 500, damt 50, pamt 200 and
        ' bank_amt 100 give net 450, paid 300 and balance 150, so the bill is kept. A fully paid
        ' bill has balance 0 and is dropped.
        Dim cond As String = "tamt-damt-pamt-bank_amt>0"
        ' Half-open range like load_BillSummary's, so every part of Dtp2's day is included.
        Dim datecheck As String = "rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "#"
        Dim qry As String = "select " & flds & " from " & tabs & " where  (" & cond & ") AND (" & datecheck & ") order by rdate,refno"
        Dim dt As DataTable = getDataTable(qry)

        DgDueBill.DataSource = dt
        If dt IsNot Nothing Then
            Dim n
            Try
                LabFoot.Text = "0.00"
                ' Total outstanding over all listed bills. print_DueBillSummary arrives at the
                ' same figure by adding rows as it prints.
                n = dt.Compute("sum(bal_amt)", "")
                If Not n Is System.DBNull.Value Then
                    n = Format(Val(n), "##,##0.00")
                    LabFoot.Text = n
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        Label3.Text = dt.Rows.Count
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Re-runs the current report, for example after changing the dates, which trigger no
        ' reload of their own.
        Select Case FType
            Case LabViewTypes.OutwordTest
                load_BillSummary()
            Case LabViewTypes.Collection
                load_CollSummary()
            Case LabViewTypes.DueBills
                load_DueBillSummary()
        End Select
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Every keystroke re-runs the outside-test query, so the grid narrows as the user types. The
    ''' box is hidden for the other report types.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        load_BillSummary()
    End Sub

    ''' <summary>
    ''' Intentionally empty: all setup happens in setup_Form.
    ''' </summary>
    Private Sub FrmLabView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Fires when the user picks a new category or lab. It also fires during setup_Form, which
    ''' gives the first load.
    ''' </summary>
    Private Sub Cmb1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb1.SelectedIndexChanged
        Select Case FType
            Case LabViewTypes.OutwordTest
                load_BillSummary()
            Case LabViewTypes.Collection
                load_CollSummary()
            Case LabViewTypes.DueBills
                load_DueBillSummary()
        End Select
    End Sub
    ''' <summary>
    ''' Print state kept between PrintPage calls: i is the next row to print, pageno the current
    ''' page, and currRow, leftX and topX are set here and in BeginPrint.
    ''' </summary>
    Dim leftX, topX, i, pageno, currRow As Integer
    ''' <summary>
    ''' Set by each print routine to tell whether rows remain after this page.
    ''' </summary>
    Dim nextpage As Boolean
    ''' <summary>
    ''' Running amount totals for the whole print job. namt is used by all three routines; pamt and
    ''' bamt are used only by the due-bill routine.
    ''' </summary>
    Dim namt, pamt, bamt As Double
    Dim tr, tp, tb As Double
    ''' <summary>
    ''' Runs at the start of each print job, including the one behind the preview. It resets the
    ''' counters so output starts at row 0 with zero totals; without it a second run would begin
    ''' where the last stopped and add onto the old totals.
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
        namt = 0
        pamt = 0
        bamt = 0
        pageno = 1
    End Sub

    'this procedure is called when the new page is started
    Private Sub PDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PDoc.PrintPage
        ' PrintPage is raised once per page for as long as the routine sets HasMorePages.
        Select Case FType
            Case LabViewTypes.OutwordTest
                print_outWordSummary(e)
            Case LabViewTypes.Collection
                print_CollSummary(e)
            Case LabViewTypes.DueBills
                print_DueBillSummary(e)
        End Select
    End Sub

    ''' <summary>
    ''' Each page gets a header (company line, title, column headings), then rows from Dg1's table
    ''' starting at the shared index i. It ends with either a continuation line or the grand total.
    ''' </summary>
    Public Sub print_outWordSummary(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim pagebounds As Rectangle = e.PageBounds
        Dim rs As String

        Dim r As DataRow

        Dim g As Graphics = e.Graphics
        leftX = 40
        topX = 50
        Dim x As Integer = leftX
        Dim y As Integer = topX
        Dim printFont As Font
        ' Only the text before the first "$" in billtext.cname is printed. If the query returns no
        ' row, a placeholder name is printed.
        r = ODBCCLayer.CLayer.getDataRow("select * from billtext")
        Dim tit1 As String
        If r IsNot Nothing Then
            tit1 = r!cname
        Else
            tit1 = "THE COMPANY NAME "
        End If
        Dim t() As String = tit1.Split("$")
        printFont = New Font("Times New Roman", 14, FontStyle.Regular)
        g.DrawString(t(0), printFont, Brushes.Black, x, y)
        y = y + 25
        printFont = New Font("Times New Roman", 12, FontStyle.Bold)
        ' Index 0 is View All, so the title names a lab only when one is selected.
        If Cmb1.SelectedIndex = 0 Then
            g.DrawString("Sample Send To Other labs From " & Dtp1.Text & " To " & Dtp2.Text, printFont, Brushes.Black, x, y)
        Else
            g.DrawString("Sample Send To :" & Cmb1.Text & " From " & Dtp1.Text & " To " & Dtp2.Text, printFont, Brushes.Black, x, y)
        End If

        y = y + 25
        g.DrawLine(Pens.Black, leftX - 5, y - 2, pagebounds.Width - 45, y - 2)
        y = y + 3
        '----------------------------------
        printFont = New Font("Times New Roman", 10, FontStyle.Bold)

        g.DrawString("Sl.No", printFont, Brushes.Black, x + 0, y)
        g.DrawString("Bill No", printFont, Brushes.Black, x + 40, y)
        g.DrawString("Date", printFont, Brushes.Black, x + 120, y)
        g.DrawString("Party Name", printFont, Brushes.Black, x + 170, y)
        g.DrawString("Test Name", printFont, Brushes.Black, x + 450, y)
        g.DrawString("Amount", printFont, Brushes.Black, x + 690, y)

        y = y + 25
        g.DrawLine(Pens.Black, leftX - 5, y, pagebounds.Width - 45, y)
        y = y + 2

        ' Prints exactly what the last load_BillSummary bound, so the printout matches the grid's
        ' current filter and order.
        Dim dt As DataTable = Dg1.DataSource
        Dim oldDate As String = ""
        While i < dt.Rows.Count
            r = dt.Rows(i)
            x = leftX
            printFont = New Font("Ariel", 10, FontStyle.Regular)
            ' i is not reset per page, so serial numbers carry on across pages.
            g.DrawString(i + 1, printFont, Brushes.Black, x, y + 2)
            x = x + 25
            g.DrawString(r!billno, printFont, Brushes.Black, x, y + 2)

            x = leftX + 100
            ' A date is printed only when it differs from the previous row, and rows are ordered
            ' by date. oldDate is local, so the first row on each page always shows its date.
            ' Example: three bills on one day show the date once.
            If Not oldDate = Format(r!rdate, "dd/MM/yy") Then
                oldDate = Format(r!rdate, "dd/MM/yy")
                g.DrawString(oldDate, printFont, Brushes.Black, x, y + 2)
            End If
            x = leftX + 170

            g.DrawString(r!pdet.ToString, printFont, Brushes.Black, x, y + 2)
            printFont = New Font("Courier New", 10, FontStyle.Regular)
            x = leftX + 450
            g.DrawString(r!iname.ToString, printFont, Brushes.Black, x, y + 2)
            printFont = New Font("Courier New", 10, FontStyle.Regular)
            x = leftX + 650
            namt = namt + Val(r!dueamt)
            ' The amount is padded to 10 characters in a fixed-width font so the values line up on
            ' the right. Example: 45.5 becomes "45.50" with five leading spaces.
            rs = Format(Val(r!dueamt), "0.00").PadLeft(10, " ")
            g.DrawString(rs, printFont, Brushes.Black, x, y + 2)

            x = leftX + 520
            y = y + 28
            i = i + 1
            ' The last-row test runs before the space test, so the final page ends with the total
            ' rather than "Cont...".
            If i = dt.Rows.Count Then
                nextpage = False
                Exit While
            End If
            ' check to see if more lines can be printed
            If (y + 150) > e.PageBounds.Height Then
                nextpage = True
                Exit While
            End If
        End While
        y = y + 1
        g.DrawLine(Pens.Black, leftX - 5, y, pagebounds.Width - 45, y)
        x = leftX
        If nextpage Then
            g.DrawString("Page No:" & pageno & ", Cont...", printFont, Brushes.Black, x, y + 1)
            ' HasMorePages makes PrintPage run again, and it continues from the row in i.
            e.HasMorePages = True
            pageno = pageno + 1
        Else
            printFont = New Font("Courier New", 11, FontStyle.Bold)
            ' namt has added up every row since BeginPrint, so this is the total for the whole
            ' report, not just this page.
            rs = Format(namt, "0.00").PadLeft(12, " ")
            g.DrawString(rs, printFont, Brushes.Black, x + 480, y + 5)
            g.DrawString("Page No:" & pageno & ", END OF REOPRT.         TOTAL DUE AMOUNT :", printFont, Brushes.Black, x, y + 5)
            g.DrawLine(Pens.Black, leftX - 5, y + 30, pagebounds.Width - 45, y + 30)
        End If

    End Sub
    ''' <summary>
    ''' Uses the same page layout and paging as print_outWordSummary, on dg2's table. Dates are
    ''' grouped by entry date, and the footer reuses LabFoot's cash/bank line.
    ''' </summary>
    Public Sub print_CollSummary(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim pagebounds As Rectangle = e.PageBounds
        Dim rs As String

        Dim r As DataRow

        Dim g As Graphics = e.Graphics
        leftX = 40
        topX = 50
        Dim x As Integer = leftX
        Dim y As Integer = topX
        Dim printFont As Font
        r = ODBCCLayer.CLayer.getDataRow("select * from billtext")
        Dim tit1 As String
        If r IsNot Nothing Then
            tit1 = r!cname
        Else
            tit1 = "THE COMPANY NAME "
        End If
        Dim t() As String = tit1.Split("$")
        printFont = New Font("Times New Roman", 14, FontStyle.Regular)
        g.DrawString(t(0), printFont, Brushes.Black, x, y)
        y = y + 25
        printFont = New Font("Times New Roman", 12, FontStyle.Bold)
        g.DrawString("Collection Details From " & Dtp1.Text & " To " & Dtp2.Text, printFont, Brushes.Black, x, y)
        y = y + 25
        g.DrawLine(Pens.Black, leftX - 5, y - 2, pagebounds.Width - 45, y - 2)
        y = y + 3
        '----------------------------------
        printFont = New Font("Times New Roman", 9, FontStyle.Bold)
        g.DrawString("S.No", printFont, Brushes.Black, x + 0, y)
        g.DrawString("Bill No", printFont, Brushes.Black, x + 30, y)
        g.DrawString("Bill Date", printFont, Brushes.Black, x + 100, y)
        g.DrawString("Rec Date", printFont, Brushes.Black, x + 170, y)
        g.DrawString("Party Name", printFont, Brushes.Black, x + 240, y)
        g.DrawString("Amount", printFont, Brushes.Black, x + 460, y)
        g.DrawString("Details", printFont, Brushes.Black, x + 525, y)

        y = y + 25
        g.DrawLine(Pens.Black, leftX - 5, y, pagebounds.Width - 45, y)
        y = y + 2


        Dim dt As DataTable = dg2.DataSource
        Dim oldDate As String = ""
        While i < dt.Rows.Count
            r = dt.Rows(i)
            x = leftX
            printFont = New Font("Ariel", 9, FontStyle.Regular)
            g.DrawString(i + 1, printFont, Brushes.Black, x, y + 2)
            x = x + 25
            g.DrawString(r!refno, printFont, Brushes.Black, x, y + 2)

            x = leftX + 100
            ' Grouping uses edate, the order load_CollSummary sorts by. The bill date in the next
            ' column is printed on every row.
            If Not oldDate = Format(r!edate, "dd/MM/yy") Then
                oldDate = Format(r!edate, "dd/MM/yy")
                g.DrawString(oldDate, printFont, Brushes.Black, x, y + 2)
            End If
            x = leftX + 170
            g.DrawString(Format(r!rdate, "dd/MM/yy"), printFont, Brushes.Black, x, y + 2)
            x = leftX + 240
            g.DrawString(r!pdet.ToString, printFont, Brushes.Black, x, y + 2)
            printFont = New Font("Courier New", 8, FontStyle.Regular)
            x = leftX + 440
            namt = namt + Val(r!incamt)
            rs = Format(Val(r!incamt), "0.00").PadLeft(10, " ")
            g.DrawString(rs, printFont, Brushes.Black, x, y + 2)

            x = leftX + 520
            ' entry_note is the account head plus the cash/bank head, so the printed detail shows
            ' how the amount was received.
            g.DrawString(r!entry_note.ToString, printFont, Brushes.Black, x, y + 2)
            y = y + 28
            i = i + 1
            If i = dt.Rows.Count Then
                nextpage = False
                Exit While
            End If
            ' check to see if more lines can be printed
            If (y + 150) > e.PageBounds.Height Then
                nextpage = True
                Exit While
            End If
        End While
        y = y + 1
        g.DrawLine(Pens.Black, leftX - 5, y, pagebounds.Width - 45, y)
        x = leftX
        If nextpage Then
            g.DrawString("Page No:" & pageno & ", Cont...", printFont, Brushes.Black, x, y + 1)
            e.HasMorePages = True
            pageno = pageno + 1
        Else
            printFont = New Font("Courier New", 11, FontStyle.Bold)
            ' Prints LabFoot's text as the total, so the printed cash/bank figures match the
            ' screen.
            g.DrawString(LabFoot.Text, printFont, Brushes.Black, x + 300, y + 5)
            g.DrawString("Page No:" & pageno & ", END OF REOPRT.", printFont, Brushes.Black, x, y + 5)
            g.DrawLine(Pens.Black, leftX - 5, y + 30, pagebounds.Width - 45, y + 30)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same paging on DgDueBill's table with three amount columns, each added to its own
    ''' running total. Only the balance total is printed at the end.
    ''' </summary>
    Public Sub print_DueBillSummary(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim pagebounds As Rectangle = e.PageBounds
        Dim rs As String

        Dim r As DataRow

        Dim g As Graphics = e.Graphics
        leftX = 40
        topX = 50
        Dim x As Integer = leftX
        Dim y As Integer = topX
        Dim printFont As Font
        r = ODBCCLayer.CLayer.getDataRow("select * from billtext")
        Dim tit1 As String
        If r IsNot Nothing Then
            tit1 = r!cname
        Else
            tit1 = "THE COMPANY NAME "
        End If
        Dim t() As String = tit1.Split("$")
        printFont = New Font("Times New Roman", 14, FontStyle.Regular)
        g.DrawString(t(0), printFont, Brushes.Black, x, y)
        y = y + 25
        printFont = New Font("Times New Roman", 12, FontStyle.Bold)
        g.DrawString("Due Bill Details From " & Dtp1.Text & " To " & Dtp2.Text, printFont, Brushes.Black, x, y)
        y = y + 25
        g.DrawLine(Pens.Black, leftX - 5, y - 2, pagebounds.Width - 45, y - 2)
        y = y + 3
        '----------------------------------
        printFont = New Font("Times New Roman", 10, FontStyle.Bold)
        g.DrawString("Sl.No", printFont, Brushes.Black, x + 0, y)
        g.DrawString("Bill No", printFont, Brushes.Black, x + 40, y)
        g.DrawString("Date", printFont, Brushes.Black, x + 120, y)
        g.DrawString("Party Name", printFont, Brushes.Black, x + 170, y)
        g.DrawString("Tot Amt", printFont, Brushes.Black, x + 460, y)
        g.DrawString("Paid Amt", printFont, Brushes.Black, x + 575, y)
        g.DrawString("Bal.Amt", printFont, Brushes.Black, x + 680, y)

        y = y + 25
        g.DrawLine(Pens.Black, leftX - 5, y, pagebounds.Width - 45, y)
        y = y + 2


        Dim dt As DataTable = DgDueBill.DataSource
        Dim oldDate As String = ""
        While i < dt.Rows.Count
            r = dt.Rows(i)
            x = leftX
            printFont = New Font("Ariel", 10, FontStyle.Regular)
            g.DrawString(i + 1, printFont, Brushes.Black, x, y + 2)
            x = x + 25
            g.DrawString(r!refno, printFont, Brushes.Black, x, y + 2)

            x = leftX + 100
            If Not oldDate = Format(r!rdate, "dd/MM/yy") Then
                oldDate = Format(r!rdate, "dd/MM/yy")
                g.DrawString(oldDate, printFont, Brushes.Black, x, y + 2)
            End If
            x = leftX + 170
            g.DrawString(r!pdet.ToString, printFont, Brushes.Black, x, y + 2)
            printFont = New Font("Courier New", 10, FontStyle.Regular)
            x = leftX + 425
            ' namt, pamt and bamt follow net, paid and balance in the same order as the columns.
            namt = namt + Val(r!net_amt)
            rs = Format(Val(r!net_amt), "0.00").PadLeft(10, " ")
            g.DrawString(rs, printFont, Brushes.Black, x, y + 2)

            x = leftX + 545
            pamt = pamt + Val(r!paid_amt)
            rs = Format(Val(r!paid_amt), "0.00").PadLeft(10, " ")
            g.DrawString(rs, printFont, Brushes.Black, x, y + 2)
            x = leftX + 650
            bamt = bamt + Val(r!bal_amt)
            rs = Format(Val(r!bal_amt), "0.00").PadLeft(10, " ")
            g.DrawString(rs, printFont, Brushes.Black, x, y + 2)

            y = y + 28
            i = i + 1
            If i = dt.Rows.Count Then
                nextpage = False
                Exit While
            End If
            ' check to see if more lines can be printed
            If (y + 150) > e.PageBounds.Height Then
                nextpage = True
                Exit While
            End If
        End While
        y = y + 1
        g.DrawLine(Pens.Black, leftX - 5, y, pagebounds.Width - 45, y)
        x = leftX
        If nextpage Then
            g.DrawString("Page No:" & pageno & ", Cont...", printFont, Brushes.Black, x, y + 1)
            e.HasMorePages = True
            pageno = pageno + 1
        Else
            printFont = New Font("Courier New", 11, FontStyle.Bold)
            ' bamt covers every printed row, so it equals the bal_amt sum load_DueBillSummary put
            ' in LabFoot for the same rows.
            rs = Format(bamt, "0.00").PadLeft(12, " ")
            g.DrawString(rs, printFont, Brushes.Black, x + 500, y + 5)
            g.DrawString("Page No:" & pageno & ", END OF REOPRT.              TOTAL DUE AMOUNT :", printFont, Brushes.Black, x, y + 5)
            g.DrawLine(Pens.Black, leftX - 5, y + 30, pagebounds.Width - 45, y + 30)
        End If

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' The preview renders PDoc through PDoc's BeginPrint and PrintPage handlers, and printing
        ' from the preview raises BeginPrint again, so the counters start fresh.
        Dim prntdlg As New PrintPreviewDialog
        prntdlg.Document = Me.PDoc
        prntdlg.ShowDialog()

    End Sub
End Class
