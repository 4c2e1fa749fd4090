' Stand-in for the Microsoft Office Excel interop types (Microsoft.Office.Interop.Excel).
' Excel is a host program that can't be had here. Only what src/ToExcel.vb calls is given:
' Application / ApplicationClass, Workbooks.Add, Worksheets(i), Worksheet.Name, Range("B10", "G10"),
' Cells(row, col) = value, and the formatting properties of a Range (only stored).
'
' So that an export can be read, each worksheet that holds cells is written as a CSV file
' "<sheet name>.csv" (UTF-8, comma separated, row 1 / column A first, empty cells empty) into
'     the folder named by the environment variable OBRATEC_EXCEL_DIR, or else
'     <system temp folder>/obratec-excel
' The file is written when Application.Visible is set True and again after every change
' (cell value or sheet name) while the application is visible, which is how ToExcel shows it.
' A renamed sheet removes the file it wrote under its old name. A later workbook with a sheet of
' the same name overwrites the file.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Private ReadOnly books As New Workbooks(Me)
        Private isVisible As Boolean

        Public Property DisplayAlerts As Boolean = True

        Public Property Visible As Boolean
            Get
                Return isVisible
            End Get
            Set(ByVal value As Boolean)
                isVisible = value
                If value Then
                    For Each wb As Workbook In books.All
                        For Each ws As Worksheet In wb.Worksheets.All
                            ws.WriteCsvIfVisible()
                        Next
                    Next
                End If
            End Set
        End Property

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return books
            End Get
        End Property

        ''' <summary>The sheets of the active (last added) workbook.</summary>
        Public ReadOnly Property Worksheets As Sheets
            Get
                If books.All.Count = 0 Then Throw New InvalidOperationException("No workbook is open: call Workbooks.Add first.")
                Return books.All(books.All.Count - 1).Worksheets
            End Get
        End Property

        ''' <summary>The folder the CSV files go to (see the top of this file).</summary>
        Public Shared ReadOnly Property CsvFolder As String
            Get
                Dim d As String = Environment.GetEnvironmentVariable("OBRATEC_EXCEL_DIR")
                If String.IsNullOrEmpty(d) Then d = Path.Combine(Path.GetTempPath(), "obratec-excel")
                Return d
            End Get
        End Property
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly app As Application
        Friend ReadOnly All As New List(Of Workbook)

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public Function Add() As Workbook
            Dim wb As New Workbook(app)
            All.Add(wb)
            Return wb
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly sheetList As Sheets

        Friend Sub New(ByVal app As Application)
            sheetList = New Sheets()
            sheetList.All.Add(New Worksheet(app, "Sheet1"))
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return sheetList
            End Get
        End Property
    End Class

    Public Class Sheets
        Friend ReadOnly All As New List(Of Worksheet)

        ''' <summary>1-based index, or a sheet name.</summary>
        Default Public ReadOnly Property Item(ByVal index As Object) As Object
            Get
                If TypeOf index Is String Then
                    For Each ws As Worksheet In All
                        If String.Equals(ws.Name, CStr(index), StringComparison.OrdinalIgnoreCase) Then Return ws
                    Next
                    Throw New ArgumentException("No worksheet named '" & CStr(index) & "'.")
                End If
                Return All(CInt(index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly app As Application
        Private sheetName As String
        Private writtenFile As String
        ' Cell values by (row, column), both 1-based.
        Friend ReadOnly Values As New Dictionary(Of Long, Object)
        Friend MaxRow As Integer
        Friend MaxCol As Integer

        Friend Sub New(ByVal app As Application, ByVal name As String)
            Me.app = app
            sheetName = name
        End Sub

        Public Property Name As String
            Get
                Return sheetName
            End Get
            Set(ByVal value As String)
                sheetName = value
                WriteCsvIfVisible()
            End Set
        End Property

        ''' <summary>The whole sheet; Cells(row, col) = value sets one cell.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, 1048576, 16384)
            End Get
        End Property

        ''' <summary>The block from cell1 to cell2, each an address like "B10" (or a Range).</summary>
        Public Function Range(ByVal cell1 As Object, Optional ByVal cell2 As Object = Nothing) As Range
            Dim r1, c1, r2, c2 As Integer
            ParseCell(cell1, r1, c1)
            If cell2 Is Nothing Then
                r2 = r1 : c2 = c1
            Else
                ParseCell(cell2, r2, c2)
            End If
            Return New Range(Me, Math.Min(r1, r2), Math.Min(c1, c2), Math.Max(r1, r2), Math.Max(c1, c2))
        End Function

        Private Shared Sub ParseCell(ByVal cell As Object, ByRef row As Integer, ByRef col As Integer)
            If TypeOf cell Is Range Then
                Dim rg As Range = DirectCast(cell, Range)
                row = rg.Row1 : col = rg.Col1
                Return
            End If
            Dim s As String = CStr(cell).Replace("$", "").Trim().ToUpperInvariant()
            Dim i As Integer = 0
            col = 0
            While i < s.Length AndAlso s(i) >= "A"c AndAlso s(i) <= "Z"c
                col = col * 26 + (AscW(s(i)) - AscW("A"c) + 1)
                i += 1
            End While
            If col = 0 OrElse i = s.Length OrElse Not Integer.TryParse(s.Substring(i), row) OrElse row < 1 Then
                Throw New ArgumentException("Not a cell address: '" & CStr(cell) & "'.")
            End If
        End Sub

        Friend Sub SetValue(ByVal row As Integer, ByVal col As Integer, ByVal value As Object)
            Values(CLng(row) * 100000L + col) = value
            If row > MaxRow Then MaxRow = row
            If col > MaxCol Then MaxCol = col
            WriteCsvIfVisible()
        End Sub

        Friend Function GetValue(ByVal row As Integer, ByVal col As Integer) As Object
            Dim v As Object = Nothing
            Values.TryGetValue(CLng(row) * 100000L + col, v)
            Return v
        End Function

        Friend Sub WriteCsvIfVisible()
            If Not app.Visible OrElse Values.Count = 0 Then Return
            Dim folder As String = Application.CsvFolder
            Directory.CreateDirectory(folder)
            Dim file As String = Path.Combine(folder, sheetName & ".csv")
            Dim sb As New StringBuilder()
            For r As Integer = 1 To MaxRow
                For c As Integer = 1 To MaxCol
                    If c > 1 Then sb.Append(","c)
                    sb.Append(CsvField(GetValue(r, c)))
                Next
                sb.Append(vbCrLf)
            Next
            IO.File.WriteAllText(file, sb.ToString(), New UTF8Encoding(False))
            If writtenFile IsNot Nothing AndAlso Not String.Equals(writtenFile, file, StringComparison.Ordinal) Then
                Try
                    IO.File.Delete(writtenFile)
                Catch ex As IOException
                End Try
            End If
            writtenFile = file
        End Sub

        Private Shared Function CsvField(ByVal v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            Dim s As String = Convert.ToString(v, CultureInfo.InvariantCulture)
            If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                s = """" & s.Replace("""", """""") & """"
            End If
            Return s
        End Function
    End Class

    Public Class Range
        Private ReadOnly sheet As Worksheet
        Friend ReadOnly Row1, Col1, Row2, Col2 As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            Me.sheet = sheet
            Me.Row1 = row1 : Me.Col1 = col1 : Me.Row2 = row2 : Me.Col2 = col2
        End Sub

        ''' <summary>The value of the cell at (row, col) counted from this range's top-left cell (1-based).</summary>
        Default Public Property Item(ByVal row As Object, ByVal col As Object) As Object
            Get
                Return sheet.GetValue(Row1 + CInt(row) - 1, Col1 + CInt(col) - 1)
            End Get
            Set(ByVal value As Object)
                sheet.SetValue(Row1 + CInt(row) - 1, Col1 + CInt(col) - 1, value)
            End Set
        End Property

        Public ReadOnly Property Font As New Font()
        Public ReadOnly Property Interior As New Interior()
        Public ReadOnly Property Borders As New Borders()
        Public Property RowHeight As Object
        Public Property ColumnWidth As Object
        Public Property HorizontalAlignment As Object
        Public Property VerticalAlignment As Object
        Public Property WrapText As Object

        ''' <summary>Merging changes nothing in the kept values.</summary>
        Public Sub Merge()
        End Sub
    End Class

    Public Class Font
        Public Property Bold As Object
        Public Property Size As Object
        Public Property Color As Object
    End Class

    Public Class Interior
        Public Property Color As Object
    End Class

    Public Class Borders
        Public Property Color As Object
    End Class

End Namespace
