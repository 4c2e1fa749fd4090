' Looks up a patient registration by reference number, shows it on the form, and builds Crystal
' Reports previews of that patient's test results. Keys and double-clicks on TxtRefNo lead to
' `loadPat`, `getBillNumber` or a search dialog. `load_patient` fills the labels from the
' `patients` table, loads the bill lines from `bill_det` into the list `v1`, then calls
' `fillGridR`. Each `preview` overload first checks payment using the totals that `load_patient`
' wrote into `LabTotal` and `TxtPAid`. It then queries `QTestResult` into the shared field `dt`
' and fills the report's text objects, so a patient must be loaded before printing. `load_patient`
' and `preview` both overwrite `dt`.
Imports System.Drawing.Printing
Imports ODBCCLayer
Partial Public Class FrmResults
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Double-clicking does the same as pressing Escape in `TxtRefNo_KeyDown`: it calls
    ''' `getBillNumber`.
    ''' </summary>
    Private Sub TxtRefNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefNo.DoubleClick
        getBillNumber()
    End Sub
    ''' <summary>
    ''' Puts the hint 10 pixels right of the box and just above it, overlapping by one pixel. For
    ''' example, with the box top at 50 and the label 20 high, the label top is 50 - 20 + 1 = 31.
    ''' `load_patient` hides the label again once a record is found.
    ''' </summary>
    Private Sub TxtRefNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefNo.GotFocus
        LabMsg.Text = "Press F1 key to Search"
        LabMsg.Visible = True
        LabMsg.Left = TxtRefNo.Left + 10
        LabMsg.Top = TxtRefNo.Top - LabMsg.Height + 1
    End Sub
    ''' <summary>
    ''' Does nothing when the reference box is blank or only whitespace. Single quotes are doubled
    ''' before the value goes into the SQL, and only the first matching row is read.
    ''' </summary>
    Public Sub load_patient()
        If TxtRefNo.Text.Trim <> "" Then
            Dim dt1 As DataTable = CLayer.getDataTable("select * from patients where refno='" & TxtRefNo.Text.Replace("'", "''") & "'")
            If dt1.Rows.Count > 0 Then
                LabMsg.Visible = False
                ' The same `rdate` is shown twice: as a date only, and as a date with 12-hour time
                ' and AM/PM.
                LabRDate.Text = Format(dt1.Rows(0).Item("rdate"), "dd-MM-yyyy")
                LabRefDtTime.Text = Format(dt1.Rows(0).Item("rdate"), "dd-MM-yyyy hh:mm tt")
                LabSmplDate.Text = Format(dt1.Rows(0).Item("sdate"), "dd-MM-yyyy hh:mm tt")
                LabPRefNo.Text = dt1.Rows(0).Item("prefno")
                TxtPName.Text = dt1.Rows(0).Item("pname")
                TxtAddr.Text = dt1.Rows(0).Item("paddr")
                TxtEMail.Text = dt1.Rows(0).Item("pemail")
                ' The age number and its unit from `age_type` are joined with a space into one
                ' text box.
                TxtAge.Text = dt1.Rows(0).Item("page") & " " & dt1.Rows(0).Item("age_type")
                CmbSex.Text = dt1.Rows(0).Item("psex")
                CmbDName.Text = dt1.Rows(0).Item("dname")
                ' `Val` turns non-numeric text into 0. For example, `tamt` 500 and `damt` 50 give
                ' a total of 450. `pamt` 300 plus `bank_amt` 100 gives 400 paid, so the balance is
                ' 50. `preview` compares these same two labels.
                LabTotal.Text = Val(dt1.Rows(0).Item("tamt")) - Val(dt1.Rows(0).Item("damt"))
                TxtPAid.Text = Val(dt1.Rows(0).Item("pamt")) + Val(dt1.Rows(0).Item("bank_amt"))
                LabBal.Text = Val(LabTotal.Text) - Val(TxtPAid.Text)
                LabPID.Text = dt1.Rows(0).Item("pid")
                TxtNote.Text = dt1.Rows(0).Item("rnote")
                ' The same `rnote` goes both to the editable note box and to the display label.
                LabPatNote.Text = dt1.Rows(0).Item("rnote")
                LabStaff.Text = dt1.Rows(0).Item("scode")
                ' `LabLogin` gets `prefno`, the same value already shown in `LabPRefNo`.
                LabLogin.Text = dt1.Rows(0).Item("prefno")
                TxtCanNote.Text = ""
                TxtCanNote.Text = dt1.Rows(0).Item("can_note")
                CmbRepSatatus.Text = dt1.Rows(0).Item("rep_status")
                ' Bill lines for this reference go into the shared `dt`, ordered by `slno` so the
                ' list follows serial-number order. A later `preview` call replaces this table.
                dt = CLayer.getDataTable("select * from bill_det where billno='" & TxtRefNo.Text.Replace("'", "''") & "' order by slno")

                Dim li As ListViewItem
                Dim dr As DataRow
                Dim scode As String = ""
                v1.Items.Clear()
                ' Builds one list item per bill line. The first item is focused and selected so
                ' the list starts with a selection.
                For r = 0 To dt.Rows.Count - 1
                    dr = dt.Rows(r)
                    li = New ListViewItem(dr("slno").ToString)

                    If r = 0 Then
                        li.Focused = True
                        li.Selected = True
                    End If
                    li.SubItems.Add(dr("iname"))
                    ' A bill line whose `scode` is exactly "Nil" is shown yellow with "Pending" in
                    ' both extra columns. Any other value is shown green with the code and its
                    ' `rdate`.
                    If dr("scode") = "Nil" Then
                        li.BackColor = Color.LightGoldenrodYellow
                        li.SubItems.Add("Pending")
                        li.SubItems.Add("Pending")
                    Else
                        li.BackColor = Color.LightGreen
                        li.SubItems.Add(dr("scode"))
                        li.SubItems.Add(Format(dr("rdate"), "dd-MMM-yy, hh:mm tt"))
                    End If
                    v1.Items.Add(li)
                Next
                v1.Focus()
                ' The grid and the PDF, WhatsApp and status buttons are enabled here, only after a
                ' patient record has been found and its list built.
                fillGridR()
                Dgv.Enabled = True
                BtnPdfWhatsApp.Enabled = True
                BTnToPDF.Enabled = True
                BtnRepStatus.Enabled = True
            Else
                MsgBox("Not Found", MsgBoxStyle.Exclamation, "Find")
                TxtRefNo.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter calls `loadPat` and Escape calls `getBillNumber`. F1 calls `newClick` first, then
    ''' opens the search form modally with this form as owner. Because `ShowDialog` blocks,
    ''' `f.data1` is read only after the search form closes, and it is copied into the box before
    ''' `loadPat` runs.
    ''' </summary>
    Private Sub TxtRefNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRefNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            loadPat()
        ElseIf e.KeyCode = Keys.Escape Then
            getBillNumber()
        ElseIf e.KeyCode = Keys.F1 Then
            newClick()
            Dim f As New FrmSearchBill
            f.Text = "Search Patients"
            f.Owner = Me
            f.ShowDialog()
            TxtRefNo.Text = f.data1
            loadPat()
        End If
    End Sub
    Private Sub v1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles v1.KeyPress
        ' `Asc` of the typed character is compared with `Keys.Enter` (13). If the grid has no
        ' current row, nothing happens. Otherwise focus moves to the `tresult` cell of the grid's
        ' first row.
        If Asc(e.KeyChar) = Keys.Enter Then
            If Dgv.CurrentRow Is Nothing Then
                Exit Sub
            End If
            Dgv.CurrentCell = Dgv("tresult", 0)
            Dgv.CurrentCell.Selected = True
            Dgv.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Every selection change in the list refreshes the grid through `fillGridR` and shows the hint
    ''' about editing normal values.
    ''' </summary>
    Private Sub v1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles v1.SelectedIndexChanged
        fillGridR()
        LabResHints.Text = "Double click the result item to change Normal value, unit etc for the current patient"
    End Sub
#Region "RESULT PRINTING"
    ''' <summary>
    ''' `iname` is placed unchanged inside the SQL `in(...)` list, so the caller passes a ready
    ''' comma-separated list of quoted names such as 'A','B'. The results are then limited to those
    ''' item names.
    ''' </summary>
    Public Sub preview(ByVal iname As String)
        ' If the `due_report_print` setting row is missing or holds anything other than "1", the
        ' optional path is used. For example, with a total of 450 and 400 paid, the strict path
        ' refuses to print, while the optional path asks Yes/No.
        Dim t2 As Object = CLayer.getValue("select datavalue from datatable where datakey='due_report_print'")
        Dim drp As String = "0"
        If Not t2 Is Nothing Then
            drp = t2.ToString()
        Else
            drp = "0"
        End If
        If drp = "1" Then 'Strict-Do not let due report to print
            If Val(LabTotal.Text) > Val(TxtPAid.Text) Then
                MsgBox("Payment not complete. Can not genereate report...!", MsgBoxStyle.Exclamation, "Account")
                Exit Sub
            End If
        Else 'Optional
            If Val(LabTotal.Text) > Val(TxtPAid.Text) Then
                If MsgBox("Payment not complete" & vbNewLine & "Do you want to continue ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Report") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If

        ' Rows whose `tresult`, after trimming leading spaces, is just '-' are excluded. Rows are
        ' ordered by `bslno`, then `iname`, then `slno`.
        dt = CLayer.getDataTable("select * from QTestResult where refno='" & TxtRefNo.Text.Replace("'", "''") & "' and ltrim(tresult)<>'-' and iname in(" & iname & ") order by bslno,iname,slno")
        If dt.Rows.Count = 0 Then
            MsgBox("Nothing to print ....", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim CName As String
        ' The first row of `result_text` supplies the letterhead text. When that table returns no
        ' row, the fixed placeholder text below is printed instead.
        Dim dr1 As DataRow = CLayer.getDataRow("select * from result_text")
        Dim cabout, addr1, addr2, addr3, addr4, tinno, cst, fnotes, logo1 As String
        If Not dr1 Is Nothing Then
            CName = dr1.Item("cname")
            cabout = dr1.Item("cabout")
            addr1 = dr1.Item("caddr1")
            addr2 = dr1.Item("caddr2")
            addr3 = dr1.Item("caddr3")
            addr4 = dr1.Item("caddr4")
            tinno = dr1.Item("tinno")
            cst = dr1.Item("cst")
            fnotes = dr1.Item("fnote")
            logo1 = dr1.Item("logo1")
        Else
            CName = "THE COMPANY NAME "
            cabout = "A description about the company"
            addr1 = "12 MAIN STREET"
            addr2 = "SAMPLE TOWN P.O. 000-00"
            addr3 = "Ph: 0000 0000000"
            addr4 = "Mob:00000000000"
            tinno = "Tin: 000TIN000"
            cst = "CST: 000CST000"
            fnotes = "Some Footer Notes Here"
            logo1 = "."
        End If

        ' When `ChkEco` is checked, the `RptECoActive` layout is used. Only its `Section1` header
        ' fields are set, and the viewer opens non-modally with `Show`. Otherwise `RptActive` gets
        ' more sections filled and is shown modally.
        If ChkEco.Checked Then
            Dim rpt1 As New LabResMod.RptECoActive
            rpt1.SetDataSource(dt)
            Dim box18 As CrystalDecisions.CrystalReports.Engine.TextObject 'use this type to assign reference 
            box18 = rpt1.Section1.ReportObjects("TxtLName") 'and use section name to assign object 
            box18.Text = CName

            box18 = rpt1.Section1.ReportObjects("TxtCAbt") 'and use section name to assign object 
            box18.Text = cabout

            box18 = rpt1.Section1.ReportObjects("TxtAddr1") 'and use section name to assign object 
            box18.Text = addr1

            box18 = rpt1.Section1.ReportObjects("TxtAddr2") 'and use section name to assign object 
            box18.Text = addr2

            box18 = rpt1.Section1.ReportObjects("TxtAddr3") 'and use section name to assign object 
            box18.Text = addr3

            box18 = rpt1.Section1.ReportObjects("TxtAddr4") 'and use section name to assign object 
            box18.Text = addr4

            box18 = rpt1.Section1.ReportObjects("LabPName")
            box18.Text = TxtPName.Text

            box18 = rpt1.Section1.ReportObjects("LabDName")
            box18.Text = CmbDName.Text

            box18 = rpt1.Section1.ReportObjects("LabAge")
            box18.Text = TxtAge.Text

            box18 = rpt1.Section1.ReportObjects("LabSex")
            box18.Text = CmbSex.Text

            box18 = rpt1.Section1.ReportObjects("LabRDate")
            box18.Text = LabRDate.Text

            box18 = rpt1.Section1.ReportObjects("LabRefNo")
            box18.Text = LabPRefNo.Text

            Dim fr As New FrmRptView
            fr.RptView.ReportSource = rpt1
            fr.Show()
        Else

            Dim rpt As New LabResMod.RptActive
            rpt.SetDataSource(dt)

            Dim box1 As CrystalDecisions.CrystalReports.Engine.TextObject 'use this type to assign reference 
            box1 = rpt.PageHeaderSection1.ReportObjects("Text1") 'and use section name to assign object 
            ' The page-header company name comes from `CLayer.CompName` in upper case, separately
            ' from the `cname` column of `result_text`.
            box1.Text = CLayer.CompName.ToUpper
            box1 = rpt.Section1.ReportObjects("TxtLName") 'and use section name to assign object 
            box1.Text = CName

            box1 = rpt.Section1.ReportObjects("TxtCAbt") 'and use section name to assign object 
            box1.Text = cabout

            box1 = rpt.Section1.ReportObjects("TxtAddr1") 'and use section name to assign object 
            box1.Text = addr1

            box1 = rpt.Section1.ReportObjects("TxtAddr2") 'and use section name to assign object 
            box1.Text = addr2

            box1 = rpt.Section1.ReportObjects("TxtAddr3") 'and use section name to assign object 
            box1.Text = addr3

            box1 = rpt.Section1.ReportObjects("TxtAddr4") 'and use section name to assign object 
            box1.Text = addr4

            box1 = rpt.Section1.ReportObjects("LabPName")
            box1.Text = TxtPName.Text

            box1 = rpt.Section1.ReportObjects("LabDName")
            box1.Text = CmbDName.Text

            box1 = rpt.Section1.ReportObjects("LabAge")
            box1.Text = TxtAge.Text

            box1 = rpt.Section1.ReportObjects("LabSex")
            box1.Text = CmbSex.Text

            box1 = rpt.Section1.ReportObjects("LabRDate")
            box1.Text = LabRDate.Text

            ' The sample date is written to two objects, `LabSDate` in `Section4` and `TEXT6` in
            ' `Section2`.
            box1 = rpt.Section4.ReportObjects("LabSDate")
            box1.Text = LabSmplDate.Text

            box1 = rpt.Section2.ReportObjects("TEXT6")
            box1.Text = LabSmplDate.Text

            box1 = rpt.Section1.ReportObjects("LabRefNo")
            box1.Text = LabPRefNo.Text


            ' `ctech` and `ltech` must each split on '#' into at least three parts. With "A#B",
            ' reading `xn(2)` throws. The message is shown, the remaining boxes including `TxtBF`
            ' keep their report defaults, and the preview still opens.
            Try
                Dim xn() As String = ctech.Split("#")
                box1 = rpt.Section5.ReportObjects("TextCt1")
                box1.Text = xn(0)
                box1 = rpt.Section5.ReportObjects("TextCt2")
                box1.Text = xn(1)
                box1 = rpt.Section5.ReportObjects("TextCt3")
                box1.Text = xn(2)

                Dim xn1() As String = ltech.Split("#")
                box1 = rpt.Section5.ReportObjects("TextLt1")
                box1.Text = xn1(0)
                box1 = rpt.Section5.ReportObjects("TextLt2")
                box1.Text = xn1(1)
                box1 = rpt.Section5.ReportObjects("TextLt3")
                box1.Text = xn1(2)

                box1 = rpt.Section5.ReportObjects("TxtBF")
                box1.Text = bf

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


            Dim fr As New FrmRptView
            fr.Text = "Result Preveiw"
            fr.RptView.ReportSource = rpt
            fr.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Prints every result for the reference except '-' rows, ordered by `bslno` then `slno`, with
    ''' no item filter. It uses the same payment gate as the overload above.
    ''' </summary>
    Sub preview()
        Dim t2 As Object = CLayer.getValue("select datavalue from datatable where datakey='due_report_print'")
        Dim drp As String = "0"
        If Not t2 Is Nothing Then
            drp = t2.ToString()
        Else
            drp = "0"
        End If
        If drp = "1" Then  'Strict
            If Val(LabTotal.Text) > Val(TxtPAid.Text) Then
                MsgBox("Payment not complete. Can not genereate report...!", MsgBoxStyle.Exclamation, "Account")
                Exit Sub
            End If
        Else  'Optional
            If Val(LabTotal.Text) > Val(TxtPAid.Text) Then
                If MsgBox("Payment not complete" & vbNewLine & "Do you want to continue ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Report") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If
        dt = CLayer.getDataTable("select * from QTestResult where refno='" & TxtRefNo.Text.Replace("'", "''") & "' and ltrim(tresult)<>'-' order by bslno,slno")
        If dt.Rows.Count = 0 Then
            MsgBox("Nothing to print ....", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Adds an empty byte-array column named "Image" to `dt` before it is bound to a report. No
        ' row is given a value here.
        dt.Columns.Add("Image", Type.GetType("System.Byte[]"))
        Dim dr1 As DataRow = CLayer.getDataRow("select * from result_text")
        Dim CName As String
        Dim cabout, addr1, addr2, addr3, addr4, tinno, cst, fnotes, logo1 As String
        If Not dr1 Is Nothing Then
            CName = dr1.Item("cname")
            cabout = dr1.Item("cabout")
            addr1 = dr1.Item("caddr1")
            addr2 = dr1.Item("caddr2")
            addr3 = dr1.Item("caddr3")
            addr4 = dr1.Item("caddr4")
            tinno = dr1.Item("tinno")
            cst = dr1.Item("cst")
            fnotes = dr1.Item("fnote")
            logo1 = dr1.Item("logo1")
        Else
            CName = "THE COMPANY NAME "
            cabout = "A description about the company"
            addr1 = "12 MAIN STREET"
            addr2 = "SAMPLE TOWN P.O. 000-00"
            addr3 = "Ph: 0000 0000000"
            addr4 = "Mob:00000000000"
            tinno = "Tin: 000TIN000"
            cst = "CST: 000CST000"
            fnotes = "Some Footer Notes Here"
            logo1 = "."
        End If

        ' `Show(Me)` makes this form the owner of the Eco viewer while leaving it non-modal.
        If ChkEco.Checked Then
            Dim rpt1 As New LabResMod.RptECoActive
            rpt1.SetDataSource(dt)
            Dim box18 As CrystalDecisions.CrystalReports.Engine.TextObject 'use this type to assign reference 
            box18 = rpt1.Section1.ReportObjects("TxtLName") 'and use section name to assign object 
            box18.Text = CName

            box18 = rpt1.Section1.ReportObjects("TxtCAbt") 'and use section name to assign object 
            box18.Text = cabout

            box18 = rpt1.Section1.ReportObjects("TxtAddr1") 'and use section name to assign object 
            box18.Text = addr1

            box18 = rpt1.Section1.ReportObjects("TxtAddr2") 'and use section name to assign object 
            box18.Text = addr2

            box18 = rpt1.Section1.ReportObjects("TxtAddr3") 'and use section name to assign object 
            box18.Text = addr3

            box18 = rpt1.Section1.ReportObjects("TxtAddr4") 'and use section name to assign object 
            box18.Text = addr4

            box18 = rpt1.Section1.ReportObjects("LabPName")
            box18.Text = TxtPName.Text

            box18 = rpt1.Section1.ReportObjects("LabDName")
            box18.Text = CmbDName.Text

            box18 = rpt1.Section1.ReportObjects("LabAge")
            box18.Text = TxtAge.Text

            box18 = rpt1.Section1.ReportObjects("LabSex")
            box18.Text = CmbSex.Text

            box18 = rpt1.Section1.ReportObjects("LabRDate")
            box18.Text = LabRDate.Text

            box18 = rpt1.Section1.ReportObjects("LabRefNo")
            box18.Text = LabPRefNo.Text

            Dim fr As New FrmRptView
            fr.RptView.ReportSource = rpt1
            fr.Show(Me)


        Else

            Dim rpt As New LabResMod.RptActive
            Dim box As CrystalDecisions.CrystalReports.Engine.TextObject 'use this type to assign reference 
            box = rpt.PageHeaderSection1.ReportObjects("Text1") 'and use section name to assign object 
            box.Text = CLayer.CompName.ToUpper
            ' With `ChkMiddle` checked, `Section2` is set to 7000 and the group header to 900 in
            ' the report's height units before the data is bound.
            If ChkMiddle.Checked Then
                rpt.Section2.Height = 7000
                rpt.GroupHeaderSection1.Height = 900
            End If

            rpt.SetDataSource(dt)
            box = rpt.Section1.ReportObjects("TxtLName") 'and use section name to assign object 
            box.Text = CName

            box = rpt.Section1.ReportObjects("TxtCAbt") 'and use section name to assign object 
            box.Text = cabout

            box = rpt.Section1.ReportObjects("TxtAddr1") 'and use section name to assign object 
            box.Text = addr1

            box = rpt.Section1.ReportObjects("TxtAddr2") 'and use section name to assign object 
            box.Text = addr2

            box = rpt.Section1.ReportObjects("TxtAddr3") 'and use section name to assign object 
            box.Text = addr3

            box = rpt.Section1.ReportObjects("TxtAddr4") 'and use section name to assign object 
            box.Text = addr4

            box = rpt.Section1.ReportObjects("LabPName")
            box.Text = TxtPName.Text

            box = rpt.Section1.ReportObjects("LabDName")
            box.Text = CmbDName.Text

            box = rpt.Section1.ReportObjects("LabAge")
            box.Text = TxtAge.Text

            box = rpt.Section1.ReportObjects("LabSex")
            box.Text = CmbSex.Text

            box = rpt.Section1.ReportObjects("LabRDate")
            box.Text = LabRDate.Text

            box = rpt.Section4.ReportObjects("LabSDate")
            box.Text = LabSmplDate.Text

            box = rpt.Section2.ReportObjects("TEXT6")
            box.Text = LabSmplDate.Text

            box = rpt.Section1.ReportObjects("LabRefNo")
            box.Text = LabPRefNo.Text

            ' Unlike the other overload, this split is not inside a `Try`. Fewer than three '#'
            ' parts in `ctech` or `ltech` raises an exception out of `preview`, and no viewer is
            ' shown.
            Dim xn() As String = ctech.Split("#")
            box = rpt.Section5.ReportObjects("TextCt1")
            box.Text = xn(0)
            box = rpt.Section5.ReportObjects("TextCt2")
            box.Text = xn(1)
            box = rpt.Section5.ReportObjects("TextCt3")
            box.Text = xn(2)

            Dim xn1() As String = ltech.Split("#")
            box = rpt.Section5.ReportObjects("TextLt1")
            box.Text = xn1(0)
            box = rpt.Section5.ReportObjects("TextLt2")
            box.Text = xn1(1)
            box = rpt.Section5.ReportObjects("TextLt3")
            box.Text = xn1(2)

            box = rpt.Section5.ReportObjects("TxtBF")
            box.Text = bf

            ' The viewer is opened with `ShowDialog`, so this method returns only after the
            ' preview window is closed.
            Dim fr As New FrmRptView
            fr.Text = "Result Preveiw"
            fr.RptView.ReportSource = rpt
            fr.ShowDialog()

        End If
    End Sub
#End Region


End Class
