' Builds the report views of FrmReports from the patients and QPatientsBill tables for the date
' range in Dtp1 and Dtp2, sometimes narrowed by the entry picked in List1 or CmbFilter.
' BtnOk_Click picks a load_ routine from MyType. Each routine binds its rows to DataGrid1, and the
' bill summary also binds them to DgvBillDetails. Each routine then writes a caption and a totals
' line into LabFoot. print_deptSummary draws the DataSet that load_DeptSummary bound to the grid
' onto printed pages. It keeps the row position and running totals in form-level fields from one
' page event to the next.
Imports ODBCCLayer.CLayer
Imports System.Data.Odbc
Imports LabResMod.clsLabDesign
Imports LabResMod.clsLabdefault
Imports LabResMod.clsPrintLaylout
Imports LabResMod.clsDrSettings
Imports LabResMod.clsResult
Imports LabResMod.clsCashDetails
Imports LabResMod.clsExpence
Imports LabResMod.clsTechnician
Imports LabResMod.clstax
Imports LabResMod.clsRptUser
Imports LabResMod.clsbranch
Imports LabResMod.clsDue
Imports System.Drawing.Printing

Partial Public Class FrmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists each test name with its summed rate and count, then runs a second, ungrouped query
    ''' over the same filter for the grand totals shown in LabFoot.
    ''' </summary>
    Public Sub load_DeptSummary()
        Dim tdr As DataRow
        Dim tds As DataSet
        Dim mstr As String
        ' Index 0 of List1 means all departments, so no idept filter is added; any other index
        ' filters on the department text shown in List1.
        If List1.SelectedIndex = 0 Then
            ' The end date is pushed one day forward and compared with < because rdate can
            ' carry a time of day. Picking 01-Jan-2024 to 31-Jan-2024 queries #01-Jan-2024# up to
            ' but not including #01-Feb-2024#, so bills from any hour of 31 Jan match. A row
            ' stamped exactly at midnight on 01 Feb does not.
            tds = getDataSet("select iname,sum(irate) as irate1,count(iname) as tcount from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# group by iname order by iname")
            tdr = getDataRow("select sum(irate),count(iname) from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "#")
        Else
            ' Apostrophes in the department name are doubled so the name stays one SQL string
            ' literal.
            tds = getDataSet("select iname,sum(irate) as irate1,count(iname) as tcount from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# and idept='" & Replace(List1.Text, "'", "''") & "' group by iname order by iname")
            tdr = getDataRow("select sum(irate),count(iname) from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# and idept='" & Replace(List1.Text, "'", "''") & "'")
        End If
        If Not (tdr Is Nothing) Then
            ' SUM over no matching rows yields a null, so an empty range shows a zero footer
            ' instead of formatting a null.
            If tdr(0) Is DBNull.Value Then
                mstr = "Total Amount : 0.00"
            Else
                ' Val turns the sum into a number first: a sum of 1250.5 over 7 rows gives "Total
                ' Amt: 1250.50 , No. of Test : 7".
                mstr = "Total Amt: " & Format(Val(tdr(0)), "#0.00") & " , No. of Test : " & tdr(1)
            End If
        Else
            ' getDataRow returned Nothing, so no totals are available.
            mstr = "Error"
        End If
        DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text
        ' The table is renamed so SetDataBinding can address it by name; print_deptSummary later
        ' reads Tables(0) of this same DataSet and its iname, irate1 and tcount columns.
        tds.Tables(0).TableName = "DeptReports"
        DataGrid1.SetDataBinding(tds, "DeptReports")
        LabFoot.Text = mstr
    End Sub
    Public Sub load_MonthlySummary()
        Dim tds As DataSet
        ' This report takes no department filter, so the list and its label are hidden.
        List1.Visible = False
        Lab1.Visible = False
        ' Groups by month text such as "Jan-2024"; ordering by CDATE of that text sorts the months
        ' by date rather than alphabetically. Example row: tamt 1000, damt 100, pamt 600, bank_amt
        ' 200 gives namt 900, pamt1 800 and bamt 100.
        tds = getDataSet("select format(rdate,'MMM-yyyy') as rdate1,sum(tamt) as tamt1,sum(damt) as damt1,sum(tamt-damt) as namt,sum(pamt+bank_amt) as pamt1,sum(tamt-damt-pamt-bank_amt) as bamt from patients WHERE rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "#  group by (format(rdate,'MMM-yyyy')) ORDER BY CDATE(format(rdate,'MMM-yyyy')) ")

        DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text
        tds.Tables(0).TableName = "monthly"
        DataGrid1.SetDataBinding(tds, "monthly")
        LabFoot.Text = ""
    End Sub
    Sub load_BillSummary()
        Dim tdt As DataTable
        List1.Visible = False
        Lab1.Visible = False
        ' CmbFilter index 1 keeps only bills with a pamt payment, index 2 only bills with a bank
        ' payment, and any other index keeps every bill in the range.
        If CmbFilter.SelectedIndex = 1 Then
            ' Derived columns per bill: tamt 500, damt 50, pamt 300, bank_amt 100 gives namt 450,
            ' paid_amt 400 and bamt 50.
            tdt = getDataTable("select refno,rdate,pname,paddr,dname,tamt,damt,tamt-damt as namt,pamt,bank_amt,(pamt+bank_amt) as paid_amt,tamt-(damt+pamt+bank_amt) as bamt,page,psex,can_note,scode from patients where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# and pamt>0 order by rdate,refno")
        ElseIf CmbFilter.SelectedIndex = 2 Then
            tdt = getDataTable("select refno,rdate,pname,paddr,dname,tamt,damt,tamt-damt as namt,pamt,bank_amt,(pamt+bank_amt) as paid_amt,tamt-(damt+pamt+bank_amt) as bamt,page,psex,can_note,scode from patients where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# and bank_amt>0 order by rdate,refno")
        Else
            tdt = getDataTable("select refno,rdate,pname,paddr,dname,tamt,damt,tamt-damt as namt,pamt,bank_amt,(pamt+bank_amt) as paid_amt,tamt-(damt+pamt+bank_amt) as bamt,page,psex,can_note,scode from patients where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# order by rdate,refno")
        End If
        If Not (tdt Is Nothing) Then
            Dim total As Object
            Try
                ' Compute returns DBNull when no rows match, so each footer piece is skipped for
                ' an empty range, which starts from zero totals instead.
                If tdt.Rows.Count = 0 Then LabFoot.Text = "Total : 0.00  |  Discount : 0.00  |  Net Amt : 0.00" & vbCrLf & "Received : 0.00(Bank: 0.00 | Cash: 0.00)  |  Due Amt : 0.00"
                ' The footer is built in a fixed order: the Total piece replaces LabFoot.Text and
                ' every later piece appends to it, so reordering these blocks changes the text
                ' layout.
                total = tdt.Compute("sum(tamt)", "")
                If Not (total Is DBNull.Value) Then
                    total = Format(Val(total), "##,##0.00")
                    ' Plain assignment here clears whatever footer an earlier report left.
                    LabFoot.Text = "Total : " & total
                End If
                total = tdt.Compute("sum(damt)", "")
                If Not (total Is DBNull.Value) Then
                    total = Format(Val(total), "##,##0.00")
                    LabFoot.Text += "  |  Discount : " & total
                End If
                total = tdt.Compute("sum(namt)", "")
                If Not (total Is DBNull.Value) Then
                    total = Format(Val(total), "##,##0.00")
                    LabFoot.Text += "  |  Net Amt : " & total
                End If
                total = tdt.Compute("sum(paid_amt)", "")
                If Not (total Is DBNull.Value) Then
                    total = Format(Val(total), "##,##0.00")
                    LabFoot.Text += vbCrLf & "Received : " & total
                End If
                total = tdt.Compute("sum(bank_amt)", "")
                If Not (total Is DBNull.Value) Then
                    total = Format(Val(total), "##,##0.00")
                    ' The bracket opened by the Bank piece is closed by the leading ")" of the Due
                    ' Amt piece.
                    LabFoot.Text += "(Bank: " & total
                End If


                total = tdt.Compute("sum(pamt)", "")
                If Not (total Is DBNull.Value) Then
                    total = Format(Val(total), "##,##0.00")
                    LabFoot.Text += " | Cash: " & total
                End If
                total = tdt.Compute("sum(bamt)", "")
                If Not (total Is DBNull.Value) Then
                    total = Format(Val(total), "##,##0.00")
                    LabFoot.Text += ")  |  Due Amt : " & total
                End If

            Catch ex As Exception
                ' Any failure in Compute shows the full exception text, and the footer keeps
                ' whatever pieces were already added.
                MsgBox(ex.ToString)
            End Try
        End If
        DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text

        ' tdt can be Nothing, so the rename is guarded; binding Nothing leaves both grids empty.
        If Not (tdt Is Nothing) Then tdt.TableName = "DrReport"
        DataGrid1.DataSource = tdt
        ' Both grids are bound to the same DataTable, so they show the same rows.
        DgvBillDetails.DataSource = tdt
    End Sub
    ''' <summary>
    ''' Runs one of two reports depending on MyType: the bills for one test, or the amounts
    ''' collected per department.
    ''' </summary>
    Sub load_TestReport()
        Dim tdr As DataRow
        Dim tds As DataSet
        Dim mstr As String
        If MyType = FrmRecPayViewType.TestRepots Then
            ' Lists the bills for the test named in List1 over the range; the count for the footer
            ' comes from a separate query with the same filter.
            tds = getDataSet("select refno,rdate,pname,paddr,dname from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# and iname='" & Replace(List1.Text, "'", "''") & "' order by refno")
            tdr = getDataRow("select count(iname) as tcount from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# and iname ='" & Replace(List1.Text, "'", "''") & "'")
            If Not (tdr Is Nothing) Then
                If tdr(0) Is DBNull.Value Then
                    mstr = "Total Amount : 0.00"
                Else
                    ' The count is formatted with "#0.00", so 12 tests read "Total Test: 12.00".
                    mstr = "Total Test: " & Format(Val(tdr(0)), "#0.00")
                End If
            Else
                mstr = "Error"
            End If
            DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text
            tds.Tables(0).TableName = "DrReport"
            DataGrid1.SetDataBinding(tds, "DrReport")
            LabFoot.Text = mstr
        ElseIf MyType = FrmRecPayViewType.DeptNetColl Then
            Dim tdss As DataSet
            Dim tdrr As DataRow
            Dim tstr As String
            List1.Visible = False
            Lab1.Visible = False

            ' idept is aliased as iname so the grid shows the same column names as the test-wise
            ' summary; the columns here are irate and tcount.
            tdss = getDataSet("select idept as iname,sum(irate) as irate,count(idept) as tcount from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# group by idept order by idept")
            tdrr = getDataRow("select sum(irate) from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "#")
            If Not (tdrr Is Nothing) Then
                ' The raw sum is appended without formatting.
                tstr = "Total Amount : " & tdrr(0)
            Else
                tstr = "Error"
            End If
            DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text
            tdss.Tables(0).TableName = "DeptReports"
            DataGrid1.SetDataBinding(tdss, "DeptReports")
            LabFoot.Text = tstr
        End If
    End Sub
    Sub load_PendingResults()
        Dim tds As DataSet
        Dim mstr As String
        Dim iCount As Integer
        List1.Visible = False
        Lab1.Visible = False

        ' A test counts as pending when its ruser is the literal text 'Nil'.
        tds = getDataSet("select refno,rdate,iname from QpatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# and ruser='Nil' order by rdate, refno")

        iCount = 0
        ' iCount stays zero if the DataSet or its first table cannot be read.
        Try
            iCount = tds.Tables(0).Rows.Count
        Catch ex As Exception

        End Try
        mstr = "Total Records : " & iCount
        DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text
        tds.Tables(0).TableName = "DeptReports"
        DataGrid1.SetDataBinding(tds, "DeptReports")
        LabFoot.Text = mstr

    End Sub
    Sub load_User_Bill_Report()
        Dim tdr As DataRow
        Dim tds As DataSet
        Dim mstr As String
        ' Bills entered under the code picked in List1, matched against scode; the footer count
        ' uses the same filter.
        tds = getDataSet("select refno,rdate,pname,tamt,damt,(tamt-damt) as namt,pamt,namt-pamt-bank_amt as bamt from patients where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# and scode='" & Replace(List1.Text, "'", "''") & "' order by rdate, refno")
        tdr = getDataRow("select count(refno) from patients where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# and scode='" & Replace(List1.Text, "'", "''") & "'")
        If Not (tdr Is Nothing) Then
            mstr = "Total Records : " & tdr(0)
        Else
            mstr = "Error"
        End If
        DataGrid1.CaptionText = "Bills Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", By : " & List1.Text
        tds.Tables(0).TableName = "DrReport"
        DataGrid1.SetDataBinding(tds, "DrReport")
        LabFoot.Text = mstr
    End Sub
    Sub load_User_Result_Report()
        Dim tdr As DataRow
        Dim tds As DataSet
        Dim mstr As String
        ' Filters on resdate, the result date, and on ruser, the user who entered the result, yet
        ' the rows are still ordered by rdate.
        tds = getDataSet("select refno,rdate,resdate,iname,pname,irate,buser from QpatientsBill where resdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and resdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# and ruser='" & Replace(List1.Text, "'", "''") & "' order by rdate, refno")
        tdr = getDataRow("select count(refno) from QpatientsBill where resdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and resdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# and ruser='" & Replace(List1.Text, "'", "''") & "'")
        If Not (tdr Is Nothing) Then
            mstr = "Total Records : " & tdr(0)
        Else
            mstr = "Error"
        End If
        DataGrid1.CaptionText = "Result Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", By : " & List1.Text
        tds.Tables(0).TableName = "DrReport"
        DataGrid1.SetDataBinding(tds, "DrReport")
        LabFoot.Text = mstr
    End Sub
    Sub load_ueser_Result_summary()
        Dim tds As DataSet
        ' Covers every test in the range with both ruser and buser; rdate is converted with cdate
        ' before the comparison and is also repeated as rdate1.
        tds = getDataSet("select refno,rdate,iname,pname,ruser,buser,rdate as rdate1,resdate from QPatientsBill where cdate(rdate) >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and cdate(rdate) < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# order by rdate,refno")
        DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text
        tds.Tables(0).TableName = "DeptReports"
        DataGrid1.SetDataBinding(tds, "DeptReports")
        LabFoot.Text = ""
    End Sub

    ''' <summary>
    ''' Runs the load_ routine that matches MyType; a MyType value not listed here leaves the grid
    ''' unchanged. DeptReports and DeptNetColl both call load_DeptReport.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Select Case MyType
            Case FrmRecPayViewType.DrReport
                load_DrReport()
            Case FrmRecPayViewType.DrDeptReport
                load_DrDeptReport()
            Case FrmRecPayViewType.DrLabXrayECG
                load_DrLabXrayECG()
            Case FrmRecPayViewType.DrLabXrayECGRef
                load_DrLabXrayECGRef()
            Case FrmRecPayViewType.MonthlySummary
                load_MonthlySummary()
            Case FrmRecPayViewType.BillSummary
                load_BillSummary()
            Case FrmRecPayViewType.UserResultSummary
                load_ueser_Result_summary()
            Case FrmRecPayViewType.DeptReports
                load_DeptReport()
            Case FrmRecPayViewType.DeptNetColl
                load_DeptReport()
            Case FrmRecPayViewType.DeptSummary
                load_DeptSummary()
            Case FrmRecPayViewType.TestRepots
                load_TestReport()
            Case FrmRecPayViewType.PendingResults
                load_PendingResults()
            Case FrmRecPayViewType.UserBilling
                load_User_Bill_Report()
            Case FrmRecPayViewType.UserResult
                load_User_Result_Report()
        End Select
    End Sub
    ''' <summary>
    ''' Prints one page of the department test summary ("View All") from the DataSet bound to
    ''' DataGrid1: test name, amount and count per row, with the amount and test totals on the last
    ''' page. Rows and totals carry across pages through i, tr and tp, as in PrintDeptReport.
    ''' </summary>
    Public Sub print_deptSummary(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim dr As DataRow
        Dim g As Graphics = e.Graphics
        Dim pn As New Pen(System.Drawing.Color.Black)
        Dim lblfont As System.Drawing.Font
        Dim gx As Integer = leftX
        Dim gy As Integer = topX
        Dim rightX As Integer = 700
        Dim x As String
        ' The heading comes from the cname field of billtext, and the fallback text is used when
        ' no row is returned.
        dr = getDataRow("select * from billtext")
        If Not dr Is Nothing Then
            x = dr("cname")
        Else
            x = "THE COMPANY NAME "
        End If
        ' Only the text before the first "$" is printed; without a "$" the whole name is printed.
        Dim strary() As String = x.Split("$")
        lblfont = New System.Drawing.Font("Times New Roman", 16, FontStyle.Regular)
        g.DrawString(strary(0), lblfont, pn.Brush, 50, 20)
        lblfont = New System.Drawing.Font("Times New Roman", 12, FontStyle.Regular)
        g.DrawString("Department wise Test Summary from " & Format(Dtp1.Value, "dd-MM-yy") & " to " & Format(Dtp2.Value, "dd-MM-yy"), lblfont, pn.Brush, 50, 45)
        pn.DashStyle = Drawing2D.DashStyle.Dot
        g.DrawLine(pn, gx, gy - 5, rightX, gy - 5)
        lblfont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
        g.DrawString("Sl.No.", lblfont, pn.Brush, gx, gy + 2)
        g.DrawString("Test Name", lblfont, pn.Brush, gx + 55, gy + 2)
        g.DrawString("Amount", lblfont, pn.Brush, gx + 420, gy + 2)
        g.DrawString("No. of Tests", lblfont, pn.Brush, gx + 520, gy + 2)
        gy += 20
        g.DrawLine(pn, gx, gy, rightX, gy)
        gy = gy + 1
        gx = leftX + 3
        ' The cast expects DataGrid1.DataSource to be the DataSet bound by load_DeptSummary, with
        ' columns iname, irate1 and tcount.
        Dim dt As DataTable = CType(DataGrid1.DataSource, DataSet).Tables(0)
        Dim str As String
        lblfont = New System.Drawing.Font("Courier New", 12, FontStyle.Regular)
        ' Row i is read before any bounds check, so on entry i must be below the row count; each
        ' printed row moves down 25 units.
        While True
            dr = dt.Rows(i)
            g.DrawString(i + 1, lblfont, pn.Brush, gx, gy + 2)
            g.DrawString(dr("iname"), lblfont, pn.Brush, gx + 50, gy + 2)
            tr += Val(dr("irate1"))
            ' With the monospaced Courier New font, padding to 15 characters right-aligns the
            ' amounts so their decimal points line up.
            str = Format(Val(dr("irate1")), "0.00").PadLeft(15, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 330, gy + 2)
            ' tr and tp keep growing across pages, so the totals on the last page cover every row,
            ' not just that page.
            tp += Val(dr("tcount"))
            str = Format(Val(dr("tcount")), "0").PadLeft(10, " ")
            g.DrawString(str, lblfont, pn.Brush, gx + 500, gy + 2)
            gy += 25
            i += 1
            ' Printing ends after the last row; otherwise the page breaks once fewer than 100
            ' units remain below gy. On a page 1100 high, a row that moves gy past 1000 ends the
            ' page.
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
            g.DrawString("Page :" & pageno & ", Cont...", lblfont, pn.Brush, gx, gy + 1)
            ' Setting HasMorePages raises PrintPage again, and the next call resumes at row i with
            ' the running totals.
            e.HasMorePages = True
            pageno += 1
        Else
            lblfont = New System.Drawing.Font("Arial", 11, FontStyle.Regular)
            g.DrawString("Total Amount:" & Format(tr, "0.00"), lblfont, pn.Brush, gx + 150, gy + 2)
            g.DrawString("Total Test :" & Format(tp, "0"), lblfont, pn.Brush, gx + 400, gy + 2)
            g.DrawLine(pn, gx, gy + 22, rightX, gy + 22)
            ' The page label is drawn on the same line as the totals, at the left edge, before the
            ' "Total Amount" text that starts 150 units in.
            g.DrawString("Page :" & pageno & ",END.", lblfont, pn.Brush, gx, gy + 2)
        End If
    End Sub

End Class
