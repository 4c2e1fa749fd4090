' Builds and shares patient lab reports and handles result entry on the results grid. exportToPDF
' fills a Crystal Reports report from the form field dt and the form's controls, then exports it
' to a PDF the user names. BtnLinkWhatsapp_Click reloads dt, exports the PDF, uploads it and opens
' a WhatsApp link to the file. The grid handlers copy the current row into the edit controls,
' check numeric results against their stored range, and run auto_calc after a valid edit.
' auto_calc matches the selected test name to a routine that writes derived results back into the
' bound DataTable.
Imports LabResMod
Imports ODBCCLayer
Imports ODBCCLayer.CLayer
Imports System.Drawing
Imports System.Data
Imports System.IO
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmResults
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the saved file path on success, "LOCK" when the export hits an IOException, "ERR"
    ''' after showing any other exception, and Nothing when the save dialog is cancelled. The report
    ''' is bound to the form field dt, so callers must load dt first.
    ''' </summary>
    Private Function exportToPDF() As String
        Dim CompName, Cabout, caddr1, caddr2, caddr3, caddr4, tin, cstno, fnote, logo1 As String
        Dim dr1 As DataRow
        Dim st2() As String
        Dim resultmsg As String = "FAIL"

        ' The letterhead comes from the row getDataRow returns for result_text; when that yields
        ' Nothing, the literal texts below are printed instead.
        dr1 = getDataRow("select * from result_text")
        If Not (dr1 Is Nothing) Then
            CompName = dr1.Item("cname")
            Cabout = dr1.Item("cabout")
            caddr1 = dr1.Item("caddr1")
            caddr2 = dr1.Item("caddr2")
            caddr3 = dr1.Item("caddr3")
            caddr4 = dr1.Item("caddr4")
            tin = dr1.Item("tinno")
            cstno = dr1.Item("cst")
            fnote = dr1.Item("fnote")
            logo1 = dr1.Item("logo1")
        Else
            CompName = "THE COMPANY NAME "
            Cabout = "A description about the company"
            caddr1 = "NEAR TOWN HALL"
            caddr2 = "MAIN ROAD P.O. SAMPLETOWN-01"
            caddr3 = "Ph: 0000 0000000"
            caddr4 = "Mob:0000000000"
            tin = "Tin: 000TIN000"
            cstno = "CST: 000CST000"
            fnote = "Some Footer Notes Here"
            logo1 = "."
        End If

        ' load_res_set fills ctech, ltech and bf, which the footer text objects below take.
        load_res_set()
        ' Binding Me.dt here means the report prints whatever rows the caller last loaded into dt,
        ' in that table's order.
        Dim crd As LabResMod.RptPdfActive = New LabResMod.RptPdfActive()
        crd.SetDataSource(Me.dt)

        Dim mytextobject As CrystalDecisions.CrystalReports.Engine.TextObject

        ' Each lookup is by the text object's name in the report design, so renaming an object
        ' there requires the matching string here to change too.
        mytextobject = CType(crd.Section1.ReportObjects("TxtLName"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = CompName
        mytextobject = CType(crd.Section1.ReportObjects("TxtCAbt"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = Cabout

        mytextobject = CType(crd.Section1.ReportObjects("TxtAddr1"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = caddr1
        mytextobject = CType(crd.Section1.ReportObjects("TxtAddr2"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = caddr2
        mytextobject = CType(crd.Section1.ReportObjects("TxtAddr3"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = caddr3
        mytextobject = CType(crd.Section1.ReportObjects("TxtAddr4"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = caddr4

        mytextobject = CType(crd.Section1.ReportObjects("LabPName"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = Me.TxtPName.Text

        mytextobject = CType(crd.Section1.ReportObjects("LabDName"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = Me.CmbDName.Text
        mytextobject = CType(crd.Section1.ReportObjects("LabAge"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = Me.TxtAge.Text
        mytextobject = CType(crd.Section1.ReportObjects("LabSex"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = Me.CmbSex.Text
        mytextobject = CType(crd.Section1.ReportObjects("LabRDate"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = Me.LabRDate.Text

        ' The sample date goes into Section2 under the object name TEXT6, not into Section1 like
        ' the other patient fields.
        mytextobject = CType(crd.Section2.ReportObjects("TEXT6"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = Me.LabSmplDate.Text

        mytextobject = CType(crd.Section1.ReportObjects("LabRefNo"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = Me.LabPRefNo.Text

        ' ctech must split on "#" into at least three parts, for example "A#B#C"; with fewer parts
        ' st2(1) or st2(2) raises IndexOutOfRangeException before any export.
        st2 = ctech.Split("#")

        mytextobject = CType(crd.Section5.ReportObjects("TextCt1"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = st2(0)
        mytextobject = CType(crd.Section5.ReportObjects("TextCt2"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = st2(1)
        mytextobject = CType(crd.Section5.ReportObjects("TextCt3"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = st2(2)

        ' ltech follows the same rule as ctech: it needs at least three "#"-separated parts.
        st2 = ltech.Split("#")
        mytextobject = CType(crd.Section5.ReportObjects("TextLt1"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = st2(0)
        mytextobject = CType(crd.Section5.ReportObjects("TextLt2"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = st2(1)
        mytextobject = CType(crd.Section5.ReportObjects("TextLt3"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = st2(2)

        mytextobject = CType(crd.Section5.ReportObjects("TxtBF"), CrystalDecisions.CrystalReports.Engine.TextObject)
        mytextobject.Text = bf

        Me.DlgSave.AddExtension = True
        Me.DlgSave.Filter = "PDF Files(*.pdf)|*.pdf"
        Me.DlgSave.InitialDirectory = ""
        Me.DlgSave.Title = "Export to PDF"
        Me.DlgSave.FilterIndex = 0
        ' Restores the process's current directory after the dialog closes, so picking a folder
        ' here does not change relative paths used elsewhere.
        Me.DlgSave.RestoreDirectory = True
        ' "/" cannot appear in a Windows file name, so a reference such as "LR/105" becomes the
        ' suggested name "LR_105.pdf".
        Me.DlgSave.FileName = TxtRefNo.Text.Replace("/", "_") + ".pdf"

        If Me.DlgSave.ShowDialog() = System.Windows.Forms.DialogResult.OK Then


            Dim crDiskfileDestinationOptions As New  _
                CrystalDecisions.Shared.DiskFileDestinationOptions()
            Dim crFormatTypeOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions()
            crDiskfileDestinationOptions.DiskFileName = DlgSave.FileName

            ' crd.ExportOptions returns the report's own options object, so setting its properties
            ' here configures the export that crd.Export performs.
            Dim crExportOptions As ExportOptions = crd.ExportOptions
            With crExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = crDiskfileDestinationOptions
                .FormatOptions = crFormatTypeOptions
            End With

            Try
                crd.Export()
                resultmsg = DlgSave.FileName
            Catch ex As System.IO.IOException
                resultmsg = "LOCK"
            Catch ex As System.Exception
                MsgBox(ex.ToString)
                resultmsg = "ERR"
            End Try

        Else
            Return Nothing
        End If
        Return resultmsg

    End Function

    ''' <summary>
    ''' Runs only when the amount paid covers the total and the address field holds exactly ten
    ''' characters. It exports the PDF, uploads it under a short derived name, and opens the default
    ''' browser on a message link.
    ''' </summary>
    Private Sub BtnLinkWhatsapp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLinkWhatsapp.Click

        ' Val reads the leading number of each text, so a total of "500" against a paid "300"
        ' stops here. Empty text reads as 0.
        If Val(LabTotal.Text) > Val(TxtPAid.Text) Then
            MsgBox("Payment not complete. Can not continue...!", MsgBoxStyle.Exclamation, "Account")
            Exit Sub
        End If
        ' Reloads dt because exportToPDF binds the report to it. Rows whose result, after
        ' left-trimming, is "-" are left out, and quotes in the reference are doubled so they stay
        ' inside the SQL literal.
        dt = getDataTable("select * from QTestResult where refno='" & Me.TxtRefNo.Text.Replace("'", "''") & "' and ltrim(tresult)<>'-' order by bslno,icateg,iname,slno")
        If dt.Rows.Count = 0 Then
            MsgBox("Nothing to print ....", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim Weburl As String
        Dim phone As String
        Dim msg As String
        ' Only a ten-character entry proceeds; anything else ends the handler with no message.
        If TxtAddr.Text.Length = 10 Then

            If MsgBox("Upload result to server and Send link to WhatsApp?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Upload") = MsgBoxResult.Yes Then
                phone = "91" + TxtAddr.Text
                Me.Cursor = Cursors.WaitCursor
                Dim exportStr = exportToPDF()
                ' The upload name drops the first three characters of the reference and keeps the
                ' last four of the ten-character number. For example, "ABC1207" and "9876543210"
                ' give "12073210.pdf".
                Dim fn As String = TxtRefNo.Text.Substring(3) + TxtAddr.Text.Substring(6) + ".pdf"
                Dim ftpstatus As String
                ftpstatus = OnlineReports.FtpUploadFile(exportStr, fn)
                ' FtpUploadFile signals failure by returning "0"; any other value is taken as
                ' success.
                If ftpstatus = "0" Then
                    Me.Cursor = Cursors.Default
                    MsgBox("Failed to upload the report", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If
                ' ftpstatus is reused from here on to hold the public link to the uploaded file.
                ftpstatus = OnlineReports.resultUrl + "/" + fn

                ' The fixed words are already percent-encoded, with %20 for spaces. The patient
                ' and company names go through Uri.EscapeDataString so characters such as "&" or
                ' spaces cannot break the query string.
                msg = "Hello%20" + Uri.EscapeDataString(TxtPName.Text) + ",%20Your%20Lab%20Report%20is%20Ready%20at%20" + Uri.EscapeDataString(CLayer.CompName) + ".Click%20the%20below%20link%20to%20view%20the%20report.%20" + ftpstatus


                Weburl = "https://api.whatsapp.com/send?phone=" & phone & "&text=" & msg
                Me.Cursor = Cursors.Default
                ' Process.Start with a URL opens it through the shell, which hands it to the
                ' default browser.
                System.Diagnostics.Process.Start(Weburl)
            End If

        End If
    End Sub
#Region "DATAGRIDVIEW CODE"

    ''' <summary>
    ''' A double-click anywhere in the grid opens the edit panel and puts the caret in the unit box.
    ''' </summary>
    Private Sub Dgv_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv.CellDoubleClick
        Me.Panel1.Visible = True
        Me.Panel1.Enabled = True
        Me.TxtUnit.Focus()
    End Sub

    ''' <summary>
    ''' Mirrors the newly current row into the edit controls. The fields are cleared first, so
    ''' nothing from the previous row stays visible when there is no current row.
    ''' </summary>
    Private Sub Dgv_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dgv.CurrentCellChanged
        Me.LabTest.Text = ""
        Me.CmbResult.Text = ""
        Me.TxtUnit.Text = ""
        Me.TxtNValue.Text = ""
        Me.CmbResult.Items.Clear()

        If Me.Dgv.CurrentRow Is Nothing Then Exit Sub
        i = Dgv.CurrentRow.Index

        If i >= 0 Then
            Dim stmp As String = IIf(Dgv.Item("munit", i).Value Is DBNull.Value, "", (Dgv.Item("munit", i).Value))
            ' ChkRepeated is updated only when munit has text; for an empty unit it keeps whatever
            ' state the previous row left.
            If stmp <> "" Then
                If stmp.Contains("Repe") Then
                    Me.ChkRepeated.Checked = True
                Else
                    Me.ChkRepeated.Checked = False
                End If
            End If
        End If
        ' The test code is kept in LabTest.Tag because the toutputs query at the end of this
        ' handler needs it.
        Me.LabTest.Tag = IIf(Me.Dgv.CurrentRow.Cells("tcode").Value Is DBNull.Value, "", Me.Dgv.CurrentRow.Cells("tcode").Value)
        Me.LabTest.Text = IIf(Me.Dgv.CurrentRow.Cells("tname").Value Is DBNull.Value, "", Me.Dgv.CurrentRow.Cells("tname").Value)
        Me.CmbResult.Text = IIf(Me.Dgv.CurrentRow.Cells("tresult").Value Is DBNull.Value, "", Me.Dgv.CurrentRow.Cells("tresult").Value)
        Me.TxtUnit.Text = IIf(Me.Dgv.CurrentRow.Cells("munit").Value Is DBNull.Value, "", Me.Dgv.CurrentRow.Cells("munit").Value)
        Me.TxtNValue.Text = IIf(Me.Dgv.CurrentRow.Cells("nvalues").Value Is DBNull.Value, "", Me.Dgv.CurrentRow.Cells("nvalues").Value)
        Me.TxtResult.Text = IIf(Me.Dgv.CurrentRow.Cells("tresult").Value Is DBNull.Value, "", Me.Dgv.CurrentRow.Cells("tresult").Value)


        ' Highlighting is on only when hflag is exactly "1"; a null or any other value clears it.
        If Me.Dgv.CurrentRow.Cells("hflag").Value IsNot DBNull.Value Then
            If Me.Dgv.CurrentRow.Cells("hflag").Value = "1" Then
                Me.ChkHighLight.Checked = True
            Else
                Me.ChkHighLight.Checked = False
            End If
        Else
            Me.ChkHighLight.Checked = False
        End If

        ' Loads the preset output texts for this test code into ListBox1. CellKeyDown opens that
        ' list only when it has entries.
        fillList(Me.ListBox1, "select toutput from toutputs where tcode=" & Me.LabTest.Tag)


    End Sub


#End Region
    ''' <summary>
    ''' auto_calc runs only when the edited row passes validateResult and the auto checkbox is
    ''' ticked, so an out-of-range entry never feeds derived values.
    ''' </summary>
    Private Sub Dgv_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv.CellEndEdit

        If validateResult(Dgv.CurrentRow) Then
            If Me.ChkAuto.Checked Then auto_calc()
        End If

    End Sub

    ''' <summary>
    ''' Returns True for any non-Numeric row, for a row with no range, and for an in-range value.
    ''' rrange has the form "low#high": with "4#11", a result of "12" shows a message, turns red and
    ''' returns False, while "7.5" returns True.
    ''' </summary>
    Private Function validateResult(r As DataGridViewRow)
        Dim ft, rtype, tresult, rrange As String
        ' The colour is reset first, so a result that was red and has been corrected goes back to
        ' black.
        r.Cells("tresult").Style.ForeColor = Color.Black
        rtype = IIf(r.Cells("rtype").Value Is DBNull.Value, "-", (r.Cells("rtype").Value))
        tresult = IIf(r.Cells("tresult").Value Is DBNull.Value, "-", (r.Cells("tresult").Value))
        rrange = IIf(r.Cells("rrange").Value Is DBNull.Value, "-", (r.Cells("rrange").Value))
        If rtype = "Numeric" Then
            If rrange <> "-" Then
                If IsNumeric(tresult) Then
                    Dim tmp1 As Single
                    tmp1 = Val((tresult))
                    Try
                        Dim ar() As String = rrange.Split("#")
                        If tmp1 < Val(ar(0)) Or tmp1 > Val(ar(1)) Then


                            MsgBox("Enter a numeric value between " & ar(0) & " and " & ar(1), MsgBoxStyle.Exclamation, "Invalid Result Entry")
                            r.Cells("tresult").Style.ForeColor = Color.Red
                            Return False
                        End If
                    Catch ex As System.Exception
                        MsgBox(ex.ToString)
                        Return False
                    End Try

                Else
                    MsgBox("Enter only numeric value", MsgBoxStyle.Exclamation, "Invalid Result Entry")
                    r.Cells("tresult").Style.ForeColor = Color.Red
                    Return False
                End If
            End If

        End If
        Return True
    End Function
    ''' <summary>
    ''' Fires only while the grid itself has focus. Keys typed into a cell editor go to that editor,
    ''' where CellKeyDown handles them.
    ''' </summary>
    Private Sub Dgv_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dgv.KeyDown

        Me.BtnSave.Focus()
    End Sub

    ''' <summary>
    ''' The grid reuses its editing controls. Removing the handler before adding it keeps
    ''' CellKeyDown attached once, not once per edit.
    ''' </summary>
    Private Overloads Sub Dgv_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Dgv.EditingControlShowing

        ' Only the editor of the tnote column gets the key handler.
        If Dgv.CurrentCell.ColumnIndex <> tnote.Index Then Exit Sub
        If TypeOf (e.Control) Is TextBox Then
            Me.Label26.Text = "F1-> List Results, F2-> Edit Normal Values, ENTER(Down Arrow)-> Next Row"
            With DirectCast(e.Control, TextBox)

                RemoveHandler .KeyDown, AddressOf CellKeyDown
                AddHandler .KeyDown, AddressOf CellKeyDown
            End With
        End If

    End Sub

    Private Sub txtgotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txtLostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Ctrl opens the preset-result list, F2 opens the edit panel and Escape closes both. The Ctrl
    ''' path keeps a reference to the active cell editor in gridCellTextBox before focus moves to
    ''' ListBox1.
    ''' </summary>
    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.ControlKey Then
            If ListBox1.Items.Count > 0 Then
                gridCellTextBox = DirectCast(Me.Dgv.EditingControl, DataGridViewTextBoxEditingControl)
                PanResHint.Visible = True

                ListBox1.Focus()
                ' Stops the Ctrl key press from also reaching the cell editor.
                e.SuppressKeyPress = True
            End If
        End If

        If e.KeyCode = Keys.F2 Then

            ' The edit panel is moved onto Panel2's position before it is shown.
            Panel1.Top = Panel2.Top
            Panel1.Left = Panel2.Left
            Panel1.Visible = True
            Panel1.Enabled = True
            Me.TxtUnit.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Panel1.Visible = False
            PanResHint.Visible = False
        End If

    End Sub


    Private Sub CellKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
#Region "AUTOCALC"

    ''' <summary>
    ''' Picks a routine from the text of the second sub-item of the first selected entry in v1, and
    ''' does nothing when nothing is selected. "Blood R/E" and "Defferential Count" both go to
    ''' validate_bloodre. The first three names must match exactly, two are trimmed, and the last
    ''' two are also compared in upper case.
    ''' </summary>
    Public Sub auto_calc()

        If Me.v1.SelectedItems.Count = 0 Then Exit Sub

        Dim testName As String = Me.v1.SelectedItems(0).SubItems(1).Text
        If testName = "Blood R/E" Then
            validate_bloodre()
        End If
        If testName = "Defferential Count" Then
            validate_bloodre()
        End If
        If testName = "CBC" Then
            validate_cbc()
        End If
        If Trim(testName) = "Lipid Profile" Then
            validate_lipid()
        End If
        If Trim(testName) = "Liver Function Test" Then
            validate_lft()
        End If
        If Trim(testName) = "Bilirubin (Total & Direct)" Then
            validate_biliru()
        End If
        If Trim(testName).ToUpper() = "24HOUR URINE PROTEIN" Then
            validate_24Urine()
        End If
        If Trim(testName).ToUpper() = "HBA1C" Then
            validate_hba1c()
        End If

    End Sub

    ''' <summary>
    ''' The first pass collects inputs by test name, and the second pass writes Globulin, A/G Ratio
    ''' and Bilirubin (Indirect) into the DataTable behind Dgv, so the grid shows them. An input row
    ''' that is missing leaves its value at 0.
    ''' </summary>
    Function validate_lft() As Boolean
        Dim dt As DataTable
        Dim r As DataRow
        Dim i As Integer
        Dim bi_total, bi_direct, t_protein, t_alb As Single
        Dim bi_indirect, ag_f, ag_ratio As Single

        ' A grid with no data source leaves the function before any row is read.
        dt = Dgv.DataSource
        If dt Is Nothing Then
            Exit Function
        Else
            Try
                For i = 0 To dt.Rows.Count - 1
                    r = dt.Rows(i)
                    If Trim(r.Item("tname")) = "Bilirubin (Total)" Then
                        bi_total = Val(r("tresult"))
                    End If
                    If Trim(r.Item("tname")) = "Bilirubin (Direct)" Then
                        bi_direct = Val(r("tresult"))
                    End If
                    If Trim(r.Item("tname")).ToLower = "total protein" Then
                        t_protein = Val(r("tresult"))
                    End If
                    If Trim(r.Item("tname")) = "Albumin" Then
                        t_alb = Val(r("tresult"))
                    End If
                Next i
            Catch ex As Exception
                labmsg1.ForeColor = Color.White
                labmsg1.BackColor = Color.Red
                labmsg1.Text = "Incomplete :"
                LabMsg.Tag = "error"
                Exit Function
            End Try
            ' Example: total protein 7.2 and albumin 4.0 give a globulin of 3.2 and an A/G ratio
            ' of 1.25. Bilirubin total 1.0 and direct 0.3 give an indirect of 0.7.
            bi_indirect = bi_total - bi_direct
            ag_f = t_protein - t_alb
            ' The ratio is worked out only when globulin is positive and albumin is not zero, so no
            ' division by zero happens; otherwise the row shows "-".
            If ag_f > 0 And t_alb > 0 Then
                ag_ratio = t_alb / ag_f
            End If
            For i = 0 To dt.Rows.Count - 1
                r = dt.Rows(i)
                If Trim(r.Item("tname")) = "Globulin" Then
                    ' Rounding to two places absorbs Single error such as 3.1999998, and "#0.0#"
                    ' shows one or two decimals, so 3 prints "3.0". Globulin is written even when
                    ' the difference is zero or negative.
                    r("tresult") = Format(Math.Round(ag_f, 2), "#0.0#")
                End If
                If Trim(r.Item("tname")) = "A/G Ratio" Then
                    r("tresult") = "-"
                    If ag_f > 0 And t_alb > 0 Then r("tresult") = Format(Math.Round(ag_ratio, 2), "#0.0#")
                End If
                If Trim(r.Item("tname")) = "Bilirubin (Indirect)" Then
                    r("tresult") = Format(Math.Round(bi_indirect, 2), "#0.0#")
                End If
            Next i
        End If

    End Function


    ''' <summary>
    ''' Uses the same two passes as validate_lft, but reads only the total and direct bilirubin and
    ''' writes only Bilirubin (Indirect). For example, 1.2 and 0.4 print "0.8".
    ''' </summary>
    Function validate_biliru() As Boolean
        Dim dt As DataTable
        Dim r As DataRow
        Dim i As Integer
        Dim bi_total, bi_direct, t_protein, t_alb As Single
        Dim bi_indirect, ag_f As Single
        Dim ag_ratio As Single
        dt = Dgv.DataSource
        If dt Is Nothing Then
            Exit Function
        Else
            Try
                For i = 0 To dt.Rows.Count - 1
                    r = dt.Rows(i)
                    If Trim(r.Item("tname")) = "Bilirubin (Total)" Then
                        bi_total = Val(r("tresult"))
                    End If
                    If Trim(r.Item("tname")) = "Bilirubin (Direct)" Then
                        bi_direct = Val(r("tresult"))
                    End If
                Next i
            Catch ex As Exception
                labmsg1.ForeColor = Color.White
                labmsg1.BackColor = Color.Red
                labmsg1.Text = "Incomplete :"
                LabMsg.Tag = "error"
                Exit Function
            End Try
            bi_indirect = bi_total - bi_direct
            ag_f = t_protein - t_alb
            If ag_f > 0 And t_alb > 0 Then
                ag_ratio = t_alb / ag_f
            End If
            For i = 0 To dt.Rows.Count - 1
                r = dt.Rows(i)
                If Trim(r.Item("tname")) = "Bilirubin (Indirect)" Then
                    r("tresult") = Format(Math.Round(bi_indirect, 2), "#0.0#")
                End If
            Next i
        End If

    End Function
#End Region

End Class
