' Builds report spreadsheets in a new, visible Excel window from a DataTable the caller supplies.
' Each method follows the same path. It starts Excel, adds a workbook, names the first sheet
' "Invoice" and styles a header row at row 10 from column B. It then writes one sheet row per
' DataTable row from row 11 down, borders that block and adds a merged "Total" row beneath it. The
' first two methods also look up each bill's items in bill_det through CLayer and add namt into
' the shared Tot field. The workbook is left open in Excel and is not saved here.
Imports Microsoft.Office.Interop
Imports ODBCCLayer
Friend Class ToExcel
    ''' <summary>
    ''' Shared across calls, so after exportToExcel or exportToExcelSMS it holds the namt sum of the
    ''' last export. exportToExcelVAT does not touch it.
    ''' </summary>
    Public Shared Tot As String

    ''' <summary>
    ''' Writes one row per record across columns B to G. These hold ref no, date, name, the bill's
    ''' item names and the amount. Column E only gets its alignment set.
    ''' </summary>
    Public Shared Sub exportToExcel(ByVal f As String, ByVal dt As DataTable)
        Dim APP As Excel.Application = New Excel.ApplicationClass
        APP.Visible = True
        APP.Workbooks.Add()
        Dim sheet As Excel.Worksheet
        sheet = APP.Worksheets(1)
        sheet.Name = "Invoice"
        Dim xrow As Integer
        Dim xcol As Integer
        APP.DisplayAlerts = False

        ' Styling is applied to the whole header band first, then each column gets its width and
        ' title. Rows 1 to 9 stay empty.
        Dim cellRange As Excel.Range = sheet.Range("B10", "G10")
        cellRange.Font.Bold = True
        cellRange.Font.Size = 12
        cellRange.Font.Color = ColorTranslator.ToOle(Color.Red)
        cellRange.Interior.Color = RGB(220, 220, 250)
        cellRange.Borders.Color = RGB(0, 0, 0)
        cellRange.RowHeight = 30
        cellRange.HorizontalAlignment = 3
        cellRange.VerticalAlignment = 3
        cellRange.WrapText = True

        cellRange = sheet.Range("B10", "B10")
        cellRange.ColumnWidth = 12
        sheet.Cells(10, 2) = "Ref.No"
        cellRange = sheet.Range("C10", "C10")
        cellRange.ColumnWidth = 12
        sheet.Cells(10, 3) = "Date"
        cellRange = sheet.Range("D10", "D10")
        cellRange.ColumnWidth = 35
        sheet.Cells(10, 4) = "Name "
        cellRange = sheet.Range("E10", "E10")
        cellRange.ColumnWidth = 15
        sheet.Cells(10, 5) = "ID "
        cellRange = sheet.Range("F10", "F10")
        cellRange.ColumnWidth = 40
        sheet.Cells(10, 6) = "Test"
        cellRange = sheet.Range("G10", "G10")
        cellRange.ColumnWidth = 10
        sheet.Cells(10, 7) = "Amount."

        ' xcol is reset to 2 (column B) for every record, so the offsets +1 to +5 always land in
        ' columns C to G.
        xrow = 11
        xcol = 2

        ' Holds the last date written, so a run of records with the same date shows it only on the
        ' first row.
        Dim opdate As String = ""
        ' Tot is Shared, so it starts again at zero here; otherwise the total would carry the
        ' sums of earlier exports in the same process.
        Tot = 0
        For Jex As Integer = 0 To dt.Rows.Count - 1
            Dim dr As DataRow = dt.Rows(Jex)
            xcol = 2
            Dim pname = dr("pname").ToString()
            ' The String is converted to a number, added to, and stored back as text; for example,
            ' "150" + 49.5 gives "199.5".
            Tot = Tot + Val(dr("namt"))
            ' Always two decimals, padded on the left to width 10. For example, 49.5 becomes
            ' "49.50" with five leading spaces.
            Dim amt = Format(Val(dr("namt")), "0.00").PadLeft(10, " "c)
            sheet.Cells(xrow, xcol) = dr("refno")
            ' If rows one and two share a date and row three differs, the date is written in C11
            ' and C13, and C12 stays blank.
            If opdate <> Format(dr("rdate"), "dd/MMM/yy") Then
                opdate = Format(dr("rdate"), "dd/MMM/yy")
                sheet.Cells(xrow, xcol + 1) = Format(dr("rdate"), "dd-MMM-yy")
                sheet.Range("C" & xrow, "C" & xrow).HorizontalAlignment = 2
            End If
            sheet.Cells(xrow, xcol + 2) = pname
            sheet.Range("E" & xrow, "E" & xrow).HorizontalAlignment = 2
            ' Runs one query per record. Any single quote in refno is doubled so the value stays
            ' inside the SQL string literal.
            Dim dt2 As DataTable = CLayer.getDataTable("select iname from bill_det where billno='" & Replace(dr("refno").ToString(), "'", "''") & "'")
            Dim tname As String = ""
            ' Each item name is followed by ", ". Two items give "CBC, ESR, ", and a bill with no
            ' bill_det rows gives an empty cell.
            For jex2 As Integer = 0 To dt2.Rows.Count - 1
                tname = tname & dt2.Rows(jex2).Item(0) & ", "
            Next
            sheet.Cells(xrow, xcol + 4) = tname
            sheet.Cells(xrow, xcol + 5) = amt
            xrow = xrow + 1
        Next
        ' With no records xrow is still 11, so this range spans B10:G11 and also restyles the
        ' header row.
        cellRange = sheet.Range("B11", "G" & xrow - 1)
        cellRange.Font.Size = 12
        cellRange.Font.Color = RGB(0, 0, 0)
        cellRange.Borders.Color = RGB(0, 0, 0)
        cellRange.RowHeight = 25
        ' The total row sits directly under the last record. B to E are merged to hold the label,
        ' leaving F and G separate.
        cellRange = sheet.Range("B" & xrow, "E" & xrow)
        cellRange.Merge()
        sheet.Cells(xrow, 2) = "Total"
        cellRange = sheet.Range("B" & xrow, "G" & xrow)
        cellRange.Font.Bold = True
        cellRange.Font.Size = 12
        cellRange.Borders.Color = RGB(0, 0, 0)
        ' Tot goes in column G under the amounts, as the number summed by Val.
        sheet.Cells(xrow, xcol + 5) = Tot

    End Sub

    ''' <summary>
    ''' Same flow as exportToExcel, with the header widened to column H. It also writes paddr into
    ''' column E and dname into column H.
    ''' </summary>
    Public Shared Sub exportToExcelSMS(ByVal f As String, ByVal dt As DataTable)
        Dim APP As Excel.Application = New Excel.ApplicationClass
        APP.Visible = True
        APP.Workbooks.Add()
        Dim sheet As Excel.Worksheet
        sheet = APP.Worksheets(1)
        sheet.Name = "Invoice"
        Dim xrow As Integer
        Dim xcol As Integer
        APP.DisplayAlerts = False

        Dim cellRange As Excel.Range = sheet.Range("B10", "H10")
        cellRange.Font.Bold = True
        cellRange.Font.Size = 12
        cellRange.Font.Color = ColorTranslator.ToOle(Color.Red)
        cellRange.Interior.Color = RGB(220, 220, 250)
        cellRange.Borders.Color = RGB(0, 0, 0)
        cellRange.RowHeight = 30
        cellRange.HorizontalAlignment = 3
        cellRange.VerticalAlignment = 3
        cellRange.WrapText = True

        cellRange = sheet.Range("B10", "B10")
        cellRange.ColumnWidth = 12
        sheet.Cells(10, 2) = "Ref.No"
        cellRange = sheet.Range("C10", "C10")
        cellRange.ColumnWidth = 12
        sheet.Cells(10, 3) = "Date"
        cellRange = sheet.Range("D10", "D10")
        cellRange.ColumnWidth = 35
        sheet.Cells(10, 4) = "Name "
        cellRange = sheet.Range("E10", "E10")
        cellRange.ColumnWidth = 15
        sheet.Cells(10, 5) = "Mob No "
        cellRange = sheet.Range("F10", "F10")
        cellRange.ColumnWidth = 40
        sheet.Cells(10, 6) = "Test"
        cellRange = sheet.Range("G10", "G10")
        cellRange.ColumnWidth = 10
        sheet.Cells(10, 7) = "Amount."
        cellRange = sheet.Range("H10", "H10")
        cellRange.ColumnWidth = 40
        sheet.Cells(10, 8) = "Ref.By"

        xrow = 11
        xcol = 2

        Dim opdate As String = ""
        Tot = 0
        For Jex As Integer = 0 To dt.Rows.Count - 1
            Dim dr As DataRow = dt.Rows(Jex)
            xcol = 2
            Dim pname = dr("pname").ToString()
            ' Uses the same shared Tot as exportToExcel, reset to zero just above.
            Tot = Tot + Val(dr("namt"))
            Dim amt = Format(Val(dr("namt")), "0.00").PadLeft(10, " "c)
            sheet.Cells(xrow, xcol) = dr("refno")
            If opdate <> Format(dr("rdate"), "dd/MMM/yy") Then
                opdate = Format(dr("rdate"), "dd/MMM/yy")
                sheet.Cells(xrow, xcol + 1) = Format(dr("rdate"), "dd-MMM-yy")
                sheet.Range("C" & xrow, "C" & xrow).HorizontalAlignment = 2
            End If
            sheet.Cells(xrow, xcol + 2) = pname
            ' Column E is filled here from paddr, not from a separate field.
            sheet.Cells(xrow, xcol + 3) = dr("paddr").ToString()
            sheet.Range("E" & xrow, "E" & xrow).HorizontalAlignment = 2
            Dim dt2 As DataTable = CLayer.getDataTable("select iname from bill_det where billno='" & Replace(dr("refno").ToString(), "'", "''") & "'")
            Dim tname As String = ""
            For jex2 As Integer = 0 To dt2.Rows.Count - 1
                tname = tname & dt2.Rows(jex2).Item(0) & ", "
            Next
            sheet.Cells(xrow, xcol + 4) = tname
            sheet.Cells(xrow, xcol + 5) = amt
            ' Column H is the only column this method adds beyond exportToExcel's layout.
            sheet.Cells(xrow, xcol + 6) = dr("dname").ToString()
            xrow = xrow + 1
        Next
        cellRange = sheet.Range("B11", "H" & xrow - 1)
        cellRange.Font.Size = 12
        cellRange.Font.Color = RGB(0, 0, 0)
        cellRange.Borders.Color = RGB(0, 0, 0)
        cellRange.RowHeight = 25
        cellRange = sheet.Range("B" & xrow, "E" & xrow)
        cellRange.Merge()
        sheet.Cells(xrow, 2) = "Total"
        cellRange = sheet.Range("B" & xrow, "H" & xrow)
        cellRange.Font.Bold = True
        cellRange.Font.Size = 12
        cellRange.Borders.Color = RGB(0, 0, 0)
        ' The total still goes in column G; column H of the total row stays empty.
        sheet.Cells(xrow, xcol + 5) = Tot

    End Sub

    ''' <summary>
    ''' Lays out columns B to J with serial number, bill fields, TIN and three money columns under a
    ''' grey header. It makes no item lookup and keeps no running total.
    ''' </summary>
    Public Shared Sub exportToExcelVAT(ByVal f As String, ByVal dt As DataTable)
        Dim APP As New Excel.ApplicationClass
        APP.Visible = True
        APP.Workbooks.Add()
        Dim sheet As Excel.Worksheet
        sheet = APP.Worksheets(1)
        sheet.Name = "Invoice"
        Dim xrow As Integer
        Dim xcol As Integer
        APP.DisplayAlerts = False

        Dim cellRange As Excel.Range = sheet.Range("B10", "J10")
        cellRange.Font.Bold = True
        cellRange.Font.Size = 12
        cellRange.Font.Color = ColorTranslator.ToOle(Color.Black)
        cellRange.Interior.Color = RGB(230, 230, 230)
        cellRange.Borders.Color = RGB(0, 0, 0)
        cellRange.RowHeight = 30
        cellRange.HorizontalAlignment = 3
        cellRange.VerticalAlignment = 3
        cellRange.WrapText = True

        cellRange = sheet.Range("B10", "B10")
        cellRange.ColumnWidth = 5
        sheet.Cells(10, 2) = "Sl. No"
        cellRange = sheet.Range("C10", "C10")
        cellRange.ColumnWidth = 20
        sheet.Cells(10, 3) = "Bill No"
        cellRange = sheet.Range("D10", "D10")
        cellRange.ColumnWidth = 20
        sheet.Cells(10, 4) = "Bill Date"
        cellRange = sheet.Range("E10", "E10")
        cellRange.ColumnWidth = 30
        sheet.Cells(10, 5) = "Party Name"
        cellRange = sheet.Range("F10", "F10")
        cellRange.ColumnWidth = 20
        sheet.Cells(10, 6) = "Place."
        cellRange = sheet.Range("G10", "G10")
        cellRange.ColumnWidth = 15
        sheet.Cells(10, 7) = "Tin"
        cellRange = sheet.Range("H10", "H10")
        cellRange.ColumnWidth = 15
        sheet.Cells(10, 8) = "Net Taxable"
        cellRange = sheet.Range("I10", "I10")
        cellRange.ColumnWidth = 15
        sheet.Cells(10, 9) = "Tax Amount"
        cellRange = sheet.Range("J10", "J10")
        cellRange.ColumnWidth = 15
        sheet.Cells(10, 10) = "Total Amount"

        xrow = 11
        xcol = 2

        For Jex As Integer = 0 To dt.Rows.Count - 1
            Dim dr As DataRow = dt.Rows(Jex)
            xcol = 2
            ' The serial number counts from 1 in DataTable order.
            sheet.Cells(xrow, xcol) = Jex + 1
            sheet.Cells(xrow, xcol + 1) = dr("billnosubtext")
            sheet.Cells(xrow, xcol + 2) = Format(dr("bdate"), "dd-MMM-yyyy")
            sheet.Cells(xrow, xcol + 3) = dr("sname")
            sheet.Cells(xrow, xcol + 4) = dr("splace")

            ' The TIN cell is filled only when the value is longer than three characters;
            ' otherwise it stays blank.
            If (dr("stinno").ToString().Length > 3) Then
                sheet.Cells(xrow, xcol + 5) = dr("stinno")
            End If
            sheet.Cells(xrow, xcol + 6) = dr("nvalue")
            sheet.Cells(xrow, xcol + 7) = dr("taxamt")
            sheet.Cells(xrow, xcol + 8) = dr("totamt")

            xrow = xrow + 1
        Next
        cellRange = sheet.Range("B11", "J" & xrow - 1)
        cellRange.Font.Size = 12
        cellRange.Font.Color = RGB(0, 0, 0)
        cellRange.Borders.Color = RGB(0, 0, 0)
        cellRange.RowHeight = 20
        ' This total row gets the label and formatting only; H to J are left without values by
        ' this method.
        cellRange = sheet.Range("B" & xrow, "E" & xrow)
        cellRange.Merge()
        sheet.Cells(xrow, 2) = "Total"
        cellRange = sheet.Range("B" & xrow, "J" & xrow)
        cellRange.Font.Bold = True
        cellRange.Font.Size = 12
        cellRange.Borders.Color = RGB(0, 0, 0)
    End Sub
End Class
