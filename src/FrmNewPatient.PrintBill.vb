' Draws a patient bill onto a print page from the form's entry controls and the rows of dt, in two
' layouts that follow the same flow. Each first reads one row from the billtext table, or falls
' back to built-in sample strings, and places the logo and each heading line at coordinates packed
' into those strings. It then draws the bill number, date, patient and referrer block below
' billTopX, a gray item header, one line per row of dt, the totals taken from the form's amount
' labels and text boxes, the CST line and the footer note. PDoc_PrintBillBarcode also prints the
' bill number as a Code 39 barcode and paid and balance lines, while PDoc_PrintBill adds an
' age/sex column and draws rates through drawRightText. Neither sets HasMorePages, so the whole
' bill must fit on one page.
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Data
Imports ODBCCLayer.CLayer
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Partial Public Class FrmNewPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles PDoc.PrintPage, so it runs for each page PDoc prints. The text, size, style and
    ''' position of each heading come from billtext, not from this method; only the bill body below
    ''' billTopX is laid out here.
    ''' </summary>
    Private Sub PDoc_PrintBillBarcode(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PDoc.PrintPage
        Dim G As Graphics = e.Graphics

        Dim iRow As Integer
        Dim pen As Pen

        Dim tname As String
        Dim tabout As String
        Dim taddr1 As String
        Dim taddr2 As String
        Dim taddr3 As String
        Dim taddr4 As String
        Dim ttinno As String
        Dim tcst As String
        Dim tnote As String
        Dim logo As String
        ' ****** BILL TEXTS
        Dim dr As DataRow

        Dim bshItem1 As Brush

        Dim X As Integer
        Dim Y As Integer
        Dim retval() As String
        X = leftX
        Y = topx
        pen = New Pen(Color.Black)
        Dim mfont As Font

        mfont = New Font("Arial", 10, FontStyle.Regular)

        ' getDataRow supplies the stored heading strings. When it returns Nothing, the sample
        ' strings below are used instead; they follow the same $-separated layout, so the parsing
        ' after this block works unchanged.
        dr = getDataRow("select * from billtext")
        If Not dr Is Nothing Then
            tname = dr("cname")
            tabout = dr("cabout")
            taddr1 = dr("caddr1")
            taddr2 = dr("caddr2")
            taddr3 = dr("caddr3")
            taddr4 = dr("caddr4")
            ttinno = dr("tinno")
            tcst = dr("cst")
            tnote = dr("fnote")
            logo = dr("logo1")
        Else
            tname = "THE COMPANY NAME $250$20$16$1"
            tabout = "A description about the company$270$50$10$2"
            taddr1 = "OPPOSITE CITY PARK$30$75$9$0"
            taddr2 = "SAMPLE ROAD P.O. SAMPLETOWN-01$30$92$9$0"
            taddr3 = "Ph: 0000 0000000$550$75$9$0"
            taddr4 = "Mob:0000000000$550$92$9$0"
            ttinno = "Tin: 000TIN000$30$110$9$0"
            tcst = "CST: 000CST000$30$400$9$0"
            tnote = "Some Footer Notes Here$30$520$8$2"
            logo = ".$30$20"
        End If

        ' The logo string is text$x$y. Only fields 1 and 2 are used, as the drawing position. The
        ' image itself is always logo.jpg, resolved against the current working directory.
        retval = logo.Split("$")

        ' A missing or unreadable logo.jpg only shows the exception text in a message box, and
        ' printing continues without the logo.
        Try
            Using img1 As Image = Image.FromFile("logo.jpg")
                G.DrawImage(img1, Integer.Parse(retval(1)), Integer.Parse(retval(2)))
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Dim fnStyle As FontStyle = FontStyle.Regular

        ' Each heading splits on $ into text, x, y, point size and style. For the sample "THE
        ' COMPANY NAME $250$20$16$1" the text is drawn at (250, 20) in 16-point bold. A string
        ' with fewer than five parts, or with non-numeric numbers, throws here and aborts the
        ' page. A $ inside the text would shift every later field.
        retval = tname.Split("$")
        ' The style number is cast straight to the FontStyle flags: 0 is Regular, 1 Bold and 2
        ' Italic, and sums combine them, so 3 is bold italic.
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        ' Each replaced font is disposed before the next one is created, because a Font holds a
        ' GDI+ handle.
        mfont.Dispose()
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        retval = tabout.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont.Dispose()
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        retval = taddr1.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont.Dispose()
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        retval = taddr2.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont.Dispose()
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        retval = taddr3.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont.Dispose()
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        retval = taddr4.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont.Dispose()
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        retval = ttinno.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont.Dispose()
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        retval = tcst.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont.Dispose()
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)

        retval = tnote.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont.Dispose()
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)

        ' The bill body is positioned relative to billTopX and billLeftX, independent of the
        ' heading coordinates.
        Y = Me.billTopX
        X = Me.billLeftX

        pen.DashStyle = DashStyle.Solid

        ' Draws a solid rule 5 units above the body, from billLeftX across to pWidth, separating
        ' the heading from the bill data.
        G.DrawLine(pen, X, Y - 5, Me.pWidth, Y - 5)
        'PRINT BILL GENERAL DATA
        mfont.Dispose()
        mfont = New Font("Arial", 10, FontStyle.Regular)
        G.DrawString("Bill No:", mfont, pen.Brush, X + 10, Y + 2)
        G.DrawString("Ref.Date:", mfont, pen.Brush, X + 200, Y + 2)
        G.DrawString("Name :", mfont, pen.Brush, X + 10, Y + 27)
        G.DrawString("Ref.By:", mfont, pen.Brush, X + 10, Y + 52)

        mfont.Dispose()
        mfont = New Font("Arial", 10, FontStyle.Bold)
        G.DrawString(Me.TxtRefNo.Text, mfont, pen.Brush, X + 70, Y + 2)
        ' The date uses a 12-hour clock with an AM/PM marker, so a picker time of 14:07 prints as
        ' 02:07:PM after the dd/MM/yy part.
        G.DrawString(Format(Me.Dtp.Value, "dd/MM/yy,hh:mm:tt"), mfont, pen.Brush, X + 280, Y + 2)

        mfont.Dispose()
        mfont = New Font("Arial", 10, FontStyle.Bold)
        ' Suffix and name are joined with no space, followed by age, the first letter of the sex
        ' and the mobile number. For example, suffix "Mr.", name "A", age "34", sex "Male" and
        ' mobile "9000" give "Mr.A(34/M)9000". CmbSex must have text, or Substring(0, 1) throws.
        G.DrawString(CmbSuffix.Text + "" + Me.TxtPName.Text & "(" & Me.TxtAge.Text & "/" & Me.CmbSex.Text.Substring(0, 1) & ")" & Me.TxtMobile.Text, mfont, pen.Brush, X + 70, Y + 27)
        G.DrawString(Me.TxtDName.Text, mfont, pen.Brush, X + 70, Y + 52)

        ' DISPLAY BAR CODE, BARCODE SIGN

        mfont.Dispose()
        ' Free 3 of 9 is a Code 39 barcode font. The asterisks around the bill number are the Code
        ' 39 start and stop characters that scanners need. If the font is not installed, GDI+
        ' substitutes another family and the number prints as plain text.
        mfont = New Font("Free 3 of 9", 42, FontStyle.Regular)
        G.DrawString("*" & Me.TxtRefNo.Text & "*", mfont, pen.Brush, X + 480, Y + 5)


        'BILL HEADER

        Y = Y + 70
        pen.DashStyle = DashStyle.Dot

        bshItem1 = Brushes.LightGray
        ' The header band runs from billLeftX to pWidth and is 25 units tall, matching the 25-unit
        ' Y step after the captions.
        G.FillRectangle(bshItem1, X, Y + 2, Me.pWidth - Me.billLeftX, 25)

        mfont.Dispose()
        mfont = New Font("Arial", 11, FontStyle.Regular)
        G.DrawString("Sl.No.", mfont, pen.Brush, X + 10, Y + 7)
        G.DrawString("Test Details", mfont, pen.Brush, X + 110, Y + 7)
        G.DrawString("Rate", mfont, pen.Brush, X + 480, Y + 7)

        Y = Y + 25

        'PRINT BILL ITEMS

        Y = Y + 2
        ' Item text is indented 8 units, so the closing rule below starts at X - 8 to return to
        ' billLeftX.
        X = Me.billLeftX + 8

        Dim sval As String

        mfont.Dispose()
        mfont = New Font("Courier New", 12, FontStyle.Regular)
        ' Draws one line per row of dt, 22 units apart. Each row must have iname and irate
        ' columns.
        For iRow = 0 To dt.Rows.Count - 1
            dr = dt.Rows(iRow)
            G.DrawString(CStr(iRow + 1), mfont, pen.Brush, X + 10, Y + 2)
            G.DrawString(dr("iname"), mfont, pen.Brush, X + 100, Y + 2)
            ' Val turns the rate into a number (0 if it does not start with digits). It is then
            ' formatted to two decimals and left-padded to ten characters. Because Courier New is
            ' monospaced, the padding right-aligns the rates: 150 becomes "    150.00".
            sval = Format(Val(dr("irate")), "0.00").PadLeft(10, " "c)
            G.DrawString(sval, mfont, pen.Brush, X + 420, Y + 2)

            Y = Y + 22
        Next

        Y = Y + 2
        ' After the For loop, iRow equals dt.Rows.Count. Short bills get extra space before the
        ' totals: 2 rows add (5 - 2 + 1) * 20 = 80 units, no rows add 120, five rows add 20, and
        ' six or more add nothing.
        If iRow <= 5 Then
            Y = Y + (5 - iRow + 1) * 20
        End If
        G.DrawLine(pen, X - 8, Y, Me.pWidth, Y)

        mfont.Dispose()
        mfont = New Font("Courier New", 14, FontStyle.Bold)
        G.DrawString("Net Amt:", mfont, pen.Brush, X + 300, Y + 5)

        mfont.Dispose()
        mfont = New Font("Courier New", 12, FontStyle.Bold)
        G.DrawString("Paid:", mfont, pen.Brush, X + 300, Y + 30)
        G.DrawString("Bal :", mfont, pen.Brush, X + 300, Y + 55)

        mfont.Dispose()
        mfont = New Font("Courier New", 14, FontStyle.Bold)
        ' Net amount is 14 point at X+400, while the 12-point paid and balance values sit at
        ' X+420. In the default 1/100-inch print units, ten Courier characters span about 117
        ' units at 14 point and 100 at 12 point, so the 20-unit shift keeps their right edges
        ' close.
        G.DrawString(Format(Val(Me.LabNAmt.Text), "0.00").PadLeft(10, " "c), mfont, pen.Brush, X + 400, Y + 5)

        mfont.Dispose()
        mfont = New Font("Courier New", 12, FontStyle.Bold)
        ' Paid is the sum of the cash and bank paid boxes, each read with Val, so a blank box
        ' counts as 0.
        G.DrawString(Format(Val(Me.TxtPaid.Text) + Val(Me.TxtPaidBank.Text), "0.00").PadLeft(10, " "c), mfont, pen.Brush, X + 420, Y + 30)
        G.DrawString(Format(Val(Me.LabBal.Text), "0.00").PadLeft(10, " "c), mfont, pen.Brush, X + 420, Y + 55)

        ' Total and discount appear on the left only when a positive discount is entered. Net,
        ' paid and balance print either way.
        If Val(Me.TxtDAmt.Text) > 0 Then
            mfont.Dispose()
            mfont = New Font("Courier New", 10, FontStyle.Regular)
            G.DrawString("Total:", mfont, pen.Brush, X + 10, Y + 15)
            G.DrawString("Discount:", mfont, pen.Brush, X + 10, Y + 40)

            mfont.Dispose()
            mfont = New Font("Courier New", 10, FontStyle.Bold)
            G.DrawString(Format(Val(Me.LabTotal.Text), "0.00").PadLeft(10, " "c), mfont, pen.Brush, X + 70, Y + 15)
            G.DrawString(Format(Val(Me.TxtDAmt.Text), "0.00").PadLeft(10, " "c), mfont, pen.Brush, X + 70, Y + 40)
        End If

        mfont.Dispose()
        mfont = New Font("Courier New", 12, FontStyle.Regular)

        ' Only the text part of the CST string is used. Its own x and y fields are ignored, and it
        ' is drawn at X+90, 75 units below the totals rule.
        G.DrawString("" + tcst.Split("$")(0), mfont, pen.Brush, X + 90, Y + 75)
        Y = Y + 100
        pen.DashStyle = DashStyle.Solid
        G.DrawLine(pen, X - 8, Y, Me.pWidth, Y)
        ' The footer note takes its x, size and style from its string, but not its y. It is placed
        ' just below the closing rule and drawn in Arial rather than Times New Roman.
        retval = tnote.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont.Dispose()
        mfont = New Font("Arial", Integer.Parse(retval(3)), fnStyle)

        ' A note text of exactly TEST or . is treated as no note, and nothing is drawn.
        If Not retval(0) = "TEST" And Not retval(0) = "." Then
            G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Y + 2)
        End If
        mfont.Dispose()
        ' Brushes.LightGray is a shared system brush, so it is left undisposed; only objects
        ' created here are released.
        pen.Dispose()
    End Sub
    ''' <summary>
    ''' Follows the same heading, patient and item flow as PDoc_PrintBillBarcode, but without the
    ''' barcode or the paid and balance lines. Age and sex get their own column, and the item header
    ''' is white text on a gray band. It has no Handles clause, so it prints only when attached to a
    ''' PrintPage event with AddHandler.
    ''' </summary>
    Private Sub PDoc_PrintBill(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim G As Graphics = e.Graphics

        Dim iRow As Integer
        Dim pen As Pen

        Dim tname As String
        Dim tabout As String
        Dim taddr1 As String
        Dim taddr2 As String
        Dim taddr3 As String
        Dim taddr4 As String
        Dim ttinno As String
        Dim tcst As String
        Dim tnote As String
        Dim logo As String

        Dim dr As DataRow

        Dim bshItem1 As Brush

        Dim X As Integer
        Dim Y As Integer
        Dim retval() As String
        X = leftX
        Y = topx
        pen = New Pen(Color.Black)
        Dim mfont As Font

        mfont = New Font("Arial", 10, FontStyle.Regular)

        ' The heading source and fallback are the same as in the barcode layout. The CST and
        ' footer strings are parsed only where they are drawn near the end.
        dr = getDataRow("select * from billtext")
        If Not dr Is Nothing Then
            tname = dr("cname")
            tabout = dr("cabout")
            taddr1 = dr("caddr1")
            taddr2 = dr("caddr2")
            taddr3 = dr("caddr3")
            taddr4 = dr("caddr4")
            ttinno = dr("tinno")
            tcst = dr("cst")
            tnote = dr("fnote")
            logo = dr("logo1")
        Else
            tname = "THE COMPANY NAME $250$20$16$1"
            tabout = "A description about the company$270$50$10$2"
            taddr1 = "OPPOSITE CITY PARK$30$75$9$0"
            taddr2 = "SAMPLE ROAD P.O. SAMPLETOWN-01$30$92$9$0"
            taddr3 = "Ph: 0000 0000000$550$75$9$0"
            taddr4 = "Mob:0000000000$550$92$9$0"
            ttinno = "Tin: 000TIN000$30$110$9$0"
            tcst = "CST: 000CST000$30$400$9$0"
            tnote = "Some Footer Notes Here$30$520$8$2"
            logo = ".$30$20"
        End If

        retval = logo.Split("$")

        Try
            ' Same rule as the barcode layout: position from the logo string, image from logo.jpg,
            ' and any failure shown in a message box.
            Using img1 As Image = Image.FromFile("logo.jpg")
                G.DrawImage(img1, Integer.Parse(retval(1)), Integer.Parse(retval(2)))
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Dim fnStyle As FontStyle = FontStyle.Regular

        retval = tname.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        retval = tabout.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        retval = taddr1.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        retval = taddr2.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        retval = taddr3.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        retval = taddr4.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        ' The TIN line is the last heading drawn at its stored coordinates.
        retval = ttinno.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont = New Font("Times New Roman", Integer.Parse(retval(3)), fnStyle)
        G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Integer.Parse(retval(2)))

        Y = Me.billTopX
        X = Me.billLeftX

        pen.DashStyle = DashStyle.Solid

        G.DrawLine(pen, X, Y - 5, Me.pWidth, Y - 5)
        'PRINT BILL GENERAL DATA
        mfont = New Font("Arial", 10, FontStyle.Regular)
        G.DrawString("Bill No:", mfont, pen.Brush, X + 10, Y + 2)
        G.DrawString("Ref.Date:", mfont, pen.Brush, X + 440, Y + 2)
        G.DrawString("Name :", mfont, pen.Brush, X + 10, Y + 27)
        G.DrawString("Age/Sex :", mfont, pen.Brush, X + 440, Y + 27)
        G.DrawString("Ref.By:", mfont, pen.Brush, X + 10, Y + 52)

        mfont = New Font("Arial", 10, FontStyle.Bold)
        G.DrawString(Me.TxtRefNo.Text, mfont, pen.Brush, X + 70, Y + 2)
        G.DrawString(Format(Me.Dtp.Value, "dd/MM/yy,hh:mm:tt"), mfont, pen.Brush, X + 520, Y + 2)

        mfont = New Font("Arial", 10, FontStyle.Bold)
        G.DrawString(CmbSuffix.Text + "" + Me.TxtPName.Text & "(Mob:" + Me.TxtMobile.Text + ")", mfont, pen.Brush, X + 70, Y + 27)
        ' Age is followed by the age-type combo text and the sex initial: age "34", type "Years"
        ' and sex "Male" give "34 Years / M". CmbSex must be non-empty for Substring(0, 1).
        G.DrawString(Me.TxtAge.Text + " " + Me.CmbAgeType.Text + " / " + Me.CmbSex.Text.Substring(0, 1), mfont, pen.Brush, X + 520, Y + 27)
        G.DrawString(Me.TxtDName.Text, mfont, pen.Brush, X + 70, Y + 52)


        'BILL HEADER

        Y = Y + 70
        pen.DashStyle = DashStyle.Dot

        bshItem1 = Brushes.Gray
        G.FillRectangle(bshItem1, X, Y + 2, Me.pWidth - Me.billLeftX, 20)

        mfont = New Font("Arial", 9, FontStyle.Regular)
        ' Header captions use a white brush so they read against the Brushes.Gray band.
        bshItem1 = Brushes.White
        G.DrawString("Sl.No.", mfont, bshItem1, X + 10, Y + 5)
        G.DrawString("Item Description", mfont, bshItem1, X + 105, Y + 5)
        G.DrawString("Rate", mfont, bshItem1, X + 500, Y + 5)

        Y = Y + 25

        'PRINT BILL ITEMS

        X = Me.billLeftX + 8

        mfont = New Font("Arial", 11, FontStyle.Regular)
        For iRow = 0 To dt.Rows.Count - 1
            dr = dt.Rows(iRow)
            G.DrawString(CStr(iRow + 1), mfont, pen.Brush, X + 10, Y + 2)
            G.DrawString(dr("iname"), mfont, pen.Brush, X + 100, Y + 2)
            ' Rates are passed to drawRightText with the "#0.00" format and the anchor X+530
            ' rather than padded. Arial is proportional, so space padding would not line the
            ' digits up.
            drawRightText(G, dr("irate"), "#0.00", mfont, Brushes.Black, X + 530, Y + 2)
            Y = Y + 22
        Next

        Y = Y + 2
        ' Same padding rule as the barcode layout: iRow equals the row count here, so 3 rows add
        ' (5 - 3 + 1) * 20 = 60 units.
        If iRow <= 5 Then
            Y = Y + (5 - iRow + 1) * 20
        End If
        G.DrawLine(pen, X - 8, Y, Me.pWidth, Y)

        ' With a positive discount, three lines print: total, discount and net. Otherwise, gross
        ' (from LabTotal) and net print.
        If Val(Me.TxtDAmt.Text) > 0 Then
            mfont = New Font("Courier New", 12, FontStyle.Bold)
            G.DrawString("Total Amount", mfont, pen.Brush, X + 250, Y + 5)
            G.DrawString("Discount ", mfont, pen.Brush, X + 250, Y + 27)

            G.DrawString(":", mfont, pen.Brush, X + 375, Y + 5)
            G.DrawString(":", mfont, pen.Brush, X + 375, Y + 27)

            mfont = New Font("Courier New", 14, FontStyle.Bold)
            G.DrawString("Net Amount ", mfont, pen.Brush, X + 250, Y + 50)
            G.DrawString(":", mfont, pen.Brush, X + 375, Y + 50)

            mfont = New Font("Courier New", 12, FontStyle.Bold)
            ' The 12-point values sit at X+425 and the 14-point net at X+410, 15 units further
            ' left, so the wider 14-point digits end near the same right edge.
            G.DrawString(Format(Val(Me.LabTotal.Text), "0.00").PadLeft(10, " "c), mfont, pen.Brush, X + 425, Y + 5)
            G.DrawString(Format(Val(Me.TxtDAmt.Text), "0.00").PadLeft(10, " "c), mfont, pen.Brush, X + 425, Y + 30)


            mfont = New Font("Courier New", 14, FontStyle.Bold)
            G.DrawString(Format(Val(Me.LabNAmt.Text), "0.00").PadLeft(10, " "c), mfont, pen.Brush, X + 410, Y + 55)
        Else
            mfont = New Font("Courier New", 12, FontStyle.Bold)
            G.DrawString("Gross Amount", mfont, pen.Brush, X + 250, Y + 10)
            G.DrawString(":", mfont, pen.Brush, X + 375, Y + 10)

            mfont = New Font("Courier New", 14, FontStyle.Bold)
            G.DrawString("Net Amount ", mfont, pen.Brush, X + 250, Y + 40)
            G.DrawString(":", mfont, pen.Brush, X + 375, Y + 40)

            mfont = New Font("Courier New", 12, FontStyle.Bold)
            G.DrawString(Format(Val(Me.LabTotal.Text), "0.00").PadLeft(10, " "c), mfont, pen.Brush, X + 425, Y + 10)

            mfont = New Font("Courier New", 14, FontStyle.Bold)
            G.DrawString(Format(Val(Me.LabNAmt.Text), "0.00").PadLeft(10, " "c), mfont, pen.Brush, X + 410, Y + 40)

        End If

        mfont = New Font("Courier New", 12, FontStyle.Regular)

        ' Draws only the CST text, here at X+10 on the left, 75 units below the totals rule.
        G.DrawString("" + tcst.Split("$")(0), mfont, pen.Brush, X + 10, Y + 75)
        Y = Y + 100
        pen.DashStyle = DashStyle.Solid
        G.DrawLine(pen, X - 8, Y, Me.pWidth, Y)
        ' The footer note works as in the barcode layout: x, size and style come from the string,
        ' y is just under the closing rule, and it is skipped when the text is TEST or ".".
        retval = tnote.Split("$")
        fnStyle = CType(Integer.Parse(retval(4)), FontStyle)
        mfont = New Font("Arial", Integer.Parse(retval(3)), fnStyle)

        If Not retval(0) = "TEST" And Not retval(0) = "." Then
            G.DrawString(retval(0), mfont, pen.Brush, Integer.Parse(retval(1)), Y + 2)
        End If

    End Sub
End Class
