' Fills the form's DataGrid1 with doctor and department billing reports for the date range picked
' in Dtp1 and Dtp2, and puts a matching total in LabFoot. Each load_ method builds SQL text with
' #dd-MMM-yyyy# date literals and fetches rows through getDataTable, getDataSet, getDataRow or
' getValue. It then names the resulting table and binds it to the grid. The selected entry in
' List1 sets the scope: in most methods index 0 means every doctor or department, and any other
' index filters on the selected name. load_DeptReport reads MyType to choose between a per-test
' department listing and a per-department collection summary, so MyType must be set before it
' runs.
Option Strict Off
Option Explicit On
Imports ODBCCLayer.CLayer
Imports System.Data.Odbc
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class FrmReports

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Selects the branch load_DeptReport runs; only the DeptReports and DeptNetColl values produce
    ''' any output there.
    ''' </summary>
    Public MyType As FrmReports.FrmRecPayViewType
    Dim namt, pamt, bamt As Double

    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dtp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabFoot As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the doctor or department names; its SelectedIndex and SelectedItem decide the filter
    ''' used by the report loaders.
    ''' </summary>
    Friend WithEvents List1 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Shows either one doctor's bills line by line or a per-doctor summary of all doctors. Index 0
    ''' and no selection both take the summary branch, since only an index above 0 filters. Net is
    ''' tamt minus damt and balance is net minus pamt; for example tamt 500, damt 50 and pamt 300
    ''' give namt 450 and bamt 150.
    ''' </summary>
    Sub load_DrReport()
        Dim dt As DataTable
        Dim ds As DataSet
        Dim dt1 As DataTable
        Dim dr As DataRow
        Dim msg As String, obj
        Dim ex As Exception
        If List1.SelectedIndex > 0 Then
            ' The upper bound is the day after the end date, taken as exclusive, because rdate
            ' may carry a time. This keeps the whole last chosen day in range. Single quotes are
            ' doubled so the name stays inside the SQL literal.
            dt = getDataTable("select prefno ,refno ,rdate,pname,dname,tamt,damt,tamt-damt as namt,pamt,tamt-damt-pamt as bamt from patients where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "# and dname like '" & Replace(List1.SelectedItem.ToString, "'", "''") & "' order by rdate,prefno")
            ' The second query sums the same rows without grouping, so it returns one row even
            ' when nothing matches; its sums are then DBNull, which the check below turns into the
            ' text Error.
            dr = getDataRow("select  sum(tamt-damt) as namt, sum(tamt-damt-pamt) as bamt from patients where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "# and dname like '" & Replace(List1.SelectedItem.ToString, "'", "''") & "'")
            If dr IsNot Nothing Then
                If dr("namt") IsNot DBNull.Value Then

                    msg = "Total Amount : " & Format(Val(dr("namt")), "#0.00") & "  Net Due: " & Format(Val(dr("bamt")), "#0.00")

                Else
                    msg = "Error"
                End If
            Else
                msg = "Error"
            End If
            DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text

            dt.TableName = "DrReport"
            DataGrid1.DataSource = dt
            LabFoot.Text = msg
        Else
            ' The summary counts only rows whose can_note is '-', grouped per doctor, over the
            ' same exclusive next-day range; the single-doctor branch applies no can_note filter.
            ds = getDataSet("select dname,sum(tamt-damt)as namt,count(refno) as tcount from patients where can_note='-' AND rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "#group by dname")
            dt1 = ds.Tables(0)
            LabFoot.Text = "Total : 0.0"
            Try
                ' Compute totals the grouped namt column in memory instead of querying again. With
                ' no groups it yields DBNull, which leaves the 0.0 text set above, and any failure
                ' falls back to 0.00.
                obj = dt1.Compute("sum(namt)", "")
                If obj IsNot DBNull.Value Then

                    LabFoot.Text = "Total : " & Format(Val(obj), "##,##0.00")
                End If
            Catch ex
                LabFoot.Text = "Total : 0.00"
            End Try

            DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text

            ds.Tables(0).TableName = "DrReport"
            DataGrid1.SetDataBinding(ds, "DrReport")
        End If
    End Sub

    ''' <summary>
    ''' Totals billed items per item name from QPatientsBill, for one doctor or, at index 0 or with
    ''' no selection, for all doctors. Rows whose pname ends in (Cancelled) are left out of both the
    ''' grid and the total, so cancelled bills are never counted.
    ''' </summary>
    Sub load_DrDeptReport()
        Dim ds As DataSet
        Dim dr As DataRow
        Dim msg As String

        If List1.SelectedIndex > 0 Then
            ' Since the pattern has no wildcard, like matches the doctor name exactly, unless the
            ' name itself holds % or _.
            ds = getDataSet("select iname,sum(irate) as namt ,count(iname) as c from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "# and dname like '" & Replace(List1.SelectedItem.ToString, "'", "''") & "' AND pname not like '%(Cancelled)' group by iname order by iname")
            dr = getDataRow("select sum(irate) from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "# and dname like '" & Replace(List1.SelectedItem.ToString, "'", "''") & "' AND pname not like '%(Cancelled)'")
            If dr IsNot Nothing Then
                ' An ungrouped sum over no rows still returns one row holding DBNull, which is
                ' shown as zero rather than Error.
                If dr(0) Is DBNull.Value Then
                    msg = "Total Amount : 0.00"
                Else
                    msg = "Total Amount : " & Format(Val(dr(0)), "#0.00")
                End If
            Else
                msg = "Error"
            End If
            DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text
            ds.Tables(0).TableName = "DrDeptReport"
            DataGrid1.SetDataBinding(ds, "DrDeptReport")
            LabFoot.Text = msg

        Else
            ds = getDataSet("select iname,sum(irate) as namt,count(iname) as c from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "# AND pname not like '%(Cancelled)' group by iname order by iname")
            dr = getDataRow("select sum(irate) from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "# AND pname not like '%(Cancelled)'")
            Try

                If dr IsNot Nothing Then
                    ' Here the sum is appended as it is, without the #0.00 format the filtered
                    ' branch applies.
                    msg = "Total Amount : " & dr(0)
                Else
                    msg = "Error"
                End If

            Catch ex As Exception
                msg = "No Rows "
            End Try
            DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text
            ds.Tables(0).TableName = "DrDeptReport"
            DataGrid1.SetDataBinding(ds, "DrDeptReport")
            LabFoot.Text = msg

        End If
    End Sub

    ''' <summary>
    ''' Lists referral amounts from drdeptref, split into lab, radiology, cardiology and scamt
    ''' columns, for all referring doctors at index 0 or for the one named in drname. The date
    ''' filter uses between on the two bare dates, unlike the exclusive next-day bound used by the
    ''' other loaders.
    ''' </summary>
    Sub load_DrLabXrayECGRef()
        ' With nothing selected there is no scope to report, so the grid keeps its current
        ' contents.
        If List1.SelectedIndex = -1 Then Exit Sub
        Dim dt, dt1 As DataTable
        If List1.SelectedIndex = 0 Then

            dt = getDataTable("select refno,bdate,pname,lamt,xamt,eamt,scamt,lamt+xamt+eamt+scamt as totamt from drdeptref where bdate between #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and #" & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & "# order by bdate,refno")
            dt1 = getDataTable("select sum(lamt) as l,sum(xamt) as x,sum(eamt) as e,sum(scamt) as sc,sum(lamt+xamt+eamt+scamt) as t from drdeptref where bdate between #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and #" & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & "#")

        Else
            dt = getDataTable("select refno,bdate,pname,lamt,xamt,eamt,scamt,lamt+xamt+eamt+scamt as totamt from drdeptref where bdate between #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and #" & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & "# and drname like '" & Replace(List1.SelectedItem.ToString, "'", "''") & "' order by bdate,refno")
            dt1 = getDataTable("select sum(lamt) as l,sum(xamt) as x,sum(eamt) as e,sum(scamt) as sc,sum(lamt+xamt+eamt+scamt) as t from drdeptref where bdate between #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and #" & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & "# and drname like '" & Replace(List1.SelectedItem.ToString, "'", "''") & "'")
        End If
        dt.TableName = "drlxe"
        DataGrid1.DataSource = dt

        ' The sum query has no group by, so it returns one row even for an empty range; each
        ' column is then DBNull and IIf puts 0 in its place before formatting. The footer shows
        ' scamt only as part of the overall total.
        If dt1.Rows.Count > 0 Then
            LabFoot.Text = "Total :"
            LabFoot.Text &= vbCrLf & "Lab Amount :" & Format(IIf(dt1.Rows(0)("l") Is DBNull.Value, 0, dt1.Rows(0)("l")), "#0.00")

            LabFoot.Text &= " ,  Radiology  :" & Format(IIf(dt1.Rows(0)("x") Is DBNull.Value, 0, dt1.Rows(0)("x")), "#0.00")
            LabFoot.Text &= " ,  Cardiology :" & Format(IIf(dt1.Rows(0)("e") Is DBNull.Value, 0, dt1.Rows(0)("e")), "#0.00")
            LabFoot.Text &= " ,  Total :" & Format(IIf(dt1.Rows(0)("t") Is DBNull.Value, 0, dt1.Rows(0)("t")), "#0.00")
        Else
            LabFoot.Text = "-"
        End If


    End Sub

    ''' <summary>
    ''' Builds a per-bill breakdown in memory. One grouped query lists each bill's refno, date,
    ''' patient and total, and then three extra lookups per bill split its items into lab,
    ''' cardiology and radiology amounts. Because every bill costs three more queries, ranges are
    ''' capped at 100 days, and at 31 days for index 0, where all doctors are included; a 40-day
    ''' range passes for one doctor but is refused for all.
    ''' </summary>
    Sub load_DrLabXrayECG()
        If List1.SelectedIndex = -1 Then Exit Sub
        ' DateDiff by day counts the calendar-day boundaries between the two picker values.
        If DateDiff(DateInterval.Day, Dtp1.Value, Dtp2.Value) > 100 Then
            MsgBox("More than 100 days intervel is not allowed")
            Exit Sub
        End If
        If List1.SelectedIndex = 0 And DateDiff(DateInterval.Day, Dtp1.Value, Dtp2.Value) > 31 Then
            MsgBox("More than 31 days intervel is not allowed")
            Exit Sub
        End If
        ' List1 stays hidden while the rows are built and is shown again once the grid is bound.
        List1.Visible = False

        Dim ds As DataSet
        Dim dt, dt1 As DataTable
        Dim dr, dr1 As DataRow
        Dim ct As Integer
        dt = New DataTable("drlxe")
        dt1 = New DataTable
        ' Columns added by name only are typed String, so each amount below is stored as text
        ' already formatted to two decimal places.
        dt.Columns.Add("refno")
        dt.Columns.Add("bdate")
        dt.Columns.Add("pname")
        dt.Columns.Add("labamt")
        dt.Columns.Add("xrayamt")
        dt.Columns.Add("ecgamt")
        dt.Columns.Add("totamt")
        Dim obj
        Dim strRef As String

        If List1.SelectedIndex = 0 Then
            dt1 = getDataTable("select refno,rdate,pname,sum(irate) as namt from QpatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "# group by refno,rdate,pname order by rdate,refno")

        Else
            dt1 = getDataTable("select refno,rdate,pname,sum(irate) as namt from QpatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "# and dname like '" & Replace(List1.SelectedItem.ToString, "'", "''") & "' group by refno,rdate,pname order by rdate,refno")
        End If

        For ct = 0 To dt1.Rows.Count - 1
            dr1 = dt1.Rows(ct)

            strRef = dr1("refno")

            dr = dt.NewRow
            dr("refno") = strRef
            dr("bdate") = Format(dr1("rdate"), "dd-MM-yy")
            dr("pname") = dr1("pname")
            dr("totamt") = Format(dr1("namt"), "#0.00")
            ' Lab is every item whose idept is neither CARDIOLOGY nor RADIOLAGY. These strings
            ' must match the stored department text exactly, or the items fall into the lab
            ' column. For items that have a department set, the three amounts add up to totamt.
            obj = getValue("select sum(irate) from QpatientsBill where idept<>'CARDIOLOGY' and idept<>'RADIOLAGY' and refno='" & Replace(strRef, "'", "''") & "'")
            dr("labamt") = Format(IIf(obj Is Nothing, 0, Val(obj.ToString)), "#0.00")
            obj = getValue("select sum(irate) from QpatientsBill where idept='CARDIOLOGY' and refno='" & Replace(strRef, "'", "''") & "'")
            dr("ecgamt") = Format(IIf(obj Is Nothing, "0.0", Val(obj.ToString)), "#0.00")
            obj = getValue("select sum(irate) from QpatientsBill where idept='RADIOLAGY' and refno='" & Replace(strRef, "'", "''") & "'")
            dr("xrayamt") = Format(IIf(obj Is Nothing, 0, Val(obj.ToString)), "#0.00")
            dt.Rows.Add(dr)
        Next
        ' A new DataSet on each call holds the rebuilt table under the drlxe name that the binding
        ' uses.
        ds = New DataSet
        ds.Tables.Add(dt)
        DataGrid1.SetDataBinding(ds, "drlxe")
        List1.Visible = True
    End Sub

    ''' <summary>
    ''' Two reports share this method, chosen by MyType; for any other MyType value it does nothing.
    ''' </summary>
    Sub load_DeptReport()
        Dim ds As DataSet
        Dim dr As DataRow
        Dim msg As String
        If MyType = FrmRecPayViewType.DeptReports Then
            ' Index 0 ("View All") applies no department filter, as in load_DeptSummary.
            Dim deptFilter As String = ""
            If List1.SelectedIndex <> 0 Then deptFilter = " and idept='" & Replace(List1.Text, "'", "''") & "'"
            ds = getDataSet("select refno,rdate,iname,irate from QPatientsBill where cdate(rdate) >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and cdate(rdate) < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "#" & deptFilter & " order by refno")
            ' The footer sums irate and counts rows that have an idept, using the same range and
            ' department filter as the grid query.
            dr = getDataRow("select sum(irate),count(idept) as tcount from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "#" & deptFilter)
            If dr IsNot Nothing Then
                If dr(0) Is DBNull.Value Then
                    msg = "Total Amount : 0.00"
                Else
                    ' For example, 12 items worth 3400 give Total Amt: 3400.00 , No. of Test : 12.
                    msg = "Total Amt: " & Format(Val(dr(0)), "#0.00") & " , No. of Test : " & dr(1)
                End If
            Else
                msg = "Error"
            End If
            DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text
            ds.Tables(0).TableName = "DeptReports"
            ' One call binds both: Mono's grid draws no columns when DataSource changes under a
            ' DataMember already set, as it does from the second department picked on.
            DataGrid1.SetDataBinding(ds, "DeptReports")
            LabFoot.Text = msg

        ElseIf MyType = FrmRecPayViewType.DeptNetColl Then

            ' This view covers every department at once, so List1 and Lab1 are hidden.
            List1.Visible = False
            Lab1.Visible = False


            ' Gives one row per department with its item total and item count; idept is aliased as
            ' iname, so the first column has the same name as in the item-level views.
            ds = getDataSet("select idept as iname,sum(irate) as irate1,count(idept) as tcount from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "# group by idept order by idept")
            dr = getDataRow("select sum(irate) from QPatientsBill where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format((Dtp2.Value.Date).AddDays(1), "dd-MMM-yyyy") & "#")
            If dr IsNot Nothing Then
                ' The sum is appended unformatted, as in the unfiltered branch of
                ' load_DrDeptReport.
                msg = "Total Amount : " & dr(0)
            Else
                msg = "Error"
            End If
            DataGrid1.CaptionText = "Tests Between " & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & " and " & Format(Dtp2.Value.Date, "dd-MMM-yyyy") & ", " & List1.Text
            ds.Tables(0).TableName = "DeptReports"
            DataGrid1.SetDataBinding(ds, "DeptReports")
            LabFoot.Text = msg

        End If
    End Sub

End Class
