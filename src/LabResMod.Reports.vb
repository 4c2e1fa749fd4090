' The program's own result report definitions (not stand-ins): the three layouts that
' FrmResults fills and shows or exports. Each is a report class of the Crystal Reports
' stand-in (stubs/CrystalDecisions) that declares the sections and the text objects its callers
' name; the bound data are the QTestResult rows.
Imports CrystalDecisions.CrystalReports.Engine

Namespace Global.LabResMod

    ''' <summary>The text object names the result layouts share.</summary>
    Friend NotInheritable Class ResultReportNames
        ''' <summary>Lab header and patient fields.</summary>
        Public Shared ReadOnly Header As String() = {
            "TxtLName", "TxtCAbt", "TxtAddr1", "TxtAddr2", "TxtAddr3", "TxtAddr4",
            "LabPName", "LabDName", "LabAge", "LabSex", "LabRDate", "LabRefNo"}
        ''' <summary>Technician lines and the footer text.</summary>
        Public Shared ReadOnly Footer As String() = {
            "TextCt1", "TextCt2", "TextCt3", "TextLt1", "TextLt2", "TextLt3", "TxtBF"}

        Private Sub New()
        End Sub
    End Class

    ''' <summary>The standard result layout (preview).</summary>
    Public Class RptActive
        Inherits ReportClass

        Private ReadOnly pageHeader, sec1, groupHeader, sec2, sec4, sec5 As Section

        Public Sub New()
            pageHeader = AddSection("PageHeaderSection1", "Text1")
            sec1 = AddSection("Section1", ResultReportNames.Header)
            groupHeader = AddSection("GroupHeaderSection1")
            sec2 = AddSection("Section2", "TEXT6")
            sec4 = AddSection("Section4", "LabSDate")
            sec5 = AddSection("Section5", ResultReportNames.Footer)
        End Sub

        Public ReadOnly Property PageHeaderSection1 As Section
            Get
                Return pageHeader
            End Get
        End Property

        Public ReadOnly Property Section1 As Section
            Get
                Return sec1
            End Get
        End Property

        Public ReadOnly Property GroupHeaderSection1 As Section
            Get
                Return groupHeader
            End Get
        End Property

        Public ReadOnly Property Section2 As Section
            Get
                Return sec2
            End Get
        End Property

        Public ReadOnly Property Section4 As Section
            Get
                Return sec4
            End Get
        End Property

        Public ReadOnly Property Section5 As Section
            Get
                Return sec5
            End Get
        End Property
    End Class

    ''' <summary>The economy result layout: lab header and patient fields only.</summary>
    Public Class RptECoActive
        Inherits ReportClass

        Private ReadOnly sec1 As Section

        Public Sub New()
            sec1 = AddSection("Section1", ResultReportNames.Header)
        End Sub

        Public ReadOnly Property Section1 As Section
            Get
                Return sec1
            End Get
        End Property
    End Class

    ''' <summary>The result layout exported to PDF for upload.</summary>
    Public Class RptPdfActive
        Inherits ReportClass

        Private ReadOnly sec1, sec2, sec5 As Section

        Public Sub New()
            sec1 = AddSection("Section1", ResultReportNames.Header)
            sec2 = AddSection("Section2", "TEXT6")
            sec5 = AddSection("Section5", ResultReportNames.Footer)
        End Sub

        Public ReadOnly Property Section1 As Section
            Get
                Return sec1
            End Get
        End Property

        Public ReadOnly Property Section2 As Section
            Get
                Return sec2
            End Get
        End Property

        Public ReadOnly Property Section5 As Section
            Get
                Return sec5
            End Get
        End Property
    End Class

End Namespace
