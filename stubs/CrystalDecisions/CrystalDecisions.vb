' ESQUELETO - a completar (issue dos relatórios)
Namespace CrystalDecisions.Shared
    Public Enum ExportDestinationType
        DiskFile
    End Enum
    Public Enum ExportFormatType
        Excel
        PortableDocFormat
    End Enum
    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class
    Public Class ExcelFormatOptions
    End Class
    Public Class PdfRtfWordFormatOptions
    End Class
    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class
    Public Class ReportPageRequestContext
    End Class
End Namespace

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportDocument
        Public ReadOnly Property ExportOptions As New CrystalDecisions.Shared.ExportOptions
        Public ReadOnly Property FormatEngine As New FormatEngine
        Public ReadOnly Property Subreports As New Subreports
        Public Sub Load(ByVal filename As String)
        End Sub
        Public Sub SetDataSource(ByVal dataSource As Object)
        End Sub
        Public Sub Export()
        End Sub
    End Class
    Public Class Subreports
        Default Public ReadOnly Property Item(ByVal name As String) As ReportDocument
            Get
                Return New ReportDocument
            End Get
        End Property
    End Class
    Public Class FormatEngine
        Public Function GetLastPageNumber(ByVal reqContext As CrystalDecisions.Shared.ReportPageRequestContext) As Integer
            Return 1
        End Function
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property DisplayToolbar As Boolean
        Public Property EnableDrillDown As Boolean
        Public Property SelectionFormula As String
        Public Property ShowCloseButton As Boolean
        Public Property ShowExportButton As Boolean
        Public Property ShowGotoPageButton As Boolean
        Public Property ShowGroupTreeButton As Boolean
        Public Property ShowPageNavigateButtons As Boolean
        Public Property ShowPrintButton As Boolean
        Public Property ShowRefreshButton As Boolean
        Public Property ShowTextSearchButton As Boolean
        Public Property ShowZoomButton As Boolean
        Public Property ViewTimeSelectionFormula As String
        Public Property ReportSource As Object
        Public Sub Zoom(ByVal zoomLevel As Integer)
        End Sub
        Public Sub ShowFirstPage()
        End Sub
        Public Sub ShowPreviousPage()
        End Sub
        Public Sub ShowNextPage()
        End Sub
        Public Sub ShowLastPage()
        End Sub
        Public Function GetCurrentPageNumber() As Integer
            Return 1
        End Function
        Public Sub PrintReport()
        End Sub
    End Class
End Namespace
