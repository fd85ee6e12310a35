' Stand-in for the GemBox.Spreadsheet library (not served): only the members frmImportacaoClientes calls.
' The reading of the .xlsx is handed on to ExcelDataReader 3.6.0; the cells are kept as it returns them.
Public Enum XlsxOptions
    None
End Enum

Public Class SpreadsheetInfo
    ' Sub - SetLicense
    ' Description - Recebe a chave como o chamador a passa; nada a decifra nem a verifica
    Public Shared Sub SetLicense(ByVal serialKey As String)
    End Sub
End Class

Public Class ExcelFile
    Public ReadOnly Property Worksheets As New List(Of ExcelWorksheet)

    ' Sub - LoadXlsx
    ' Description - Lê todas as planilhas do arquivo, linha a linha
    Public Sub LoadXlsx(ByVal fileName As String, ByVal options As XlsxOptions)
        Worksheets.Clear()
        Using stream As IO.Stream = IO.File.Open(fileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            Using reader As IExcelDataReader = ExcelReaderFactory.CreateOpenXmlReader(stream)
                Do
                    Dim planilha As New ExcelWorksheet
                    While reader.Read()
                        Dim linha(reader.FieldCount - 1) As Object
                        For coluna = 0 To reader.FieldCount - 1
                            linha(coluna) = reader.GetValue(coluna)
                        Next
                        planilha.Linhas.Add(linha)
                    End While
                    Worksheets.Add(planilha)
                Loop While reader.NextResult()
            End Using
        End Using
    End Sub
End Class

Public Class ExcelWorksheet
    Friend ReadOnly Linhas As New List(Of Object())

    ' Property - Cells
    ' Description - A célula da linha e coluna (base 0); além dos dados, uma célula sem valor
    Public ReadOnly Property Cells(ByVal row As Integer, ByVal column As Integer) As ExcelCell
        Get
            If row < Linhas.Count AndAlso column < Linhas(row).Length Then Return New ExcelCell With {.Value = Linhas(row)(column)}
            Return New ExcelCell
        End Get
    End Property
End Class

Public Class ExcelCell
    Public Property Value As Object
End Class
