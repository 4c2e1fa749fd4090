' Draws a patient bill on a print page and keeps the form's discount and total boxes consistent
' with one another. Both page handlers read company header texts from the billtext query, or fall
' back to built-in sample strings. Each such string packs text, x, y, font size and a FontStyle
' value separated by "$". The handlers then draw the patient fields, one line for each entry of
' dt.Rows with its iname and irate, and totals taken straight from LabTotal, TxtDAmt, LabNAmt,
' TxtPaid and LabBal, so calcu must have run for those boxes to be current when a page prints. The
' A4 handler also draws a narrow label strip beside the bill, and the key handlers move focus
' through the entry fields on Enter or Escape.
Imports ODBCCLayer.CLayer

Partial Public Class FrmNewPatient
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Prints in three passes on one page: the company header at positions stored in its own
    ''' strings, then the bill body starting at billTopX and billLeftX and growing downward, then a
    ''' label strip at x 550 below Me.topx. leftX and topx are locals seeded from the fields of the
    ''' same name, and this method never assigns the form's fields.
    ''' </summary>
    Private Sub PDoc_PrintPageA4HTC(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim g As Graphics = e.Graphics
        Dim leftX As Integer = Me.leftX
        Dim topx As Integer = Me.topx
        Dim i As Integer

        Dim cName, cAbout, cAddr1, cAddr2, cAddr3, cAddr4, LogoString, TinNo, cst, fNote As String

        Dim pen As New Pen(Color.Black)
        Dim myFont As New Font("Arial", 10, FontStyle.Regular)
        Dim lRow As DataRow
        ' The Item values are assigned to String variables, so a DBNull in any of these columns
        ' makes the assignment throw before anything is drawn.
        lRow = getDataRow("select * from billtext")
        If Not lRow Is Nothing Then
            cName = lRow.Item("cname")
            cAbout = lRow.Item("cabout")
            cAddr1 = lRow.Item("caddr1")
            cAddr2 = lRow.Item("caddr2")
            cAddr3 = lRow.Item("caddr3")
            cAddr4 = lRow.Item("caddr4")
            TinNo = lRow.Item("tinno")
            cst = lRow.Item("cst")
            fNote = lRow.Item("fnote")
            LogoString = lRow.Item("logo1")
        Else
            ' The fallback strings use the same packed layout as the database columns; for example
            ' "THE COMPANY NAME $250$20$16$1" splits into the text, x 250, y 20, a 16-point size
            ' and style 1, which is FontStyle.Bold.
            cName = "THE COMPANY NAME $250$20$16$1"
            cAbout = "A description about the company$270$50$10$2"
            cAddr1 = "NEAR CENTRAL PARK$30$75$9$0"
            cAddr2 = "SAMPLE P.O. SAMPLETOWN-01$30$92$9$0"
            cAddr3 = "Ph: 0000 5550100$550$75$9$0"
            cAddr4 = "Mob:0000000000$550$92$9$0"
            TinNo = "Tin: 000TIN000$30$110$9$0"
            cst = "CST: 000CST000$30$400$9$0"
            fNote = "Some Footer Notes Here$30$520$8$2"
            LogoString = "."
        End If
        Dim labelFont As FontStyle = FontStyle.Regular

        Dim ss() As String
        ' ss(0) is the text, ss(1) and ss(2) the drawing position, ss(3) the point size and ss(4)
        ' the FontStyle; a string with fewer than five "$" parts, or a part that is not an
        ' integer, throws here and stops the page.
        ss = cName.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = cAbout.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = cAddr1.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = cAddr2.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = cAddr3.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = cAddr4.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = TinNo.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ' cst and fNote are placed further down, relative to the totals, rather than at their
        ' stored coordinates; here only their size and style fields are parsed.
        ss = cst.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)

        ss = fNote.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)

        ' The logo image comes from logo.jpg, resolved against the current working directory, and
        ' only its position comes from the logo1 string. Any failure to load or place it is caught
        ' and shown in a message box, and the rest of the page still prints. Using disposes the
        ' image after drawing.
        ss = LogoString.Split("$")
        Try
            Using mImage As Image = Image.FromFile("logo.jpg")
                g.DrawImage(mImage, Integer.Parse(ss(1)), Integer.Parse(ss(2)))
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        ' print bill details
        topx = billTopX
        leftX = billLeftX
        pen.DashStyle = Drawing2D.DashStyle.Solid
        ' The solid top rule of the bill sits 5 units above billTopX and spans the page width
        ' minus the left margin on each side.
        g.DrawLine(pen, leftX, topx - 5, pWidth - leftX, topx - 5)
        topx = topx + 5


        myFont = New Font("Arial", 11, FontStyle.Regular)
        g.DrawString("Bill No:", myFont, pen.Brush, leftX + 10, topx)
        g.DrawString("Ref.Date:", myFont, pen.Brush, leftX + 180, topx)

        g.DrawString("Name :", myFont, pen.Brush, leftX + 10, topx + 27)
        g.DrawString("Ref.By:", myFont, pen.Brush, leftX + 10, topx + 54)

        myFont = New Font("Arial", 11, FontStyle.Bold)
        g.DrawString(TxtRefNo.Text, myFont, pen.Brush, leftX + 65, topx)
        ' The time part uses a 12-hour clock with an AM/PM designator and no seconds.
        g.DrawString(Format(Dtp.Value, "dd/MM/yy,hh:mm:tt"), myFont, pen.Brush, leftX + 250, topx)

        myFont = New Font("Arial", 11, FontStyle.Bold)
        ' The patient line joins suffix, name, age, the first letter of the sex box and the mobile
        ' number; Substring(0, 1) requires CmbSex to hold at least one character, otherwise it
        ' throws.
        g.DrawString(Me.CmbSuffix.Text & "" & TxtPName.Text & "(" & TxtAge.Text & "/" & CmbSex.Text.Substring(0, 1) & ")" & TxtMobile.Text, myFont, pen.Brush, leftX + 65, topx + 27)

        g.DrawString(TxtDName.Text, myFont, pen.Brush, leftX + 65, topx + 54)

        ' The table heading sits 70 units below the first bill line, leaving room for the three
        ' header lines at offsets 0, 27 and 54.
        topx = topx + 70
        pen.DashStyle = Drawing2D.DashStyle.Dot

        myFont = New Font("Arial", 11, FontStyle.Regular)
        g.DrawString("Sl.No.", myFont, pen.Brush, leftX + 10, topx + 5)
        g.DrawString("Test Details", myFont, pen.Brush, leftX + 120, topx + 5)
        g.DrawString("Rate", myFont, pen.Brush, leftX + 400, topx + 5)
        topx = topx + 25
        g.DrawLine(pen, billLeftX, topx, pWidth - billLeftX, topx)

        topx = topx + 2
        leftX = billLeftX + 8
        Dim sline As String
        Dim dRow As DataRow

        myFont = New Font("Courier New", 12, FontStyle.Regular)

        ' One row is drawn for each entry, 22 units apart, numbered i + 1 so the list starts at 1.
        ' Courier New is monospaced, so padding the rate to 10 characters right-aligns it: 250
        ' becomes "    250.00". Val turns a non-numeric rate into 0.
        For i = 0 To dt.Rows.Count - 1
            dRow = dt.Rows(i)
            g.DrawString(i + 1, myFont, pen.Brush, leftX + 10, topx + 2)
            g.DrawString(dRow.Item("iname"), myFont, pen.Brush, leftX + 60, topx + 2)
            sline = Format(Val((dRow.Item("irate"))), "0.00").PadLeft(10, " ")
            g.DrawString(sline, myFont, pen.Brush, leftX + 320, topx + 2)
            topx = topx + 22
        Next
        topx = topx + 5
        g.DrawLine(pen, billLeftX, topx, pWidth - billLeftX, topx)

        ' draw net amount here
        myFont = New Font("Arial", 12, FontStyle.Bold)
        ' The totals are read from the form's boxes as they stand and are not recomputed here.
        g.DrawString("Net Amt:", myFont, pen.Brush, leftX + 240, topx + 5)
        g.DrawString("Paid:", myFont, pen.Brush, leftX + 240, topx + 30)
        g.DrawString("Bal :", myFont, pen.Brush, leftX + 240, topx + 55)

        ' The net amount is drawn in 14-point bold, larger than the paid and balance amounts below
        ' it.
        myFont = New Font("Courier New", 14, FontStyle.Bold)

        sline = Format(Val((LabNAmt.Text)), "0.00").PadLeft(10, " ")
        g.DrawString(sline, myFont, pen.Brush, leftX + 300, topx + 5)

        myFont = New Font("Courier New", 11, FontStyle.Regular)

        sline = Format(Val((TxtPaid.Text)), "0.00").PadLeft(10, " ")
        g.DrawString(sline, myFont, pen.Brush, leftX + 330, topx + 30)

        sline = Format(Val((LabBal.Text)), "0.00").PadLeft(10, " ")
        g.DrawString(sline, myFont, pen.Brush, leftX + 330, topx + 55)

        ' Total and discount appear on the left only when a positive discount is entered; with no
        ' discount the net amount alone stands for the total.
        If Val(TxtDAmt.Text) > 0.0 Then
            myFont = New Font("Courier New", 11, FontStyle.Regular)
            g.DrawString("Total:", myFont, pen.Brush, leftX + 10, topx + 5)
            g.DrawString("Discount:", myFont, pen.Brush, leftX + 10, topx + 30)

            sline = Format(Val((LabTotal.Text)), "0.00").PadLeft(10, " ")
            g.DrawString(sline, myFont, pen.Brush, leftX + 70, topx + 5)
            sline = Format(Val((TxtDAmt.Text)), "0.00").PadLeft(10, " ")
            g.DrawString(sline, myFont, pen.Brush, leftX + 70, topx + 30)

        End If


        topx = topx + 20
        myFont = New Font("Courier New", 12, FontStyle.Regular)
        ' Only the text part of the cst string is drawn, at a fixed offset below the totals; its
        ' stored x and y are ignored here.
        g.DrawString("" & cst.Split("$")(0), myFont, pen.Brush, leftX + 90, topx + 60)
        topx = topx + 80

        pen.DashStyle = Drawing2D.DashStyle.Solid
        g.DrawLine(pen, billLeftX, topx, pWidth - billLeftX, topx)

        ' The footer takes its x, size and style from fNote but its y from the running topx, so it
        ' follows the bill's length; it is drawn in Arial rather than Times New Roman.
        ss = fNote.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Arial", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), topx)

        'draw a dot line below 
        pen.DashStyle = Drawing2D.DashStyle.Dot
        ' The dotted vertical line at leftX + 480, that is billLeftX + 488, runs from near the
        ' page top down to the footer and separates the bill from the label strip.
        g.DrawLine(pen, leftX + 480, 10, leftX + 480, topx)


        ' The label strip restarts from the form's top value plus 100, at a fixed x of 550
        ' regardless of billLeftX.
        topx = Me.topx
        leftX = 550
        topx = topx + 40

        ' print labels here
        topx = topx + 60
        myFont = New Font("Arial", 10, FontStyle.Regular)
        g.DrawString(TxtRefNo.Text & "(" & Dtp.Text & ")", myFont, pen.Brush, leftX + 10, topx)

        ' The name is cut to 15 characters to fit the narrow strip; as in the bill, an empty sex
        ' box makes Substring throw.
        Dim str2 As String = TxtPName.Text.Trim
        If str2.Length > 15 Then
            str2 = str2.Substring(0, 15)
        End If

        g.DrawString(str2 & "(" & TxtAge.Text & "/" & CmbSex.Text.Substring(0, 1) & ")" & TxtMobile.Text, myFont, pen.Brush, leftX + 10, topx + 20)

        ' The strip's rule is drawn at billTopX - 5, the same height as the bill's top rule, so
        ' both start level.
        topx = billTopX - 5
        g.DrawLine(pen, leftX + 10, topx, leftX + 250, topx)
        topx = topx + 5

        myFont = New Font("Courier New", 10, FontStyle.Regular)


        Dim sname As String
        ' Each test name is cut to 10 characters and the rows are 35 units apart, wider than the
        ' bill's 22.
        For i = 0 To dt.Rows.Count - 1
            dRow = dt.Rows(i)
            g.DrawString(i + 1, myFont, pen.Brush, leftX + 10, topx + 2)
            'print name of the investigation 
            sname = dRow.Item("iname")
            If sname.Length > 10 Then
                sname = sname.Substring(0, 10)
            End If


            g.DrawString(sname, myFont, pen.Brush, leftX + 30, topx + 2)
            topx = topx + 35
        Next

        ' After the For loop i equals dt.Rows.Count, so five or fewer rows get padding toward a
        ' common minimum height: 3 rows add (5 - 3 + 1) * 20 = 60, 5 rows add 20 and 0 rows add
        ' 120. Six or more rows add nothing.
        If i <= 5 Then
            topx = topx + ((5 - i) + 1) * 20
        End If
        topx = topx + 80
        g.DrawLine(pen, leftX + 10, topx, leftX + 250, topx)

    End Sub
    ''' <summary>
    ''' Lays out a dot-matrix bill page from the same billtext header, but starts the bill at
    ''' Me.topx and Me.leftX, uses smaller fonts and spacing and draws no label strip. It prints
    ''' TxtRefNo.Tag as the bill number, shows Total, Paid and Balance on the right with Discount
    ''' and Net on the left, and treats a footer text of "TEST" as a switch for guide lines instead
    ''' of a footer.
    ''' </summary>
    Private Sub xxxxPDoc_PrintPageDotMatrix(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim g As Graphics = e.Graphics
        Dim leftX As Integer = Me.leftX
        Dim topx As Integer = Me.topx
        Dim i As Integer
        Dim cName, cAbout, cAddr1, cAddr2, cAddr3, cAddr4, LogoString, TinNo, cst, fNote As String

        Dim pen As New Pen(Color.Black)
        Dim myFont As New Font("Arial", 10, FontStyle.Regular)
        Dim lRow As DataRow
        lRow = getDataRow("select * from billtext")
        If Not lRow Is Nothing Then
            cName = lRow.Item("cname")
            cAbout = lRow.Item("cabout")
            cAddr1 = lRow.Item("caddr1")
            cAddr2 = lRow.Item("caddr2")
            cAddr3 = lRow.Item("caddr3")
            cAddr4 = lRow.Item("caddr4")
            TinNo = lRow.Item("tinno")
            cst = lRow.Item("cst")
            fNote = lRow.Item("fnote")
            LogoString = lRow.Item("logo1")
        Else
            cName = "THE COMPANY NAME $250$20$16$1"
            cAbout = "A description about the company$270$50$10$2"
            cAddr1 = "NEAR CENTRAL PARK$30$75$9$0"
            cAddr2 = "SAMPLE P.O. SAMPLETOWN-01$30$92$9$0"
            cAddr3 = "Ph: 0000 5550100$550$75$9$0"
            cAddr4 = "Mob:0000000000$550$92$9$0"
            TinNo = "Tin: 000TIN000$30$110$9$0"
            cst = "CST: 000CST000$30$400$9$0"
            fNote = "Some Footer Notes Here$30$520$8$2"
            LogoString = "."
        End If


        Dim labelFont As FontStyle = FontStyle.Regular

        Dim ss() As String
        ss = cName.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = cAbout.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = cAddr1.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = cAddr2.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = cAddr3.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = cAddr4.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = TinNo.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)
        g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), Integer.Parse(ss(2)))

        ss = cst.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)


        ss = fNote.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Times New Roman", Integer.Parse(ss(3)), labelFont)

        ' A footer of exactly "TEST" draws vertical guide lines at a quarter, half and three
        ' quarters of pWidth using integer division; with pWidth 800 they fall at 200, 400 and
        ' 600.
        If ss(0) = "TEST" Then
            g.DrawLine(pen, pWidth \ 2, 0, pWidth \ 2, pHeight)
            g.DrawLine(pen, pWidth \ 4, 0, pWidth \ 4, pHeight)
            g.DrawLine(pen, (3 * pWidth) \ 4, 0, (3 * pWidth) \ 4, pHeight)

        End If

        ss = LogoString.Split("$")
        ' Logo errors are discarded without a message here, unlike the A4 handler, so a missing
        ' logo.jpg leaves the space blank.
        Try
            Dim mImage As Image
            mImage = Image.FromFile("logo.jpg")
            g.DrawImage(mImage, Integer.Parse(ss(1)), Integer.Parse(ss(2)))
        Catch ex As Exception
        End Try

        'print bill details
        topx = Me.topx
        leftX = Me.leftX
        pen.DashStyle = Drawing2D.DashStyle.Solid
        g.DrawLine(pen, leftX, topx - 5, pWidth - leftX, topx - 5)
        topx = topx + 5

        myFont = New Font("Arial", 10, FontStyle.Regular)
        g.DrawString("Bill.No:", myFont, pen.Brush, leftX + 5, topx)
        g.DrawString("Date:", myFont, pen.Brush, leftX + 240, topx)

        g.DrawString("Name:", myFont, pen.Brush, leftX + 5, topx + 23)
        g.DrawString("Age/Sex:", myFont, pen.Brush, leftX + 240, topx + 23)

        myFont = New Font("Arial", 10, FontStyle.Bold)
        ' The bill number comes from TxtRefNo.Tag, not from the text shown in the box.
        g.DrawString(TxtRefNo.Tag, myFont, pen.Brush, leftX + 58, topx)

        g.DrawString(Me.CmbSuffix.Text & " " & TxtPName.Text, myFont, pen.Brush, leftX + 58, topx + 23)

        g.DrawString(Format(Dtp.Value, "dd/MM/yy,hh:mm:tt"), myFont, pen.Brush, leftX + 280, topx)

        ' CmbSex.Text(0) takes the first character; an empty sex box throws here.
        g.DrawString(TxtAge.Text & "/" & CmbSex.Text(0), myFont, pen.Brush, leftX + 300, topx + 23)
        topx = topx + 40
        pen.DashStyle = Drawing2D.DashStyle.Dot

        myFont = New Font("Arial", 10, FontStyle.Bold)
        g.DrawString("Sl.No", myFont, pen.Brush, leftX + 5, topx + 5)
        g.DrawString("Test Details", myFont, pen.Brush, leftX + 90, topx + 5)
        g.DrawString("Rate", myFont, pen.Brush, leftX + 340, topx + 5)
        topx = topx + 23
        g.DrawLine(pen, leftX, topx, pWidth - leftX, topx)

        topx = topx + 4
        leftX = leftX + 8
        Dim sline As String

        myFont = New Font("Courier New", 11, FontStyle.Bold)
        Dim dRow As DataRow
        ' Rows are 25 units apart in 11-point bold Courier New, with each rate padded to 10
        ' characters so the decimal points line up.
        For i = 0 To dt.Rows.Count - 1
            dRow = dt.Rows(i)
            g.DrawString(i + 1, myFont, pen.Brush, leftX, topx + 2)
            g.DrawString(dRow.Item("iname"), myFont, pen.Brush, leftX + 40, topx + 2)
            sline = Format(Val((dRow.Item("irate"))), "0.00").PadLeft(10, " ")
            g.DrawString(sline, myFont, pen.Brush, leftX + 280, topx + 2)
            topx = topx + 25
        Next

        ' leftX - 8 undoes the row indent so the rule starts at the original left margin, matching
        ' the header rule.
        g.DrawLine(pen, leftX - 8, topx, pWidth - Me.leftX, topx)

        myFont = New Font("Arial", 10, FontStyle.Bold)
        g.DrawString("Total:", myFont, pen.Brush, leftX + 240, topx + 2)
        g.DrawString("Paid:", myFont, pen.Brush, leftX + 240, topx + 23)
        g.DrawString("Balance:", myFont, pen.Brush, leftX + 240, topx + 45)

        myFont = New Font("Courier New", 12, FontStyle.Bold)

        sline = Format(Val((LabTotal.Text)), "0.00").PadLeft(10, " ")
        g.DrawString(sline, myFont, pen.Brush, leftX + 270, topx + 2)

        sline = Format(Val((TxtPaid.Text)), "0.00").PadLeft(10, " ")
        g.DrawString(sline, myFont, pen.Brush, leftX + 270, topx + 21)

        sline = Format(Val((LabBal.Text)), "0.00").PadLeft(10, " ")
        g.DrawString(sline, myFont, pen.Brush, leftX + 270, topx + 41)

        ' When a discount is entered, it and the net amount appear at the left; otherwise only the
        ' gross total is printed.
        If Val(TxtDAmt.Text) > 0.0 Then

            myFont = New Font("Arial", 10, FontStyle.Bold)
            g.DrawString("Discount:", myFont, pen.Brush, leftX + 5, topx + 2)
            g.DrawString("Net Amt :", myFont, pen.Brush, leftX + 5, topx + 23)

            myFont = New Font("Courier New", 12, FontStyle.Bold)
            sline = Format(Val((TxtDAmt.Text)), "0.00").PadLeft(10, " ")
            g.DrawString(sline, myFont, pen.Brush, leftX + 50, topx + 2)
            sline = Format(Val((LabNAmt.Text)), "0.00").PadLeft(10, " ")
            g.DrawString(sline, myFont, pen.Brush, leftX + 50, topx + 21)

        End If

        myFont = New Font("Arial", 10, FontStyle.Bold)
        g.DrawString(cst.Split("$")(0), myFont, pen.Brush, leftX + 90, topx + 63)
        topx = topx + 80

        pen.DashStyle = Drawing2D.DashStyle.Solid
        g.DrawLine(pen, leftX - 8, topx, pWidth - Me.leftX, topx)

        ss = fNote.Split("$")
        labelFont = Integer.Parse(ss(4))
        myFont = New Font("Arial", Integer.Parse(ss(3)), labelFont)
        ' The footer is skipped when its text is "TEST", which drives the guide lines above, or
        ' ".".
        If ss(0) <> "TEST" And ss(0) <> "." Then
            g.DrawString(ss(0), myFont, pen.Brush, Integer.Parse(ss(1)), topx)
        End If

    End Sub

    ''' <summary>
    ''' Changing the discount amount reruns calcu; because calcu itself writes TxtDAmt when a rate
    ''' is set, this handler can also fire from inside calcu.
    ''' </summary>
    Private Sub TxtDAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDAmt.TextChanged
        calcu()
    End Sub

    Private Sub CmbDRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDRate.TextChanged
        calcu()
    End Sub

    ''' <summary>
    ''' Recomputes the totals from LabTotal, the rate in CmbDRate and the amount in TxtDAmt, then
    ''' sets paid to the net amount so the balance becomes 0. Example: a total of 1000 at rate 10
    ''' gives discount 100, net 900, paid 900 and balance 0.
    ''' </summary>
    Public Sub calcu()
        ' A non-numeric rate, including an empty box, shows the message and returns focus to the
        ' rate box without touching the totals; since this runs on every text change, typing a
        ' non-digit raises it at once.
        If Not IsNumeric(CmbDRate.Text) Then
            MsgBox("Incorrect Value.", MsgBoxStyle.Exclamation, "Save")
            CmbDRate.Focus()
            Exit Sub
        End If

        ' A positive rate overrides any discount typed by hand, while a rate of 0 keeps TxtDAmt as
        ' entered. Assigning TxtDAmt raises its TextChanged, so calcu runs again inside this call
        ' with the same inputs before this call continues.
        If CmbDRate.Text > 0.0 Then
            ' Math.Round rounds halves to the even whole number, so 125 at 10 percent gives 12.5
            ' and becomes 12, while 135 gives 13.5 and becomes 14.
            TxtDAmt.Text = Math.Round(Val(LabTotal.Text) * Val(CmbDRate.Text) / 100.0, 0)
        End If

        ' Val reads an empty or non-numeric box as 0, so a blank discount leaves the net equal to
        ' the total.
        LabNAmt.Text = Math.Round(Val(LabTotal.Text) - Val(TxtDAmt.Text), 0)

        ' Paid is reset to the net amount on every recalculation, so a paid value typed earlier is
        ' overwritten whenever the rate or discount changes.
        TxtPaid.Text = LabNAmt.Text
        LabBal.Text = Val(LabNAmt.Text) - Val(TxtPaid.Text)
    End Sub

    ''' <summary>
    ''' Picking a rate from the list also recomputes, alongside the TextChanged path, so one
    ''' selection can run calcu more than once.
    ''' </summary>
    Private Sub CmbDRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDRate.SelectedIndexChanged
        calcu()
    End Sub

    ''' <summary>
    ''' Escape on the search button jumps to the discount amount and selects its contents so a new
    ''' value replaces the old one.
    ''' </summary>
    Private Sub BtnSearchG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnSearchG.KeyDown
        If e.KeyCode = Keys.Escape Then
            TxtDAmt.Focus()
            TxtDAmt.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Enter steps focus from name to sex, then to age, then to email; e.Handled is not set, so
    ''' each control still receives the key.
    ''' </summary>
    Private Sub TxtPName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPName.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            CmbSex.Focus()
        End If
    End Sub

    Private Sub CmbSex_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbSex.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtAge.Focus()
        End If
    End Sub

    Private Sub TxtAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAge.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtEmail.Focus()
        End If
    End Sub

End Class
