' Prints a patient bill onto one page in two layouts, each a PrintPageEventArgs handler: a larger
' one placed at leftX/topx and a compact one placed at headLeftX/headTopX and billLeftX. Both take
' one billtext DataRow through CLayer, or built-in placeholder strings when it returns Nothing.
' Each text column packs text, x, y, font size and FontStyle as dollar-separated fields, and those
' header lines are drawn at their stored coordinates. Patient details, item rows from dt and money
' totals are then read from the form's controls and fields; nothing is written back to them.
Imports ODBCCLayer
Imports System.Drawing.Printing

Partial Public Class FrmNewPatient
    Inherits System.Windows.Forms.Form

    '##############CODE FOR PRINTIING#############

    Private Sub XPDoc_PrintPageDotMatrix(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim g As Graphics = e.Graphics
        Dim cname, caddr1, caddr2, caddr3, caddr4, cabout, ctax, cst, fnote, logo As String
        ' x and y start at the page origin fields, but the header lines below ignore them and use
        ' the coordinates stored in each column; both are reset before the bill block.
        Dim x = leftX
        Dim y = topx
        Dim blackPen As System.Drawing.Pen
        blackPen = New Pen(Color.Black)
        Dim fnt As New Font("Arial", 10, FontStyle.Regular)

        ' Every text column is parsed below without checks, so a value with fewer than five
        ' dollar-separated parts, or a non-integer in fields 1 to 4, raises an exception out of
        ' this handler; only the logo column is parsed inside a Try.
        Dim billinfo As DataRow = CLayer.getDataRow("select * from billtext")
        If Not billinfo Is Nothing Then
            cname = billinfo.Item("cname")
            cabout = billinfo.Item("cabout")
            caddr1 = billinfo.Item("caddr1")
            caddr2 = billinfo.Item("caddr2")
            caddr3 = billinfo.Item("caddr3")
            caddr4 = billinfo.Item("caddr4")
            ctax = CStr(billinfo.Item("tinno"))
            cst = CStr(billinfo.Item("cst"))
            fnote = billinfo.Item("fnote")
            logo = CStr(billinfo.Item("logo1"))
        Else
            ' Placeholder example: this splits into text "THE COMPANY NAME ", x 250, y 20, size
            ' 16, style 1 (Bold); the style 2 used by cabout and fnote is Italic. The "." logo
            ' carries no position fields.
            cname = "THE COMPANY NAME $250$20$16$1"
            cabout = "A description about the company$270$50$10$2"
            caddr1 = "12 MAIN ROAD$30$75$9$0"
            caddr2 = "SAMPLE TOWN PIN 000000$30$92$9$0"
            caddr3 = "Ph: 000 0000000$550$75$9$0"
            caddr4 = "Mob:0000000000$550$92$9$0"
            ctax = "Tin: 000TIN000$30$110$9$0"
            cst = "CST: 000CST000$30$400$9$0"
            fnote = "Some Footer Notes Here$30$520$8$2"
            logo = "."
        End If

        Dim fstyle As FontStyle = FontStyle.Regular
        Dim values As String() = cname.Split("$")
        ' Field 4 is converted implicitly to FontStyle flags, so 0 is Regular, 1 Bold, 2 Italic
        ' and 3 Bold plus Italic.
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        ' Coordinates come straight from the column (fields 1 and 2), not from leftX or topx, so
        ' each header line can be moved by editing billtext alone.
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = cabout.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = caddr1.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = caddr2.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = caddr3.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = caddr4.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = ctax.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        ' The cst and fnote parses here draw nothing; only cst's text part is printed later beside
        ' the totals, and its stored position is never applied.
        values = cst.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)

        ' From here values holds fnote's parts, which the TEST check below reads.
        values = fnote.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)

        'Code for Testing only (Prints lines to check alignment)
        If values(0) = "TEST" Then
            ' Alignment guides run the full pHeight at half, a quarter and three quarters of
            ' pWidth using integer division; for example pWidth 800 gives x = 400, 200 and 600.
            g.DrawLine(blackPen, pWidth \ 2, 0, pWidth \ 2, pHeight)
            g.DrawLine(blackPen, pWidth \ 4, 0, pWidth \ 4, pHeight)
            g.DrawLine(blackPen, 3 * pWidth \ 4, 0, 3 * pWidth \ 4, pHeight)
        End If

        ' The image always comes from logo.jpg in the working directory; only its position comes
        ' from the logo column. A missing file, or a logo value with no position fields such as
        ' the "." placeholder, is swallowed so the bill still prints without a logo.
        values = logo.Split("$")
        Try
            Using img As Image = Image.FromFile("logo.jpg")
                g.DrawImage(img, Integer.Parse(values(1)), Integer.Parse(values(2)))
            End Using
        Catch ex As Exception
        End Try

        'Draw Bill No, Date and Name
        y = topx
        x = leftX
        blackPen.DashStyle = Drawing2D.DashStyle.Solid
        ' The rule spans leftX to pWidth - leftX, giving equal side margins, and sits 5 units
        ' above the block's top.
        g.DrawLine(blackPen, x, y - 5, pWidth - leftX, y - 5)
        y += 5
        fnt = New Font("Arial", 10, FontStyle.Regular)
        g.DrawString("Bill.No:", fnt, blackPen.Brush, x + 5, y)
        g.DrawString("Date:", fnt, blackPen.Brush, x + 240, y)
        g.DrawString("Name:", fnt, blackPen.Brush, x + 5, y + 23)
        g.DrawString("Age/Sex:", fnt, blackPen.Brush, x + 240, y + 23)
        fnt = New Font("Arial", 10, FontStyle.Bold)
        ' The bill number is read from TxtRefNo's Tag, not its Text.
        g.DrawString(TxtRefNo.Tag, fnt, blackPen.Brush, x + 58, y)
        g.DrawString(CmbSuffix.Text & " " & TxtPName.Text, fnt, blackPen.Brush, x + 58, y + 23)
        ' Prints two-digit day, month and year, then 12-hour time with the AM/PM designator after
        ' a colon.
        g.DrawString(Format(Dtp.Value, "dd/MM/yy,hh:mm:tt"), fnt, blackPen.Brush, x + 280, y)
        ' Only the first character of the sex text is printed, so "Female" gives F; CmbSex must
        ' hold at least one character.
        g.DrawString(TxtAge.Text & "/" & CmbSex.Text(0), fnt, blackPen.Brush, x + 300, y + 23)

        'Draw Column Headings
        y += 40
        ' The dotted style covers the heading underline and the line closing the item list; it is
        ' set back to solid before the footer rule.
        blackPen.DashStyle = Drawing2D.DashStyle.Dot
        fnt = New Font("Arial", 10, FontStyle.Bold)
        g.DrawString("Sl.No", fnt, blackPen.Brush, x + 5, y + 5)
        g.DrawString("Test Details", fnt, blackPen.Brush, x + 90, y + 5)
        g.DrawString("Rate", fnt, blackPen.Brush, x + 340, y + 5)
        y += 23
        g.DrawLine(blackPen, x, y, pWidth - leftX, y)

        y += 4

        ' Item rows are indented 8 units; the closing line uses x - 8 to return to leftX.
        x = leftX + 8
        fnt = New Font("Courier New", 11, FontStyle.Bold)
        Dim sline As String
        ' Every dt row goes on this single page at 25 units per row, since e.HasMorePages is never
        ' set.
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim dr As DataRow = dt.Rows(i)
            g.DrawString(i + 1, fnt, blackPen.Brush, x, y + 2)
            g.DrawString(CStr(dr.Item("iname")), fnt, blackPen.Brush, x + 40, y + 2)
            ' Val gives 0 for non-numeric text; a rate of 45 becomes "45.00", padded to "
            ' 45.00", and Courier New's fixed width makes padded amounts right-align in the
            ' column.
            sline = Format(Val(dr.Item("irate")), "0.00").PadLeft(10)
            g.DrawString(sline, fnt, blackPen.Brush, x + 280, y + 2)
            y += 25

        Next
        g.DrawLine(blackPen, x - 8, y, pWidth - leftX, y)

        fnt = New Font("Arial", 10, FontStyle.Bold)
        ' Labels sit at offsets 2, 23 and 45 below the closing line while their 12-point values
        ' sit at 2, 21 and 41.
        g.DrawString("Total:", fnt, blackPen.Brush, x + 240, y + 2)
        g.DrawString("Paid:", fnt, blackPen.Brush, x + 240, y + 23)
        g.DrawString("Balance:", fnt, blackPen.Brush, x + 240, y + 45)
        fnt = New Font("Courier New", 12, FontStyle.Bold)
        g.DrawString(Format(Val(LabTotal.Text), "0.00").PadLeft(10), fnt, blackPen.Brush, x + 270, y + 2)
        g.DrawString(Format(Val(TxtPaid.Text), "0.00").PadLeft(10), fnt, blackPen.Brush, x + 270, y + 21)
        g.DrawString(Format(Val(LabBal.Text), "0.00").PadLeft(10), fnt, blackPen.Brush, x + 270, y + 41)
        ' The discount and net amount share the Total and Paid rows but sit at the left, and
        ' appear only when the discount is above zero.
        If Val(TxtDAmt.Text) > 0 Then
            fnt = New Font("Arial", 10, FontStyle.Bold)
            g.DrawString("Discount:", fnt, blackPen.Brush, x + 5, y + 2)
            g.DrawString("Net Amt :", fnt, blackPen.Brush, x + 5, y + 23)
            fnt = New Font("Courier New", 12, FontStyle.Bold)
            g.DrawString(Format(Val(TxtDAmt.Text), "0.00").PadLeft(10), fnt, blackPen.Brush, x + 50, y + 2)
            g.DrawString(Format(Val(LabNAmt.Text), "0.00").PadLeft(10), fnt, blackPen.Brush, x + 50, y + 21)
        End If

        fnt = New Font("Arial", 10, FontStyle.Bold)
        ' Only cst's text part is used, placed 63 units below the closing line.
        g.DrawString(cst.Split("$")(0), fnt, blackPen.Brush, x + 90, y + 63)


        ' The 80-unit step clears the Balance value at +41 and the cst line at +63 before the
        ' footer rule.
        y += 80
        blackPen.DashStyle = Drawing2D.DashStyle.Solid
        g.DrawLine(blackPen, x - 8, y, pWidth - leftX, y)
        ' fnote is split again because values now holds the logo parts. The footer keeps its
        ' stored x (field 1) but takes the running y instead of field 2, so it moves down with the
        ' number of items.
        values = fnote.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Arial", Integer.Parse(values(3)), fstyle)

        ' Footer text "TEST" or "." is treated as a marker and prints nothing.
        If values(0) <> "TEST" And values(0) <> "." Then
            g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), y)
        End If


    End Sub


    ''' <summary>
    ''' Compact layout with the same billtext header handling, but 8 and 9 point fonts, 18-unit item
    ''' rows, the doctor's name, Net Amt as the main total and padding so the totals never rise
    ''' above a four-row table.
    ''' </summary>
    Private Sub PDoc_PrintHeat(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim g As Graphics = e.Graphics
        Dim cname, caddr1, caddr2, caddr3, caddr4, cabout, ctax, cst, fnote, logo As String
        Dim x = leftX
        Dim y = topx
        Dim blackPen As System.Drawing.Pen
        blackPen = New Pen(Color.Black)
        Dim fnt As New Font("Arial", 10, FontStyle.Regular)

        ' Same row rules as the other layout: every text column except the logo must split into
        ' five parts with integer fields 1 to 4.
        Dim billinfo As DataRow = CLayer.getDataRow("select * from billtext")
        If Not billinfo Is Nothing Then
            cname = billinfo.Item("cname")
            cabout = billinfo.Item("cabout")
            caddr1 = billinfo.Item("caddr1")
            caddr2 = billinfo.Item("caddr2")
            caddr3 = billinfo.Item("caddr3")
            caddr4 = billinfo.Item("caddr4")
            ctax = CStr(billinfo.Item("tinno"))
            cst = CStr(billinfo.Item("cst"))
            fnote = billinfo.Item("fnote")
            logo = CStr(billinfo.Item("logo1"))
        Else
            cname = "THE COMPANY NAME $250$20$16$1"
            cabout = "A description about the company$270$50$10$2"
            caddr1 = "12 MAIN ROAD$30$75$9$0"
            caddr2 = "SAMPLE TOWN PIN 000000$30$92$9$0"
            caddr3 = "Ph: 000 0000000$550$75$9$0"
            caddr4 = "Mob:0000000000$550$92$9$0"
            ctax = "Tin: 000TIN000$30$110$9$0"
            cst = "CST: 000CST000$30$400$9$0"
            fnote = "Some Footer Notes Here$30$520$8$2"
            logo = "."
        End If

        Dim fstyle As FontStyle = FontStyle.Regular
        Dim values As String() = cname.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = cabout.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = caddr1.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = caddr2.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = caddr3.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = caddr4.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = ctax.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), Integer.Parse(values(2)))

        values = cst.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)

        ' values keeps fnote's parts for the TEST check that follows.
        values = fnote.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)

        'Code for Testing only (Prints lines to check alignment)
        If values(0) = "TEST" Then
            g.DrawLine(blackPen, pWidth \ 2, 0, pWidth \ 2, pHeight)
            g.DrawLine(blackPen, pWidth \ 4, 0, pWidth \ 4, pHeight)
            g.DrawLine(blackPen, 3 * pWidth \ 4, 0, 3 * pWidth \ 4, pHeight)
        End If

        ' As in the other layout, any failure loading logo.jpg or reading its position skips the
        ' logo silently.
        values = logo.Split("$")
        Try
            Using img As Image = Image.FromFile("logo.jpg")
                g.DrawImage(img, Integer.Parse(values(1)), Integer.Parse(values(2)))
            End Using
        Catch ex As Exception
        End Try

        'Draw Bill No, Date and Name
        y = headTopX
        ' The patient block uses headLeftX/headTopX, independent of the leftX/topx origin, though
        ' the rule's right end still stops at pWidth - leftX.
        x = headLeftX
        blackPen.DashStyle = Drawing2D.DashStyle.Solid
        g.DrawLine(blackPen, x, y + 5, pWidth - leftX, y + 5)
        y += 10
        fnt = New Font("Arial", 8, FontStyle.Regular)
        g.DrawString("Rf.No:", fnt, blackPen.Brush, x, y)
        g.DrawString("Date:", fnt, blackPen.Brush, x + 120, y)
        g.DrawString("Name:", fnt, blackPen.Brush, x, y + 15)
        g.DrawString("Dr.:", fnt, blackPen.Brush, x, y + 30)
        fnt = New Font("Arial", 8, FontStyle.Bold)
        g.DrawString(TxtRefNo.Tag, fnt, blackPen.Brush, x + 35, y)
        ' Age and the first sex character are appended in parentheses after the name, e.g. age 34
        ' and Female give "(34/F)"; CmbSex must not be empty.
        g.DrawString(CmbSuffix.Text & " " & TxtPName.Text & "(" & TxtAge.Text & "/" & CmbSex.Text(0) & ")", fnt, blackPen.Brush, x + 35, y + 15)
        g.DrawString(TxtDName.Text, fnt, blackPen.Brush, x + 35, y + 30)
        g.DrawString(Format(Dtp.Value, "dd/MM/yy,hh:mm:tt"), fnt, blackPen.Brush, x + 150, y)

        'Draw Column Headings
        y += 45
        blackPen.DashStyle = Drawing2D.DashStyle.Dot
        fnt = New Font("Arial", 8, FontStyle.Bold)
        g.DrawString("SNo", fnt, blackPen.Brush, x, y + 5)
        g.DrawString("Test Details", fnt, blackPen.Brush, x + 30, y + 5)
        g.DrawString("Rate", fnt, blackPen.Brush, x + 220, y + 5)
        y += 18
        g.DrawLine(blackPen, x, y, pWidth - leftX, y)

        y += 4

        ' Item rows and every line after them start at billLeftX + 2, not at headLeftX.
        x = billLeftX + 2
        fnt = New Font("Arial", 9, FontStyle.Regular)
        Dim i As Integer
        Dim sline As String
        ' i is declared outside the loop so its final value survives: afterwards it equals
        ' dt.Rows.Count, and an empty table leaves it at 0.
        For i = 0 To dt.Rows.Count - 1
            Dim dr As DataRow = dt.Rows(i)
            g.DrawString(i + 1, fnt, blackPen.Brush, x, y + 2)
            g.DrawString(CStr(dr.Item("iname")), fnt, blackPen.Brush, x + 20, y + 2)
            sline = Format(Val(dr.Item("irate")), "0.00").PadLeft(10)
            g.DrawString(sline, fnt, blackPen.Brush, x + 200, y + 2)
            y += 18

        Next
        ' Pads short lists to four rows at 15 units per missing row: 2 items give j = 2 and 3,
        ' adding 30; 0 items add 60; 4 or more add nothing.
        For j As Integer = i To 3
            y += 15
        Next
        g.DrawLine(blackPen, x, y, pWidth - leftX, y)
        fnt = New Font("Arial", 9, FontStyle.Bold)

        ' Net Amt leads here, with Paid and Bal below it; labels at x + 140 and 10-point values at
        ' x + 170.
        g.DrawString("Net Amt:", fnt, blackPen.Brush, x + 140, y + 2)
        g.DrawString("Paid:", fnt, blackPen.Brush, x + 140, y + 18)
        g.DrawString("Bal:", fnt, blackPen.Brush, x + 140, y + 32)
        fnt = New Font("Courier New", 10, FontStyle.Bold)
        g.DrawString(Format(Val(LabNAmt.Text), "0.00").PadLeft(10), fnt, blackPen.Brush, x + 170, y + 2)

        g.DrawString(Format(Val(TxtPaid.Text), "0.00").PadLeft(10), fnt, blackPen.Brush, x + 170, y + 18)
        g.DrawString(Format(Val(LabBal.Text), "0.00").PadLeft(10), fnt, blackPen.Brush, x + 170, y + 32)

        ' Only when a discount exists are the gross total and discount shown at the left on the
        ' first two total rows.
        If Val(TxtDAmt.Text) > 0 Then
            fnt = New Font("Arial", 8, FontStyle.Bold)
            g.DrawString("Total:", fnt, blackPen.Brush, x, y + 2)
            g.DrawString("Discount :", fnt, blackPen.Brush, x, y + 18)
            fnt = New Font("Courier New", 10, FontStyle.Bold)


            g.DrawString(Format(Val(LabTotal.Text), "0.00").PadLeft(10), fnt, blackPen.Brush, x + 40, y + 2)
            g.DrawString(Format(Val(TxtDAmt.Text), "0.00").PadLeft(10), fnt, blackPen.Brush, x + 40, y + 18)
        End If
        fnt = New Font("Arial", 8, FontStyle.Bold)
        ' Prints "For " followed by cst's text part, 50 units below the closing line.
        g.DrawString("For " & cst.Split("$")(0), fnt, blackPen.Brush, x + 50, y + 50)
        y += 65
        blackPen.DashStyle = Drawing2D.DashStyle.Solid
        ' This rule runs to the full pWidth, unlike the earlier lines that stop at pWidth - leftX.
        g.DrawLine(blackPen, x, y, pWidth, y)
        ' The footer repeats the other layout's rules (stored x, running y, TEST or "."
        ' suppressed) but in Times New Roman.
        values = fnote.Split("$")
        fstyle = Integer.Parse(values(4))
        fnt = New Font("Times New Roman", Integer.Parse(values(3)), fstyle)
        If values(0) <> "TEST" And values(0) <> "." Then
            g.DrawString(values(0), fnt, blackPen.Brush, Integer.Parse(values(1)), y)
        End If

    End Sub

End Class
