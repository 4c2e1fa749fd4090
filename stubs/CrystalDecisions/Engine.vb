' Stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine), a renderer
' that can't be had here. Only what the program calls: ReportDocument / ReportClass with
' SetDataSource, ExportOptions and Export(); Section with ReportObjects(name) and Height;
' ReportObject and TextObject.Text.
'
' A report is shown as plain text, from RenderText():
'     [<section name>]                 for each section, in the order it was declared
'     <object name>: <text>            for each of its text objects, in declared order
'     [Data]                           then the bound table, if any:
'     <column names, tab separated>
'     <one line per row, values tab separated; DBNull and byte arrays are empty>
' Export() writes that same text to the DiskFileName of the export options, whatever the format.
' A subclass declares its sections with AddSection(name, text object names...).
Imports System.Collections.Generic
Imports System.Data
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportObject
        Private ReadOnly objName As String

        Public Sub New(ByVal name As String)
            objName = name
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return objName
            End Get
        End Property
    End Class

    Public Class TextObject
        Inherits ReportObject

        Public Sub New(ByVal name As String)
            MyBase.New(name)
        End Sub

        Public Property Text As String = ""
    End Class

    Public Class Section
        Private ReadOnly sectionName As String
        Friend ReadOnly Objects As New List(Of ReportObject)

        Public Sub New(ByVal name As String)
            sectionName = name
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return sectionName
            End Get
        End Property

        ''' <summary>Height in twips; kept, not used in the text.</summary>
        Public Property Height As Integer

        ''' <summary>The report object of that name (case-insensitive); an unknown name throws.</summary>
        Public Function ReportObjects(ByVal name As String) As ReportObject
            For Each o As ReportObject In Objects
                If String.Equals(o.Name, name, StringComparison.OrdinalIgnoreCase) Then Return o
            Next
            Throw New KeyNotFoundException("The report section '" & sectionName & "' has no report object named '" & name & "'.")
        End Function
    End Class

    Public Class ReportDocument
        Private ReadOnly sectionList As New List(Of Section)
        Private ReadOnly options As New ExportOptions()
        Private table As DataTable

        ''' <summary>Declares a section holding text objects of the given names (used by subclasses).</summary>
        Protected Function AddSection(ByVal name As String, ByVal ParamArray textObjectNames() As String) As Section
            Dim s As New Section(name)
            For Each n As String In textObjectNames
                s.Objects.Add(New TextObject(n))
            Next
            sectionList.Add(s)
            Return s
        End Function

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            table = dataTable
        End Sub

        Public ReadOnly Property ExportOptions As ExportOptions
            Get
                Return options
            End Get
        End Property

        ''' <summary>Writes RenderText() to the disk file named in ExportOptions.</summary>
        Public Sub Export()
            Dim dest As DiskFileDestinationOptions = TryCast(options.DestinationOptions, DiskFileDestinationOptions)
            If options.ExportDestinationType <> ExportDestinationType.DiskFile OrElse dest Is Nothing OrElse String.IsNullOrEmpty(dest.DiskFileName) Then
                Throw New InvalidOperationException("Export needs ExportDestinationType.DiskFile and DiskFileDestinationOptions with a DiskFileName.")
            End If
            File.WriteAllText(dest.DiskFileName, RenderText(), New UTF8Encoding(False))
        End Sub

        ''' <summary>The report as plain text: what the viewer shows and Export writes.</summary>
        Public Function RenderText() As String
            Dim sb As New StringBuilder()
            For Each s As Section In sectionList
                sb.Append("[").Append(s.Name).Append("]").Append(vbCrLf)
                For Each o As ReportObject In s.Objects
                    Dim t As TextObject = TryCast(o, TextObject)
                    If t IsNot Nothing Then sb.Append(t.Name).Append(": ").Append(t.Text).Append(vbCrLf)
                Next
            Next
            If table IsNot Nothing Then
                sb.Append("[Data]").Append(vbCrLf)
                Dim names As New List(Of String)
                For Each c As DataColumn In table.Columns
                    names.Add(c.ColumnName)
                Next
                sb.Append(String.Join(vbTab, names)).Append(vbCrLf)
                For Each r As DataRow In table.Rows
                    If r.RowState = DataRowState.Deleted Then Continue For
                    Dim cells As New List(Of String)
                    For Each v As Object In r.ItemArray
                        If v Is Nothing OrElse TypeOf v Is DBNull OrElse TypeOf v Is Byte() Then
                            cells.Add("")
                        Else
                            cells.Add(Convert.ToString(v, CultureInfo.InvariantCulture))
                        End If
                    Next
                    sb.Append(String.Join(vbTab, cells)).Append(vbCrLf)
                Next
            End If
            Return sb.ToString()
        End Function
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class

End Namespace
