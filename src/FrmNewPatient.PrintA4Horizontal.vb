' Draws a patient bill onto a printed page in two layouts: a paginated one (PDoc_DOTMARIXPrint)
' and a single-page one (PDoc_PrintPageA4HORI). Both load the letterhead texts from the billtext
' row, or use built-in sample texts if there is none. Each text is encoded as
' "text$x$y$size$style" and drawn at that position. They then draw the patient details from the
' form's controls, one line per row of dt using its iname and irate columns, and the totals and
' discount from the form's labels and text boxes. The paginated handler keeps its place in the
' field curr_row between pages. curr_row is 1-based and must hold 1 when a print job starts, since
' nothing here resets it.
Imports System.Data.SqlClient
Imports ODBCCLayer
Imports CtrlLib
Partial Public Class FrmNewPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints one page per call, and the print system calls it again while e.HasMorePages is True.
    ''' Each call continues from curr_row and prints at most no_of_rows bill lines.
    ''' </summary>
    Private Sub PDoc_DOTMARIXPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' A missing billtext row (Nothing) selects the sample texts below. Each field, read or
        ' fallback, must split into at least five "$" parts with numeric x, y, size and style, or
        ' the parse and index calls below throw and the page is not finished.
        Dim Frow As DataRow = CLayer.getDataRow("select * from billtext")
        Dim L1, L2, L3, L4, L5, L6 As String
        Dim L1UPR() As String
        Dim L7UPR() As String
        Dim tinno, cst As String
        Dim footerNotesIUpr As String()
        Dim footerNotes As String
        Dim g As Graphics = e.Graphics
        Dim p As New Pen(Color.Black)
        Dim logo1 As String
        If Frow IsNot Nothing Then
            L1 = Frow.Item("cname")
            L2 = Frow.Item("cabout")
            L3 = Frow.Item("caddr1")
            L4 = Frow.Item("caddr2")
            L5 = Frow.Item("caddr3")
            L6 = Frow.Item("caddr4")
            tinno = Frow.Item("tinno")
            cst = Frow.Item("cst")
            footerNotes = Frow.Item("fnote")
            logo1 = Frow.Item("logo1")
        Else
            ' Format is text$x$y$size$style: this one draws "THE COMPANY NAME " at x 250, y 20 in
            ' 16 point with style 1 (Bold in the FontStyle enum).
            L1 = "THE COMPANY NAME $250$20$16$1"
            L2 = "A description about the company$270$50$10$2"
            L3 = "NEAR CITY POST OFFICE$30$75$9$0"
            L4 = "MAIN STREET P.O. SAMPLETOWN-01$30$92$9$0"
            L5 = "Ph: 0000 1234567$550$75$9$0"
            L6 = "Mob:9000000001$550$92$9$0"
            tinno = "Tin: 000TIN000$30$110$9$0"
            cst = "CST: 000CST000$30$400$9$0"
            footerNotes = "Some Footer Notes Here$30$520$8$2"
            ' "." has no "$" parts, so the logo drawing below fails on logo(1) and is skipped.
            logo1 = "."
        End If
        Dim f As Font
        Dim font_sty As FontStyle = FontStyle.Regular
        L1UPR = L1.Split("$")
        ' The style number converts straight to FontStyle flags: 0 is Regular, 1 Bold and 2
        ' Italic, and sums combine them.
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Arial", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        L1UPR = L2.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Arial", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        L1UPR = L3.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Arial", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        L1UPR = L4.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Arial", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        L1UPR = L5.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Arial", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        L1UPR = L6.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Arial", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        ' In this layout the TIN line alone uses Times New Roman.
        L1UPR = tinno.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Times New Roman", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        ' The cst and footer parts are split here and printed near the bottom of the page. Their x
        ' and y parts are not used there, because the later DrawString calls place them relative
        ' to the totals block.
        L7UPR = cst.Split("$")
        font_sty = Integer.Parse(L7UPR(4))
        f = New Font("Arial", Integer.Parse(L7UPR(3)), font_sty)
        footerNotesIUpr = footerNotes.Split("$")
        font_sty = Integer.Parse(footerNotesIUpr(4))
        f = New Font("Arial", Integer.Parse(footerNotesIUpr(3)), font_sty)
        ' A footer text of exactly "TEST" draws vertical guides at a quarter, half and three
        ' quarters of pWidth to help line up configured positions. For example, pWidth 800 gives x
        ' = 200, 400 and 600 by integer division.
        If footerNotesIUpr(0) = "TEST" Then
            g.DrawLine(p, pWidth \ 2, 0, pWidth \ 2, pHeight)
            g.DrawLine(p, pWidth \ 4, 0, pWidth \ 4, pHeight)
            g.DrawLine(p, (3 * pWidth) \ 4, 0, (3 * pWidth) \ 4, pHeight)
        End If

        ' logo1 supplies only the position (parts 1 and 2). The image itself always comes from
        ' logo.jpg, resolved against the process's current directory.
        Dim logo() As String = logo1.Split("$")
        ' Any failure here, such as a missing file or a logo value with fewer than three parts, is
        ' swallowed, and the page prints without a logo.
        Try
            Using returnImage As Image = Image.FromFile("logo.jpg")
                g.DrawImage(returnImage, Integer.Parse(logo(1)), Integer.Parse(logo(2)))
            End Using
        Catch ex As Exception

        End Try

        'header
        Dim curr_x As Integer
        Dim curr_y As Integer
        ' Patient block: labels go in regular font at fixed offsets from headLeftX. Values go in
        ' bold 60 units to the right of each label, on rows 22 units apart.
        curr_y = headTopX
        curr_x = headLeftX
        g.DrawLine(p, billLeftX, curr_y, pWidth - billLeftX, curr_y)
        curr_y = curr_y + 3
        f = New Font("Arial", 10, FontStyle.Regular)
        g.DrawString("Name :", f, p.Brush, curr_x + 5, curr_y)
        g.DrawString("Tel :", f, p.Brush, curr_x + 290, curr_y)
        g.DrawString("Ref.No:", f, p.Brush, curr_x + 290, curr_y + 22)
        g.DrawString("Age/Sex:", f, p.Brush, curr_x + 5, curr_y + 22)
        g.DrawString("Ref.By:", f, p.Brush, curr_x + 5, curr_y + 44)
        g.DrawString("Date:", f, p.Brush, curr_x + 290, curr_y + 44)
        'printing
        f = New Font("Arial", 10, FontStyle.Bold)
        g.DrawString(CmbSuffix.Text & " " & TxtPName.Text, f, p.Brush, curr_x + 65, curr_y)
        g.DrawString(TxtMobile.Text, f, p.Brush, curr_x + 340, curr_y)
        ' Draws the Tag of the reference box, not its Text.
        g.DrawString(TxtRefNo.Tag, f, p.Brush, curr_x + 340, curr_y + 22)
        ' Only the first letter of the sex selection is shown, and an empty CmbSex text makes
        ' Substring throw.
        g.DrawString(TxtAge.Text & "/" & CmbSex.Text.Substring(0, 1), f, p.Brush, curr_x + 65, curr_y + 22)
        g.DrawString(TxtDName.Text, f, p.Brush, curr_x + 65, curr_y + 44)
        ' Gives day, month and two-digit year, then the 12-hour time (hh) with the AM/PM marker
        ' (tt) after a colon.
        g.DrawString(Format(Dtp.Value, "dd-MM-yy,hh:mm:tt"), f, p.Brush, curr_x + 340, curr_y + 44)

        'bill
        curr_y = billTopX
        ' The bill table starts at billTopX. A solid rule, the column titles and a second rule 20
        ' units lower frame its header.
        curr_x = billLeftX
        g.DrawLine(p, billLeftX, curr_y, pWidth - billLeftX, curr_y)
        curr_y = curr_y + 3
        f = New Font("Arial", 10, FontStyle.Regular)
        g.DrawString("Sl.No.", f, p.Brush, curr_x + 10, curr_y)
        g.DrawString("Test Details", f, p.Brush, curr_x + 105, curr_y)
        g.DrawString("Rate", f, p.Brush, curr_x + 400, curr_y)
        curr_y = curr_y + 20
        g.DrawLine(p, curr_x, curr_y, pWidth - curr_x, curr_y)
        curr_y = curr_y + 3
        curr_x = billLeftX + 5
        ' A monospace font keeps the padded rate strings lined up as a right-aligned column.
        f = New Font("Courier New", 12, FontStyle.Regular)
        'DTBill
        Dim r As DataRow
        Dim pt_rate As String
        Dim cnt As Integer = 1
        ' curr_row is 1-based across pages, so dt.Rows(curr_row - 1) is the current row. cnt
        ' counts lines on this page only. The loop stops once no_of_rows lines are drawn, leaving
        ' curr_row on the first unprinted row.
        While curr_row <= dt.Rows.Count
            r = dt.Rows(curr_row - 1)
            g.DrawString(curr_row & "", f, p.Brush, curr_x + 10, curr_y + 2)
            g.DrawString(r.Item("iname"), f, p.Brush, curr_x + 60, curr_y + 2)
            ' Val turns the rate into a number (0 when the text does not start with one). It is
            ' then shown with two decimals and padded to width 10, so 150 becomes "    150.00".
            pt_rate = Format(Val(r.Item("irate")), "0.00").PadLeft(10, " ")
            g.DrawString(pt_rate, f, p.Brush, curr_x + 340, curr_y + 2)
            curr_y = curr_y + 20
            cnt = cnt + 1
            curr_row = curr_row + 1
            If cnt > no_of_rows Then Exit While
        End While
        curr_x = billLeftX
        ' With few lines on the page, the totals are pushed down past the unused slots. For
        ' example, no_of_rows 10 with 3 lines printed gives cnt 4 and an extra (10 - 4 + 1) * 20 =
        ' 140 units. A page with more than four lines gets no padding.
        If cnt <= 5 Then
            curr_y += (no_of_rows - cnt + 1) * 20
        End If
        g.DrawLine(p, billLeftX, curr_y + 3, pWidth - billLeftX, curr_y + 3)
        curr_y = curr_y + 5
        'bottomm
        curr_x = botLeftX
        ' Rows still left mean another page, so the totals go only on the last page. HasMorePages
        ' makes the print system call this handler again.
        If curr_row <= dt.Rows.Count Then
            g.DrawString("Continued to Next Page ...", f, p.Brush, curr_x + 200, curr_y + 5)
            e.HasMorePages = True
        Else
            g.DrawString("Total:", f, p.Brush, curr_x + 320, curr_y + 5)
            g.DrawString("Paid:", f, p.Brush, curr_x + 320, curr_y + 25)
            g.DrawString("Bal :", f, p.Brush, curr_x + 320, curr_y + 45)
            f = New Font("Courier New", 12, FontStyle.Bold)
            g.DrawString(Format(Val(LabTotal.Text), "0.00").PadLeft(10, " "), f, p.Brush, curr_x + 360, curr_y + 5)
            g.DrawString(Format(Val(TxtPaid.Text), "0.00").PadLeft(10, " "), f, p.Brush, curr_x + 360, curr_y + 25)
            g.DrawString(Format(Val(LabBal.Text), "0.00").PadLeft(10, " "), f, p.Brush, curr_x + 360, curr_y + 45)
            ' Discount and net amount appear on the left only when the discount box holds a
            ' positive number.
            If Val(TxtDAmt.Text) > 0 Then
                f = New Font("Courier New", 12, FontStyle.Regular)
                g.DrawString("Discount:", f, p.Brush, curr_x + 10, curr_y + 5)
                g.DrawString("Net Amt :", f, p.Brush, curr_x + 10, curr_y + 25)
                f = New Font("Courier New", 12, FontStyle.Bold)
                g.DrawString(Format(Val(TxtDAmt.Text), "0.00").PadLeft(10, " "), f, p.Brush, curr_x + 80, curr_y + 5)
                g.DrawString(Format(Val(LabNAmt.Text), "0.00").PadLeft(10, " "), f, p.Brush, curr_x + 80, curr_y + 25)
            End If
        End If
        ' The CST text and footer note are drawn on every page, below the totals area at fixed
        ' offsets from botLeftX.
        f = New Font("Courier New", 11, FontStyle.Bold)
        g.DrawString(L7UPR(0), f, p.Brush, curr_x + 30, curr_y + 70)
        f = New Font("Arial", 10, FontStyle.Regular)
        g.DrawString(footerNotesIUpr(0), f, p.Brush, curr_x + 30, curr_y + 90)


    End Sub

    ''' <summary>
    ''' Prints the whole bill on one page. Unlike the paginated handler, it draws every row of dt
    ''' and never sets HasMorePages, so rows that run past the page bottom are not carried to
    ''' another page.
    ''' </summary>
    Private Sub PDoc_PrintPageA4HORI(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim Frow As DataRow
        Dim L1, L2, L3, L4, L5, L6 As String

        Dim g As Graphics = e.Graphics

        Dim f As Font
        Dim font_sty As FontStyle
        Dim curr_x As Integer
        Dim curr_y As Integer
        Dim i As Integer
        Dim logo1 As String
        curr_x = leftX
        curr_y = topx
        Dim pt_rate As String
        Dim p As New Pen(Color.Black)

        Dim L7UPR As String()

        Dim L1UPR As String()
        Dim tinno, cst As String
        Dim footerNotesIUpr As String()
        Dim footerNotes As String

        f = New Font("Arial", 10, FontStyle.Regular)
        ' Uses the same billtext encoding and fallback rules as the paginated handler, but all
        ' letterhead texts here use Times New Roman.
        Frow = CLayer.getDataRow("select * from billtext")

        If Frow IsNot Nothing Then
            L1 = Frow.Item("cname")
            L2 = Frow.Item("cabout")
            L3 = Frow.Item("caddr1")
            L4 = Frow.Item("caddr2")
            L5 = Frow.Item("caddr3")
            L6 = Frow.Item("caddr4")
            tinno = Frow.Item("tinno")
            cst = Frow.Item("cst")
            footerNotes = Frow.Item("fnote")
            logo1 = Frow.Item("logo1")

        Else
            L1 = "THE COMPANY NAME $250$20$16$1"
            L2 = "A description about the company$270$50$10$2"
            L3 = "NEAR CITY POST OFFICE$30$75$9$0"
            L4 = "MAIN STREET P.O. SAMPLETOWN-01$30$92$9$0"
            L5 = "Ph: 0000 1234567$550$75$9$0"
            L6 = "Mob:9000000001$550$92$9$0"
            tinno = "Tin: 000TIN000$30$110$9$0"
            cst = "CST: 000CST000$30$400$9$0"
            footerNotes = "Some Footer Notes Here$30$520$8$2"
            logo1 = "."

        End If

        font_sty = FontStyle.Regular
        L1UPR = L1.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Times New Roman", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        L1UPR = L2.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Times New Roman", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        L1UPR = L3.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Times New Roman", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        L1UPR = L4.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Times New Roman", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        L1UPR = L5.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Times New Roman", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        L1UPR = L6.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Times New Roman", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))

        L1UPR = tinno.Split("$")
        font_sty = Integer.Parse(L1UPR(4))
        f = New Font("Times New Roman", Integer.Parse(L1UPR(3)), font_sty)
        g.DrawString(L1UPR(0), f, p.Brush, Integer.Parse(L1UPR(1)), Integer.Parse(L1UPR(2)))
        ' As in the other handler, the x and y parts of cst and the footer do not place them. The
        ' footer's size and style are read again just before it is printed.
        L7UPR = cst.Split("$")
        font_sty = Integer.Parse(L7UPR(4))
        f = New Font("Times New Roman", Integer.Parse(L7UPR(3)), font_sty)
        footerNotesIUpr = footerNotes.Split("$")
        font_sty = Integer.Parse(footerNotesIUpr(4))
        f = New Font("Times New Roman", Integer.Parse(footerNotesIUpr(3)), font_sty)

        ' A failure to draw the logo here shows a message box with the exception text, which also
        ' happens with the "." fallback logo value.
        Dim logo() As String = logo1.Split("$")
        Try
            Using returnImage As Image = Image.FromFile("logo.jpg")
                g.DrawImage(returnImage, Integer.Parse(logo(1)), Integer.Parse(logo(2)))
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try


        curr_y = billTopX
        curr_x = billLeftX
        ' The pen style changes per line: solid for the top and bottom frame, dotted for the
        ' column header rule and the totals rule.
        p.DashStyle = Drawing2D.DashStyle.Solid
        g.DrawLine(p, curr_x, curr_y - 5, pWidth - curr_x, curr_y - 5)
        curr_y = curr_y + 5


        f = New Font("Arial", 11, FontStyle.Regular)
        g.DrawString("Bill No:", f, p.Brush, curr_x + 10, curr_y)
        g.DrawString("Ref.Date:", f, p.Brush, curr_x + 200, curr_y)
        g.DrawString("Name :", f, p.Brush, curr_x + 10, curr_y + 27)
        g.DrawString("Ref.By:", f, p.Brush, curr_x + 10, curr_y + 54)
        'printing

        f = New Font("Arial", 11, FontStyle.Bold)
        g.DrawString(TxtRefNo.Text, f, p.Brush, curr_x + 70, curr_y)
        g.DrawString(Format(Dtp.Value, "dd/MM/yy,hh:mm:tt"), f, p.Brush, curr_x + 280, curr_y)

        f = New Font("Arial", 11, FontStyle.Bold)
        ' Prints the name, then age and the first letter of sex in parentheses, then the mobile
        ' number. There is no separator between suffix and name or before the mobile.
        g.DrawString(CmbSuffix.Text & "" & TxtPName.Text & "(" & TxtAge.Text & "/" & CmbSex.Text.Substring(0, 1) & ")" & TxtMobile.Text, f, p.Brush, curr_x + 70, curr_y + 27)
        g.DrawString(TxtDName.Text, f, p.Brush, curr_x + 70, curr_y + 54)
        'bill
        curr_y = curr_y + 70
        p.DashStyle = Drawing2D.DashStyle.Dot
        f = New Font("Arial", 11, FontStyle.Regular)
        g.DrawString("Sl.No.", f, p.Brush, curr_x + 10, curr_y + 5)
        g.DrawString("Test Details", f, p.Brush, curr_x + 120, curr_y + 5)
        g.DrawString("Rate", f, p.Brush, curr_x + 440, curr_y + 5)
        curr_y = curr_y + 25
        g.DrawLine(p, curr_x, curr_y, pWidth - curr_x, curr_y)
        curr_y = curr_y + 2
        ' Row lines are indented 8 units past billLeftX, so later rules use curr_x - 8 to start
        ' back at billLeftX.
        curr_x = billLeftX + 8
        f = New Font("Courier New", 12, FontStyle.Regular)
        'DTBill
        Dim r As DataRow

        ' After a VB For loop the counter holds one past the last value, so i ends equal to
        ' dt.Rows.Count, which is 0 for an empty table.
        For i = 0 To dt.Rows.Count - 1
            r = dt.Rows(i)
            g.DrawString(i + 1 & "", f, p.Brush, curr_x + 10, curr_y + 2)
            g.DrawString(r.Item("iname"), f, p.Brush, curr_x + 75, curr_y + 2)
            pt_rate = Format(Val(r.Item("irate")), "0.00").PadLeft(10, " ")
            g.DrawString(pt_rate, f, p.Brush, curr_x + 360, curr_y + 2)
            curr_y = curr_y + 22
        Next
        curr_y = curr_y + 2
        ' A short bill gets blank space for its missing rows up to five. For example, 2 rows add
        ' (5 - 2 + 1) * 20 = 80 units, and an empty bill adds 120.
        If i <= 5 Then
            curr_y += (5 - i + 1) * 20
        End If
        g.DrawLine(p, curr_x - 8, curr_y, pWidth - curr_x, curr_y)
        g.DrawString("Total:", f, p.Brush, curr_x + 330, curr_y + 2)
        g.DrawString("Paid:", f, p.Brush, curr_x + 330, curr_y + 21)
        g.DrawString("Bal :", f, p.Brush, curr_x + 330, curr_y + 44)

        f = New Font("Courier New", 12, FontStyle.Bold)
        g.DrawString(Format(Val(LabTotal.Text), "0.00").PadLeft(10, " "), f, p.Brush, curr_x + 370, curr_y + 2)
        g.DrawString(Format(Val(TxtPaid.Text), "0.00").PadLeft(10, " "), f, p.Brush, curr_x + 370, curr_y + 25)
        g.DrawString(Format(Val(LabBal.Text), "0.00").PadLeft(10, " "), f, p.Brush, curr_x + 370, curr_y + 45)
        If Val(TxtDAmt.Text) > 0 Then
            f = New Font("Courier New", 12, FontStyle.Regular)
            g.DrawString("Discount:", f, p.Brush, curr_x + 10, curr_y + 15)
            g.DrawString("Net Amt :", f, p.Brush, curr_x + 10, curr_y + 40)
            f = New Font("Courier New", 12, FontStyle.Bold)
            g.DrawString(Format(Val(TxtDAmt.Text), "0.00").PadLeft(10, " "), f, p.Brush, curr_x + 70, curr_y + 15)
            g.DrawString(Format(Val(LabNAmt.Text), "0.00").PadLeft(10, " "), f, p.Brush, curr_x + 70, curr_y + 40)
        End If
        f = New Font("Courier New", 12, FontStyle.Regular)
        ' The CST text goes below the totals at a fixed offset, and the footer rule is drawn 80
        ' units below the totals rule.
        g.DrawString("" + L7UPR(0), f, p.Brush, curr_x + 90, curr_y + 60)
        curr_y = curr_y + 80
        p.DashStyle = Drawing2D.DashStyle.Solid
        g.DrawLine(p, curr_x - 8, curr_y, pWidth - curr_x, curr_y)
        footerNotesIUpr = footerNotes.Split("$")
        font_sty = FontStyle.Regular
        font_sty = Integer.Parse(footerNotesIUpr(4))
        f = New Font("Arial", Integer.Parse(footerNotesIUpr(3)), font_sty)
        ' The footer is skipped for the "TEST" layout value and for ".". When it is drawn, its x
        ' comes from configured part 1, but its y follows the length of the bill.
        If Not footerNotesIUpr(0) = "TEST" And Not footerNotesIUpr(0) = "." Then 'this helps the demo user
            g.DrawString(footerNotesIUpr(0), f, p.Brush, Integer.Parse(footerNotesIUpr(1)), curr_y)
        End If

    End Sub

End Class
