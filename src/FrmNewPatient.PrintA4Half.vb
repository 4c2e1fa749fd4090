' Prints a patient test bill from the form's current entries and the item table dt, in one of two
' page layouts. Both page handlers read the shop heading strings from the billtext row, falling
' back to built-in samples when no row comes back; each string packs text, x, y, font size and
' style separated by "$". The vertical layout draws everything on one page, positioned from the
' leftX, topx, pWidth and pHeight fields. The A4-half layout relies on the BeginPrint handler
' having first loaded its header, body and footer anchors and reset curr_row. It then spreads the
' items over as many pages as no_of_rows per page requires.
Imports ODBCCLayer
Imports System.Drawing.Drawing2D


Partial Public Class FrmNewPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole bill on a single page with no page breaks, so rows past the bottom of the
    ''' paper are lost. Every heading field must split into at least five "$" parts with numeric
    ''' parts 1 to 4. Otherwise Integer.Parse or the array index throws out of this handler.
    ''' </summary>
    Private Sub xxPDoc_PrintPageVERTICAL(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim g As Graphics
        g = e.Graphics

        Dim rowno As Int32
        Dim r1 As DataRow
        Dim cname, cabout, caddr1, caddr2, caddr3, caddr4, tinno, cst, fnote As String
        Dim logo1 As String

        Dim curLeft As Int32 = leftX
        Dim curTop As Int32 = topx
        Dim aData() As String

        Dim p2 As New Pen(Color.Black)
        Dim font1 As New Font("Arial", 10, FontStyle.Regular)
        ' Default strings follow the same layout as database values. For example "THE COMPANY NAME
        ' $250$20$16$1" draws that text at x 250, y 20 in 16 point, with style 1 (Bold in the
        ' FontStyle enum).
        r1 = CLayer.getDataRow("select * from billtext")
        If Not r1 Is Nothing Then
            cname = r1("cname")
            cabout = r1("cabout")
            caddr1 = r1("caddr1")
            caddr2 = r1("caddr2")
            caddr3 = r1("caddr3")
            caddr4 = r1("caddr4")
            tinno = r1("tinno")
            cst = r1("cst")
            fnote = r1("fnote")
            logo1 = r1("logo1")
        Else
            cname = "THE COMPANY NAME $250$20$16$1"
            cabout = "A description about the company$270$50$10$2"
            caddr1 = "12 SAMPLE STREET$30$75$9$0"
            caddr2 = "SAMPLE TOWN P.O. 000000$30$92$9$0"
            caddr3 = "Ph: 0000 5550100$550$75$9$0"
            caddr4 = "Mob:0000000000$550$92$9$0"
            tinno = "Tin: 000TIN000$30$110$9$0"
            cst = "CST: 000CST000$30$400$9$0"
            fnote = "Some Footer Notes Here$30$520$8$2"
            logo1 = "."
        End If
        Dim fst As FontStyle = FontStyle.Bold

        ' The logo field is a path followed by x and y. Any failure is swallowed so the bill still
        ' prints without a logo. That includes a missing file, an unreadable image, or the default
        ' "." which has no coordinates.
        aData = logo1.Split("$")
        Try
            Using pic As Image = Image.FromFile(aData(0))
                g.DrawImage(pic, Integer.Parse(aData(1)), Integer.Parse(aData(2)))
            End Using
        Catch ex As Exception
        End Try


        '####################### First Line 
        font1.Dispose()
        aData = cname.Split("$")
        ' The style number converts straight to the FontStyle flags: 0 regular, 1 bold, 2 italic,
        ' and sums combine them.
        fst = Integer.Parse(aData(4))
        font1 = New Font("Arial", Integer.Parse(aData(3)), fst)
        g.DrawString(aData(0), font1, p2.Brush, Integer.Parse(aData(1)), Integer.Parse(aData(2)))
        '############# LINE 2
        font1.Dispose()
        aData = cabout.Split("$")
        fst = Integer.Parse(aData(4))
        font1 = New Font("Arial Narrow", Integer.Parse(aData(3)), fst)
        g.DrawString(aData(0), font1, p2.Brush, Integer.Parse(aData(1)), Integer.Parse(aData(2)))
        '################# LINE 3
        font1.Dispose()
        aData = caddr1.Split("$")
        fst = Integer.Parse(aData(4))
        font1 = New Font("Times New Roman", Integer.Parse(aData(3)), fst)
        g.DrawString(aData(0), font1, p2.Brush, Integer.Parse(aData(1)), Integer.Parse(aData(2)))
        '###############LINE 4
        font1.Dispose()
        aData = caddr2.Split("$")
        fst = Integer.Parse(aData(4))
        font1 = New Font("Times New Roman", Integer.Parse(aData(3)), fst)
        g.DrawString(aData(0), font1, p2.Brush, Integer.Parse(aData(1)), Integer.Parse(aData(2)))
        '################# LINE 5
        font1.Dispose()
        aData = caddr3.Split("$")
        fst = Integer.Parse(aData(4))
        font1 = New Font("Times New Roman", Integer.Parse(aData(3)), fst)
        g.DrawString(aData(0), font1, p2.Brush, Integer.Parse(aData(1)), Integer.Parse(aData(2)))
        '################# LINE 6
        font1.Dispose()
        aData = caddr4.Split("$")
        fst = Integer.Parse(aData(4))
        font1 = New Font("Times New Roman", Integer.Parse(aData(3)), fst)
        g.DrawString(aData(0), font1, p2.Brush, Integer.Parse(aData(1)), Integer.Parse(aData(2)))
        '#########################  LINE 7
        font1.Dispose()
        aData = tinno.Split("$")
        fst = Integer.Parse(aData(4))
        font1 = New Font("Times New Roman", Integer.Parse(aData(3)), fst)
        g.DrawString(aData(0), font1, p2.Brush, Integer.Parse(aData(1)), Integer.Parse(aData(2)))
        '####################### LINE 8
        font1.Dispose()
        ' Only the font is prepared from the cst field here. Its text is drawn lower down in the
        ' footer, and its own x, y and style are not used there.
        aData = cst.Split("$")
        fst = Integer.Parse(aData(4))
        font1 = New Font("Times New Roman", Integer.Parse(aData(3)), fst)
        '####################### FOOTER 
        aData = fnote.Split("$")
        fst = Integer.Parse(aData(4))
        font1.Dispose()
        font1 = New Font("Times New Roman", Integer.Parse(aData(3)), fst)
        ' A footer text of exactly "TEST" turns the footer into a layout aid. It draws vertical
        ' guide lines at a quarter, half and three quarters of pWidth; for pWidth 800 that gives x
        ' = 200, 400 and 600, all running the full pHeight.
        If aData(0) = "TEST" Then
            g.DrawLine(p2, pWidth \ 2, 0, pWidth \ 2, pHeight)
            g.DrawLine(p2, pWidth \ 4, 0, pWidth \ 4, pHeight)
            g.DrawLine(p2, 3 * pWidth \ 4, 0, 3 * pWidth \ 4, pHeight)
        End If


        '############ HEADER PORTION ##############
        curTop = topx
        curLeft = leftX

        '######################################### BORDER HEADER 
        p2.DashStyle = DashStyle.Solid
        ' The top border sits 3 pixels above the header text and runs from the left margin to
        ' pWidth, so pWidth acts as the right-hand x coordinate rather than a width.
        g.DrawLine(p2, curLeft, curTop - 3, pWidth, curTop - 3)
        '----------------
        font1.Dispose()
        font1 = New Font("Arial", 9, FontStyle.Bold)
        g.DrawString("Name:", font1, p2.Brush, curLeft + 10, curTop + 2)
        g.DrawString("Age:", font1, p2.Brush, curLeft + 10, curTop + 22)
        g.DrawString("Sex:", font1, p2.Brush, curLeft + 150, curTop + 22)
        g.DrawString("Ref.By:", font1, p2.Brush, curLeft + 10, curTop + 42)
        g.DrawString("Bill.No:", font1, p2.Brush, curLeft + 290, curTop + 2)
        g.DrawString("Date :", font1, p2.Brush, curLeft + 290, curTop + 22)

        font1.Dispose()
        font1 = New Font("Arial", 10, FontStyle.Regular)
        g.DrawString(CmbSuffix.Text & " " & TxtPName.Text, font1, p2.Brush, curLeft + 60, curTop + 2)
        g.DrawString(TxtAge.Text, font1, p2.Brush, curLeft + 60, curTop + 22)
        g.DrawString(CmbSex.Text, font1, p2.Brush, curLeft + 180, curTop + 22)
        g.DrawString(TxtDName.Text, font1, p2.Brush, curLeft + 60, curTop + 42)
        ' The bill number comes from the reference box's Tag, not its Text, so whatever code sets
        ' the Tag decides what prints here.
        g.DrawString(TxtRefNo.Tag, font1, p2.Brush, curLeft + 340, curTop + 2)
        ' The tt specifier adds the AM/PM marker after the minutes.
        g.DrawString(Format(Dtp.Value, "dd/MM/yy,hh:mm:tt"), font1, p2.Brush, curLeft + 340, curTop + 22)

        '############################ BETWEEN LINE #######################
        curTop = curTop + 60
        p2.DashStyle = DashStyle.Dot
        font1.Dispose()
        font1 = New Font("Arial", 9, FontStyle.Bold)
        g.DrawString("Sl.No.", font1, p2.Brush, curLeft + 5, curTop + 5)
        g.DrawString("Test Details", font1, p2.Brush, curLeft + 100, curTop + 5)
        g.DrawString("Rate", font1, p2.Brush, curLeft + 380, curTop + 5)

        font1.Dispose()
        font1 = New Font("Arial", 10, FontStyle.Regular)
        curTop = curTop + 20
        g.DrawLine(p2, curLeft, curTop, pWidth, curTop)
        '############################# DETAILS LINES #################
        curTop = curTop + 4
        curLeft = leftX
        font1.Dispose()
        font1 = New Font("Courier New", 11, FontStyle.Regular)

        ' Each item row is 22 pixels tall, and its serial number counts from 1 even though dt rows
        ' are indexed from 0.
        For rowno = 0 To dt.Rows.Count - 1
            Dim dr As DataRow = dt.Rows(rowno)
            g.DrawString(rowno + 1, font1, p2.Brush, curLeft + 10, curTop + 2)
            g.DrawString(dr("iname"), font1, p2.Brush, curLeft + 70, curTop + 2)
            ' Val turns a non-numeric rate into 0. The two-decimal text is padded to 10 characters
            ' so amounts right-align in the fixed-width Courier font; 250 becomes "250.00" with
            ' four leading spaces.
            Dim tempval As String = Format(Val(dr("irate")), "0.00").PadLeft(10, " ")
            g.DrawString(tempval, font1, p2.Brush, curLeft + 320, curTop + 2)
            curTop = curTop + 22

        Next
        '#########################################  SEPARATOR BAR 

        curTop = curTop + 3
        g.DrawLine(p2, curLeft, curTop, pWidth, curTop)

        '############## TOTAL lines 
        g.DrawString("Total:", font1, p2.Brush, curLeft + 300, curTop + 2)
        g.DrawString("Paid:", font1, p2.Brush, curLeft + 300, curTop + 23)
        g.DrawString("Bal :", font1, p2.Brush, curLeft + 300, curTop + 45)

        font1.Dispose()
        font1 = New Font("Courier New", 10, FontStyle.Bold)
        ' The totals come from the on-screen labels and boxes rather than being summed from dt, so
        ' the printed total matches whatever the form shows.
        g.DrawString(Format(Val(LabTotal.Text), "0.00").PadLeft(10, " "), font1, p2.Brush, curLeft + 360, curTop + 2)
        g.DrawString(Format(Val(TxtPaid.Text), "0.00").PadLeft(10, " "), font1, p2.Brush, curLeft + 360, curTop + 24)
        g.DrawString(Format(Val(LabBal.Text), "0.00").PadLeft(10, " "), font1, p2.Brush, curLeft + 360, curTop + 45)

        ' The discount and net-amount lines print only for a positive discount; a blank or zero
        ' discount box leaves that corner empty.
        If Val(TxtDAmt.Text) > 0 Then
            g.DrawString("Discount:", font1, p2.Brush, curLeft + 10, curTop + 2)
            g.DrawString("Net Amt :", font1, p2.Brush, curLeft + 10, curTop + 25)
            g.DrawString(Format(Val(TxtDAmt.Text), "0.00").PadLeft(10, " "), font1, p2.Brush, curLeft + 60, curTop + 2)
            g.DrawString(Format(Val(LabNAmt.Text), "0.00").PadLeft(10, " "), font1, p2.Brush, curLeft + 60, curTop + 22)

        End If
        '############## FOOTER 
        font1.Dispose()
        font1 = New Font("Courier New", 10, FontStyle.Regular)
        ' Only the text part of the cst field is printed, at a fixed offset below the separator
        ' instead of its stored coordinates.
        g.DrawString(cst.Split("$")(0), font1, p2.Brush, curLeft + 20, curTop + 63)
        '############## BORDER FOOTER 
        curTop = curTop + 80
        p2.DashStyle = DashStyle.Solid
        g.DrawLine(p2, curLeft, curTop, pWidth, curTop)
        '################# NEW LINE 1 
        aData = fnote.Split("$")
        fst = Integer.Parse(aData(4))
        font1.Dispose()
        font1 = New Font("Arial", Integer.Parse(aData(3)), fst)
        ' Comparison binds tighter than Not, so this skips the note when it reads exactly "TEST"
        ' (guide-line mode) or "." (no note).
        If Not aData(0) = "TEST" And Not aData(0) = "." Then
            g.DrawString(aData(0), font1, p2.Brush, Integer.Parse(aData(1)), curTop)
        End If
        font1.Dispose()
        p2.Dispose()

    End Sub

    ''' <summary>
    ''' Runs once per print job before any page is drawn. It fills the layout anchors used by
    ''' PDoc_FormPrintA4Half and resets the item cursor.
    ''' </summary>
    Private Sub PDoc_BeginPrintFormPrintA4Half(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PDoc.BeginPrint
        ' The layout is stored as one "#"-separated string under the formbilldata key. Seven
        ' values are expected in order: header left, header top, body left, body top, footer left,
        ' footer top, page width.
        Dim dbVal As Object = CLayer.getValue("SELECT datavalue FROM datatable WHERE datakey='formbilldata'")
        If Not dbVal Is Nothing Then
            Try
                ' The parts are assigned one by one, so a string with too few parts or a
                ' non-numeric value stops partway. Anchors already assigned keep their new values
                ' and the rest keep whatever they held before.
                Dim parts() As String = dbVal.ToString.Split("#")
                headLeftX = parts(0)
                headTopX = parts(1)
                billLeftX = parts(2)
                billTopX = parts(3)
                botLeftX = parts(4)
                botTopX = parts(5)
                pWidth = parts(6)
            Catch ex As Exception
                MsgBox("Error in getting bill print parameters: " & ex.Message, MsgBoxStyle.Critical, "Error")

            End Try
        Else
            MsgBox("Failed to get bill print parameters", MsgBoxStyle.Critical, "Error")
        End If
        ' curr_row is 1-based and persists across PrintPage calls. Resetting it here makes each
        ' new print job start again from the first item.
        curr_row = 1
    End Sub

    ''' <summary>
    ''' Draws one page of the A4-half bill. Every page repeats the header and the cst footer text,
    ''' while the item list resumes from curr_row. Totals appear only on the page where the last
    ''' item is printed.
    ''' </summary>
    Private Sub PDoc_FormPrintA4Half(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim g As Graphics
        g = e.Graphics

        Dim cname, cabout, caddr1, caddr2, caddr3, caddr4, tinno, cst, fnote As String
        Dim logo1 As String

        Dim p2 As New Pen(Color.Black)
        Dim font1 As Font
        Dim r1 As DataRow

        ' Only the cst text from this row is drawn in this layout; the other heading fields are
        ' read but not placed on the page.
        r1 = CLayer.getDataRow("select * from billtext")
        If Not r1 Is Nothing Then
            cname = r1("cname")
            cabout = r1("cabout")
            caddr1 = r1("caddr1")
            caddr2 = r1("caddr2")
            caddr3 = r1("caddr3")
            caddr4 = r1("caddr4")
            tinno = r1("tinno")
            cst = r1("cst")
            fnote = r1("fnote")
            logo1 = r1("logo1")
        Else
            cname = "THE COMPANY NAME $250$20$16$1"
            cabout = "A description about the company$270$50$10$2"
            caddr1 = "12 SAMPLE STREET$30$75$9$0"
            caddr2 = "SAMPLE TOWN P.O. 000000$30$92$9$0"
            caddr3 = "Ph: 0000 5550100$550$75$9$0"
            caddr4 = "Mob:0000000000$550$92$9$0"
            tinno = "Tin: 000TIN000$30$110$9$0"
            cst = "CST: 000CST000$30$400$9$0"
            fnote = "Some Footer Notes Here$30$520$8$2"
            logo1 = "."
        End If
        '============ HEADER PART =================
        Dim posTop, posLeft As Int32

        ' Header positions are offsets from the headLeftX and headTopX anchors loaded at
        ' BeginPrint, so moving the header means changing the stored layout, not this code.
        posTop = headTopX
        posLeft = headLeftX
        font1 = New Font("Arial", 10, FontStyle.Regular)
        g.DrawString("Ref.No:", font1, p2.Brush, posLeft + 5, posTop)
        g.DrawString("Date:", font1, p2.Brush, posLeft + 270, posTop)
        g.DrawString("Name :", font1, p2.Brush, posLeft + 5, posTop + 20)
        g.DrawString("Ref.By:", font1, p2.Brush, posLeft + 5, posTop + 40)

        font1.Dispose()
        font1 = New Font("Arial", 10, FontStyle.Regular)
        g.DrawString(TxtRefNo.Tag, font1, p2.Brush, posLeft + 60, posTop)
        g.DrawString(Format(Dtp.Value, "dd-MM-yy,hh:mm:tt"), font1, p2.Brush, posLeft + 320, posTop)
        ' Name, age, first letter of the sex and mobile number share one line; for example "Mr
        ' John (40/M) Tel:...". The sex box must hold at least one character for Substring(0, 1)
        ' to succeed.
        g.DrawString(CmbSuffix.Text & " " & TxtPName.Text & " (" & TxtAge.Text & "/" & CmbSex.Text.Substring(0, 1) & ") Tel:" & TxtMobile.Text, font1, p2.Brush, posLeft + 60, posTop + 20)
        g.DrawString(TxtDName.Text, font1, p2.Brush, posLeft + 60, posTop + 40)

        '########### BILL BODY 2
        posTop = billTopX
        posLeft = billLeftX
        Dim rowno As Int32
        Dim r2 As DataRow
        Dim tempval As String
        font1.Dispose()
        font1 = New Font("Arial", 11, FontStyle.Regular)
        g.DrawString("Sl.No.", font1, p2.Brush, posLeft, posTop)
        g.DrawString("Test Details", font1, p2.Brush, posLeft + 100, posTop)
        g.DrawString("Rate", font1, p2.Brush, posLeft + 390, posTop)
        posTop = posTop + 20
        posTop = posTop + 5
        posLeft = billLeftX + 5
        font1.Dispose()
        font1 = New Font("Courier New", 12, FontStyle.Regular)


        ' The loop runs no_of_rows times, but a row is drawn and posTop advanced only while items
        ' remain. The last page therefore just stops early, without blank numbered lines.
        For rowno = 1 To no_of_rows
            If curr_row <= dt.Rows.Count Then
                ' curr_row counts from 1, so the matching dt row index is curr_row - 1.
                r2 = dt.Rows(curr_row - 1)
                g.DrawString(curr_row, font1, p2.Brush, posLeft + 10, posTop + 2)
                g.DrawString(r2("iname"), font1, p2.Brush, posLeft + 40, posTop + 2)
                tempval = Format(Val(r2("irate")), "0.00").PadLeft(10, " ")
                g.DrawString(tempval, font1, p2.Brush, posLeft + 340, posTop + 2)
                posTop = posTop + 20
                curr_row = curr_row + 1
            End If
        Next

        ' The footer is anchored at botLeftX and botTopX, not after the last item. A full page and
        ' a short final page therefore place totals in the same spot.
        posTop = botTopX
        posLeft = botLeftX
        font1.Dispose()
        font1 = New Font("Courier New", 11, FontStyle.Bold)
        g.DrawString(cst.Split("$")(0), font1, p2.Brush, posLeft + 30, posTop + 65)
        ' If items remain after this page's rows, a continuation note replaces the totals and
        ' another page is requested. For example, with 12 items and no_of_rows = 10, page one
        ' prints items 1 to 10 and curr_row becomes 11. That is not past 12, so page two follows,
        ' prints 11 and 12, and leaves curr_row at 13, which triggers the totals.
        If curr_row <= dt.Rows.Count Then
            g.DrawString("Continued to Next Page ...", font1, p2.Brush, posLeft + 200, posTop + 25)
            ' Setting HasMorePages makes the print framework call this handler again. When it is
            ' left unset the job ends after this page.
            e.HasMorePages = True
        Else
            g.DrawString("Total:", font1, p2.Brush, posLeft + 280, posTop + 5)
            g.DrawString("Paid:", font1, p2.Brush, posLeft + 280, posTop + 25)
            g.DrawString("Bal :", font1, p2.Brush, posLeft + 280, posTop + 45)

            font1.Dispose()
            font1 = New Font("Courier New", 12, FontStyle.Bold)
            g.DrawString(Format(Val(LabTotal.Text), "0.00").PadLeft(10, " "), font1, p2.Brush, posLeft + 340, posTop + 5)
            g.DrawString(Format(Val(TxtPaid.Text), "0.00").PadLeft(10, " "), font1, p2.Brush, posLeft + 340, posTop + 25)
            g.DrawString(Format(Val(LabBal.Text), "0.00").PadLeft(10, " "), font1, p2.Brush, posLeft + 340, posTop + 45)
            ' The discount block, like the totals, shows only on the final page and only for a
            ' positive discount amount.
            If Val(TxtDAmt.Text) > 0 Then
                font1.Dispose()
                font1 = New Font("Courier New", 12, FontStyle.Regular)
                g.DrawString("Discount:", font1, p2.Brush, posLeft + 10, posTop + 5)
                g.DrawString("Net Amt :", font1, p2.Brush, posLeft + 10, posTop + 30)
                font1.Dispose()
                font1 = New Font("Courier New", 12, FontStyle.Bold)
                g.DrawString(Format(Val(TxtDAmt.Text), "0.00").PadLeft(10, " "), font1, p2.Brush, posLeft + 70, posTop + 5)
                g.DrawString(Format(Val(LabNAmt.Text), "0.00").PadLeft(10, " "), font1, p2.Brush, posLeft + 70, posTop + 30)
            End If
        End If
        font1.Dispose()
        p2.Dispose()

    End Sub

End Class
