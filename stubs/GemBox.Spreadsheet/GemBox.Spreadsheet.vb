' ESQUELETO - a completar (issue das ferramentas)
Public Enum XlsxOptions
    None
End Enum
Public Class SpreadsheetInfo
    Public Shared Sub SetLicense(ByVal serialKey As String)
    End Sub
End Class
Public Class ExcelFile
    Public Sub LoadXlsx(ByVal fileName As String, ByVal options As XlsxOptions)
    End Sub
    Public ReadOnly Property Worksheets As New List(Of ExcelWorksheet)
End Class
Public Class ExcelWorksheet
    Public ReadOnly Property Cells(ByVal row As Integer, ByVal column As Integer) As ExcelCell
        Get
            Return New ExcelCell
        End Get
    End Property
End Class
Public Class ExcelCell
    Public Property Value As Object
End Class
