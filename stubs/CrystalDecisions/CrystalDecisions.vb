' Stand-in for Crystal Reports (CrystalDecisions engine and viewer), a report renderer that can't be had here.
' Only the members this program calls. It draws no layout: Load only checks that the .rpt file is there
' (the shipped .rpt files are blank), the viewer shows the rows of the report's data source and of its
' subreports as they came from the ADODB recordsets, one page per LinhasPorPagina lines, and Export()
' writes those same rows as plain text to DiskFileName in place of the PDF or Excel file. PrintReport
' prints the same pages through System.Drawing.Printing; with no printer installed it says so.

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
        Public Const LinhasPorPagina As Integer = 50

        Public ReadOnly Property ExportOptions As New CrystalDecisions.Shared.ExportOptions
        Public ReadOnly Property FormatEngine As FormatEngine
        Public ReadOnly Property Subreports As Subreports

        Friend Nome As String = ""
        Friend Carregado As Boolean
        Private colunas As String()
        Private linhas As List(Of Object())

        Public Sub New()
            FormatEngine = New FormatEngine(Me)
            Subreports = New Subreports(Me)
        End Sub

        Public Sub Load(ByVal filename As String)
            ' A missing file raises FileNotFoundException here, whereas Crystal Reports raises its
            ' LoadSaveReportException when a report fails to load.
            If Not IO.File.Exists(filename) Then Throw New IO.FileNotFoundException("Load report failed: " & filename, filename)
            Nome = IO.Path.GetFileName(filename.Replace("\", "/"))
            Carregado = True
        End Sub

        ' Lê as linhas do recordset da posição atual até o fim, como um cursor só de avanço
        Public Sub SetDataSource(ByVal dataSource As Object)
            Dim rs As ADODB.Recordset = CType(dataSource, ADODB.Recordset)
            If rs Is Nothing Then Throw New ArgumentNullException("dataSource")
            ReDim colunas(rs.Fields.Count - 1)
            For i = 0 To colunas.Length - 1
                colunas(i) = rs.Fields(i).Name
            Next
            linhas = New List(Of Object())
            While Not rs.EOF
                Dim valores(colunas.Length - 1) As Object
                For i = 0 To colunas.Length - 1
                    valores(i) = rs.Fields(i).Value
                Next
                linhas.Add(valores)
                rs.MoveNext()
            End While
        End Sub

        ' As linhas do relatório e dos subrelatórios: nome, cabeçalho das colunas e uma linha por registro
        Friend Function Texto() As List(Of String)
            If Not Carregado Then Throw New InvalidOperationException("Load report failed: no report loaded.")
            Dim saida As New List(Of String)
            Secao(saida)
            For Each s In Subreports.Lista
                s.Secao(saida)
            Next
            Return saida
        End Function

        Private Sub Secao(ByVal saida As List(Of String))
            saida.Add("[" & Nome & "]")
            If linhas Is Nothing Then
                saida.Add("")
                Return
            End If
            Dim celulas As New List(Of String()) From {colunas}
            For Each l In linhas
                celulas.Add(l.Select(Function(v) Celula(v)).ToArray())
            Next
            Dim larguras = Enumerable.Range(0, colunas.Length).Select(Function(i) celulas.Max(Function(c) c(i).Length)).ToArray()
            For Each c In celulas
                saida.Add(String.Join("  ", c.Select(Function(v, i) v.PadRight(larguras(i)))).TrimEnd())
            Next
            saida.Add("")
        End Sub

        Private Shared Function Celula(ByVal valor As Object) As String
            If TypeOf valor Is Byte() Then Return "(" & CType(valor, Byte()).Length & " bytes)"
            Return Convert.ToString(valor).Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

        Friend Function Paginas() As List(Of List(Of String))
            Dim todas = Texto()
            Dim saida As New List(Of List(Of String))
            For i = 0 To Math.Max(todas.Count - 1, 0) Step LinhasPorPagina
                saida.Add(todas.Skip(i).Take(LinhasPorPagina).ToList())
            Next
            Return saida
        End Function

        Public Sub Export()
            Dim destino = TryCast(ExportOptions.DestinationOptions, CrystalDecisions.Shared.DiskFileDestinationOptions)
            If ExportOptions.ExportDestinationType <> CrystalDecisions.Shared.ExportDestinationType.DiskFile OrElse destino Is Nothing OrElse String.IsNullOrEmpty(destino.DiskFileName) Then
                Throw New InvalidOperationException("Invalid export options.")
            End If
            IO.File.WriteAllLines(destino.DiskFileName, Texto(), Text.Encoding.UTF8)
        End Sub
    End Class

    Public Class Subreports
        Private ReadOnly pai As ReportDocument
        Friend ReadOnly Lista As New List(Of ReportDocument)

        Friend Sub New(ByVal pPai As ReportDocument)
            pai = pPai
        End Sub

        ' O subrelatório com esse nome, criado no primeiro acesso (os .rpt não dizem quais existem)
        Default Public ReadOnly Property Item(ByVal name As String) As ReportDocument
            Get
                If Not pai.Carregado Then Throw New InvalidOperationException("Load report failed: no report loaded.")
                Dim s = Lista.FirstOrDefault(Function(r) r.Nome = name)
                If s Is Nothing Then
                    s = New ReportDocument With {.Nome = name, .Carregado = True}
                    Lista.Add(s)
                End If
                Return s
            End Get
        End Property
    End Class

    Public Class FormatEngine
        Private ReadOnly documento As ReportDocument

        Friend Sub New(ByVal pDocumento As ReportDocument)
            documento = pDocumento
        End Sub

        ''' <summary>
        ''' reqContext is ignored and the count comes from the text pages of LinhasPorPagina lines.
        ''' Crystal Reports counts the pages of the formatted layout.
        ''' </summary>
        Public Function GetLastPageNumber(ByVal reqContext As CrystalDecisions.Shared.ReportPageRequestContext) As Integer
            Return documento.Paginas().Count
        End Function
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    ' Controls(0) é o painel da página, cujo primeiro filho é o TabControl com a aba do relatório
    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' These viewer options are only stored and change nothing in the view. In the Crystal
        ''' viewer they toggle the toolbar buttons, the group tree and drill-down, and
        ''' SelectionFormula filters the records.
        ''' </summary>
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

        Private Const TamanhoFonte As Single = 9
        Private ReadOnly abas As New System.Windows.Forms.TabControl With {.Dock = System.Windows.Forms.DockStyle.Fill}
        ' RichTextBox: no Mono um TextBox multilinha refaz a própria altura a cada troca de fonte e deixa de ocupar a aba
        Private ReadOnly texto As New System.Windows.Forms.RichTextBox With {.Dock = System.Windows.Forms.DockStyle.Fill, .ReadOnly = True, .WordWrap = False, .ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Both, .Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, TamanhoFonte)}
        Private fonte As Object
        Private paginas As New List(Of List(Of String))
        Private pagina As Integer = 1
        Private nivelZoom As Integer = 100

        Public Sub New()
            Dim painel As New System.Windows.Forms.Panel With {.Dock = System.Windows.Forms.DockStyle.Fill}
            Dim aba As New System.Windows.Forms.TabPage("Main Report")
            aba.Controls.Add(texto)
            AddHandler texto.SizeChanged, Sub() Ajustar()
            abas.TabPages.Add(aba)
            painel.Controls.Add(abas)
            Controls.Add(painel)
        End Sub

        Public Property ReportSource As Object
            Get
                Return fonte
            End Get
            Set(ByVal value As Object)
                fonte = value
                ' Any source other than a ReportDocument gives an empty view, whereas the Crystal
                ' viewer also accepts a report file path given as a string.
                Dim documento = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                paginas = If(documento Is Nothing, New List(Of List(Of String)), documento.Paginas())
                pagina = 1
                Mostrar()
            End Set
        End Property

        ' 1 = largura da página, 2 = página inteira, outro valor = percentual
        Public Sub Zoom(ByVal zoomLevel As Integer)
            nivelZoom = zoomLevel
            Mostrar()
        End Sub

        Public Sub ShowFirstPage()
            pagina = 1
            Mostrar()
        End Sub

        Public Sub ShowPreviousPage()
            pagina = Math.Max(pagina - 1, 1)
            Mostrar()
        End Sub

        Public Sub ShowNextPage()
            pagina = Math.Min(pagina + 1, Math.Max(paginas.Count, 1))
            Mostrar()
        End Sub

        Public Sub ShowLastPage()
            pagina = Math.Max(paginas.Count, 1)
            Mostrar()
        End Sub

        Public Function GetCurrentPageNumber() As Integer
            Return pagina
        End Function

        Private Sub Mostrar()
            texto.Text = String.Join(vbCrLf, PaginaAtual())
            Ajustar()
        End Sub

        Private Function PaginaAtual() As List(Of String)
            Return If(paginas.Count = 0, New List(Of String), paginas(pagina - 1))
        End Function

        ' O tamanho da fonte segue o zoom; largura da página e página inteira se ajustam ao tamanho da área
        Private Sub Ajustar()
            Dim linhas = PaginaAtual()
            Dim tamanho As Single = TamanhoFonte * nivelZoom / 100
            If nivelZoom = 1 Or nivelZoom = 2 Then
                Dim base As New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, TamanhoFonte)
                Dim maisLonga = linhas.DefaultIfEmpty("").OrderByDescending(Function(l) l.Length).First()
                Dim escala = texto.ClientSize.Width / System.Windows.Forms.TextRenderer.MeasureText(maisLonga & " ", base).Width
                If nivelZoom = 2 Then escala = Math.Min(escala, texto.ClientSize.Height / (base.Height * Math.Max(linhas.Count, 1)))
                tamanho = TamanhoFonte * escala
            End If
            texto.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, Math.Max(Math.Min(tamanho, 200), 2))
        End Sub

        Public Sub PrintReport()
            If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
                System.Windows.Forms.MessageBox.Show("Nenhuma impressora instalada.", "Imprimir", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                Return
            End If
            Dim proxima As Integer = 0
            Using documento As New System.Drawing.Printing.PrintDocument, dialogo As New System.Windows.Forms.PrintDialog With {.Document = documento}
                AddHandler documento.PrintPage, Sub(s, e)
                                                    e.Graphics.DrawString(String.Join(vbCrLf, paginas(proxima)), New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, TamanhoFonte), System.Drawing.Brushes.Black, e.MarginBounds.Location)
                                                    proxima += 1
                                                    e.HasMorePages = proxima < paginas.Count
                                                End Sub
                If paginas.Count > 0 AndAlso dialogo.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then documento.Print()
            End Using
        End Sub
    End Class
End Namespace
