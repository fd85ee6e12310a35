''' <summary>
''' Opens each report through the main menu or its filter form, then checks one of two outcomes: a
''' refusal message with no viewer open, or the text of the page shown in frmRelatorio. Fatura seeds
''' a client, an invoice, one item and one installment per call, so each test builds its own small
''' data set. Relatorio reads the page text by walking the viewer's controls, and SemRelatorio pairs
''' the expected message with the absence of a viewer. Most tests try an empty period first, calling
''' Responder before the click, then reuse the same form with a matching period.
''' </summary>
Public Class RelatoriosTests

    ' Cliente (se ainda não existe) e fatura do mês com um item de tipo 1 e uma parcela, paga quando há data de pagamento
    Private Shared Sub Fatura(ByVal idFatura As Integer, ByVal idCliente As Integer, ByVal mes As Date, ByVal valor As Decimal, Optional ByVal pagamento As Object = Nothing, Optional ByVal cancelada As String = "N")
        ' INSERT IGNORE lets several invoices share one client, because a repeated id keeps the
        ' first row. The CNPJ ends with the id, so client 2 gets 11.111.111/0001-02.
        modDatabase.Executar("INSERT IGNORE INTO `clientes` (`id`, `nome`, `cnpj`) VALUES (?, ?, ?)", True, idCliente, "Cliente " & idCliente, "11.111.111/0001-0" & idCliente)
        modDatabase.Executar("INSERT INTO `faturas` (`id_fatura`, `id_cliente`, `mes_fatura`, `ano_fatura`, `data_emissao`, `valor_total`, `cancelada`) VALUES (?, ?, ?, ?, ?, ?, ?)", True, idFatura, idCliente, mes.Month, mes.Year, mes, valor, cancelada)
        modDatabase.Executar("INSERT INTO `faturas_itens` (`id_fatura`, `id_tipo_item`, `quantidade`, `valor_unitario`, `valor_total`) VALUES (?, 1, 1, ?, ?)", True, idFatura, valor, valor)
        ' The installment falls due nine days after the invoice date. valor_pago is the whole
        ' value when a payment date is given and 0 otherwise.
        modDatabase.Executar("INSERT INTO `parcelas` (`id_fatura`, `id_parcela`, `valor_parcela`, `data_vencimento`, `data_criacao`, `data_pagamento`, `valor_pago`) VALUES (?, 1, ?, ?, ?, ?, ?)", True, idFatura, valor, mes.AddDays(9), mes, pagamento, If(pagamento Is Nothing, 0D, valor))
    End Sub

    ' O texto da página mostrada no visualizador aberto (Nothing se nenhum relatório abriu)
    Private Shared Function Relatorio() As String
        Dim frm = Aberta(Of frmRelatorio)()
        If frm Is Nothing Then Return Nothing
        ' The viewer's first child holds a TabControl, and the first control on its first page
        ' carries the page text.
        Return CType(frm.crViewer.Controls(0).Controls(0), TabControl).TabPages(0).Controls(0).Text
    End Function

    Private Shared Sub SemRelatorio(ByVal mensagem As String)
        Assert.Contains(mensagem, Mensagens)
        Assert.Null(Aberta(Of frmRelatorio)())
    End Sub

    <Fact>
    Public Sub ImprimirFaturasDoMesComValorPorExtensoEContaBancaria()
        Dim principal = Entrar()
        ' A bank with conta_padrao 1, whose account number 98765 must appear on the printed
        ' invoice.
        modDatabase.Executar("INSERT INTO `bancos` (`id`, `nome`, `conta_padrao`, `agencia`, `conta`, `digito`) VALUES ('001', 'Banco Teste', 1, '3210', '98765', '4')", True)
        Fatura(1, 1, #3/1/2026#, 1500D)
        principal.MenuFaturasImprimirFaturas.PerformClick()
        Dim frm = Aberta(Of frmImpressaoFaturas)()
        frm.dtpCompetencia.Value = #12/1/2025#
        frm.dtpCompetencia.Value = #1/1/2025# ' o seletor passou do mês 12 para o 1 sem mudar o ano: o ano avança
        Assert.Equal(#1/1/2026#, frm.dtpCompetencia.Value)
        Responder(MsgBoxResult.Ok)
        ' The competence now selected has no invoice, so no viewer opens.
        frm.botaoImprimir.PerformClick()
        SemRelatorio("Não existem faturas no período informado!")

        frm.dtpCompetencia.Value = #3/1/2026#
        frm.botaoImprimir.PerformClick()
        Dim texto = Relatorio()
        Assert.Contains("Cliente 1", texto)
        ' 1500 must appear written out in words, and ToUpper makes the check independent of case.
        Assert.Contains("UM MIL E QUINHENTOS REAIS", texto.ToUpper())
        Assert.Contains("98765", texto)
        Assert.Contains("Geradora Demonstração Ltda", texto)
    End Sub

    <Fact>
    Public Sub FaturasEmAbertoNaPosicaoSemAsPagas()
        Dim principal = Entrar()
        ' Invoice 1 stays unpaid and invoice 2 is paid mid-month. The reports tell them apart by
        ' their values, 1357 and 8642.
        Fatura(1, 1, #3/1/2026#, 1357D)
        Fatura(2, 1, #3/1/2026#, 8642D, #3/15/2026#)
        principal.MenuRelatoriosFaturasEmAberto.PerformClick()
        Dim frm = Aberta(Of frmListagemFaturasEmAberto)()
        frm.txtCodigoCliente.Text = "abc" ' código com letras: nenhum cliente, os campos são limpos
        ' OnLostFocus is fired by name, as when the field loses focus.
        CadastrosTests.Disparar(frm.txtCodigoCliente, "OnLostFocus", EventArgs.Empty)
        Assert.Equal("", frm.txtCodigoCliente.Text)
        ' The position date comes before both invoices, so nothing is open yet.
        frm.dtpPosicao.Value = #2/1/2026#
        Responder(MsgBoxResult.Ok)
        frm.botaoImprimir.PerformClick()
        SemRelatorio("Não foram encontradas faturas de acordo com seus critérios de busca!")

        ' At the later position, only the unpaid invoice is open.
        frm.dtpPosicao.Value = #4/1/2026#
        frm.botaoImprimir.PerformClick()
        Dim texto = Relatorio()
        Assert.Contains("1357", texto)
        Assert.DoesNotContain("8642", texto)
    End Sub

    <Fact>
    Public Sub FaturasPagasNoPeriodo()
        Dim principal = Entrar()
        Fatura(1, 1, #3/1/2026#, 1357D)
        Fatura(2, 1, #3/1/2026#, 8642D, #3/15/2026#)
        principal.MenuRelatoriosFaturasPagas.PerformClick()
        Dim frm = Aberta(Of frmListagemFaturasPagas)()
        frm.txtCodigoCliente.Text = "abc"
        CadastrosTests.Disparar(frm.txtCodigoCliente, "OnLostFocus", EventArgs.Empty)
        Assert.Equal("", frm.txtCodigoCliente.Text)
        ' No payment falls in this range.
        frm.dtpDataIni.Value = #1/1/2026#
        frm.dtpDataFim.Value = #1/31/2026#
        Responder(MsgBoxResult.Ok)
        frm.btImprimir.PerformClick()
        SemRelatorio("Não foram encontradas faturas de acordo com seus critérios de busca!")

        frm.dtpDataIni.Value = #3/1/2026#
        frm.dtpDataFim.Value = #3/31/2026#
        frm.btImprimir.PerformClick()
        Dim texto = Relatorio()
        Assert.Contains("8642", texto)
        Assert.DoesNotContain("1357", texto)
        ' The window title writes the period with dashes.
        Assert.Equal("Listagem de Faturas Pagas - Período de 01-03-2026 a 31-03-2026", Aberta(Of frmRelatorio)().Text)

        ' pelo mês de faturamento, o título e o cabeçalho dizem a competência, não as datas de pagamento
        Aberta(Of frmRelatorio)().Close()
        frm.rbPorCompetencia.Checked = True
        frm.dtpCompetencia.Value = #3/1/2026#
        frm.btImprimir.PerformClick()
        ' By competence, the window title uses a dash and the page header uses a slash for the
        ' same month.
        Assert.Equal("Listagem de Faturas Pagas - Competência 03-2026", Aberta(Of frmRelatorio)().Text)
        Assert.Contains("Listagem de Faturas Pagas - Competência 03/2026", Relatorio())
    End Sub

    <Fact>
    Public Sub FaturasCanceladasDoClienteComDataUsuarioEMotivo()
        Dim principal = Entrar()
        Fatura(1, 1, #3/1/2026#, 1357D, cancelada:="S")
        Fatura(2, 2, #3/1/2026#, 8642D, cancelada:="S")
        Fatura(3, 2, #3/1/2026#, 4321D)
        ' Invoice 3 is not cancelled and its row has installment 1. Only invoice 2 of client 2 is
        ' expected in the report.
        modDatabase.Executar("INSERT INTO `cancelamentos` (`id_fatura`, `id_parcela`, `id_cliente`, `id_usuario`, `data_cancelamento`, `motivo`) VALUES (?, 0, ?, 1, ?, ?), (?, 0, ?, 1, ?, ?), (?, 1, ?, 1, ?, ?)", True,
                 1, 1, #3/20/2026#, "Cliente errado", 2, 2, #3/20/2026#, "Emitida em duplicidade", 3, 2, #3/20/2026#, "Baixa estornada")
        principal.MenuRelatoriosFaturasCanceladas.PerformClick()
        Dim frm = Aberta(Of frmListagemFaturasCanceladas)()
        ' CallByName runs LocalizarCliente late-bound with the code passed as a string, which
        ' fills in the client's name.
        CallByName(frm, "LocalizarCliente", CallType.Method, "2")
        Assert.Equal("Cliente 2", frm.txtNomeCliente.Text)
        ' All the cancellations are dated in March, so April is empty.
        frm.dtpDataIni.Value = #4/1/2026#
        frm.dtpDataFim.Value = #4/30/2026#
        Responder(MsgBoxResult.Ok)
        frm.btImprimir.PerformClick()
        SemRelatorio("Não foram encontradas faturas de acordo com seus critérios de busca!")

        ' Only the start moves back. The end stays at the end of April, so the range covers the
        ' cancellation date.
        frm.dtpDataIni.Value = #3/1/2026#
        frm.btImprimir.PerformClick()
        Dim texto = Relatorio()
        Assert.Contains("Emitida em duplicidade", texto)
        ' User id 1 is shown by its login.
        Assert.Contains("admin", texto)
        Assert.DoesNotContain("Cliente errado", texto)
        Assert.DoesNotContain("Baixa estornada", texto)
    End Sub

    <Fact>
    Public Sub FaturasPorCompetenciaDoClienteEscolhido()
        Dim principal = Entrar()
        Fatura(1, 1, #3/1/2026#, 1357D)
        Fatura(2, 2, #3/1/2026#, 8642D)
        principal.MenuRelatoriosFaturasPorCompetencia.PerformClick()
        Dim frm = Aberta(Of frmListagemFaturasPorCompetencia)()
        CallByName(frm, "LocalizarCliente", CallType.Method, "2")
        ' The first competence chosen has no invoice for client 2.
        frm.dtpCompetencia.Value = #2/1/2026#
        Responder(MsgBoxResult.Ok)
        frm.botaoImprimir.PerformClick()
        SemRelatorio("Não foram encontradas faturas de acordo com seus critérios de busca!")

        frm.dtpCompetencia.Value = #3/1/2026#
        frm.botaoImprimir.PerformClick()
        Dim texto = Relatorio()
        Assert.Contains("8642", texto)
        Assert.DoesNotContain("1357", texto)
    End Sub

    <Fact>
    Public Sub ListagemDeClientesPeloMenu()
        Dim principal = Entrar()
        Fatura(1, 1, #3/1/2026#, 1357D)
        Fatura(2, 2, #3/1/2026#, 8642D)
        ' This report opens the viewer straight from the menu, with no filter form.
        principal.MenuRelatoriosListagemDeClientes.PerformClick()
        Dim texto = Relatorio()
        Assert.Contains("Cliente 1", texto)
        Assert.Contains("11.111.111/0001-02", texto)
        Assert.Contains("Listagem de Clientes", texto)
    End Sub

    <Fact>
    Public Sub ListagemDeContasDeUsuarios()
        Dim principal = Entrar()
        principal.MenuRelatoriosListagemDeContasDeUsuários.PerformClick()
        Aberta(Of frmListagemUsuario)().btImprimir.PerformClick()
        Dim texto = Relatorio()
        Assert.Contains("Administrador", texto)
        Assert.Contains("admin", texto)
    End Sub

    <Fact>
    Public Sub SemOArquivoRptNenhumRelatorioAbre()
        Dim principal = Entrar()
        Fatura(1, 1, #3/1/2026#, 1357D)
        Dim rpt = IO.Path.Combine(My.Application.Info.DirectoryPath, "replistagemClientes.rpt")
        ' The .rpt file is renamed away and restored in Finally even if the click throws, so later
        ' tests still find it.
        IO.File.Move(rpt, rpt & ".bak")
        Try
            Responder(MsgBoxResult.Ok)
            principal.MenuRelatoriosListagemDeClientes.PerformClick()
        Finally
            IO.File.Move(rpt & ".bak", rpt)
        End Try
        SemRelatorio("Não foi possível localizar o arquivo .RPT!")
    End Sub

    <Fact>
    Public Sub VisualizadorNavegaEntreAsPaginasEAplicaOZoom()
        Dim principal = Entrar()
        ' One client per row of seq_1_to_120 fills enough pages to test navigation.
        modDatabase.Executar("INSERT INTO `clientes` (`nome`) SELECT CONCAT('Cliente ', `seq`) FROM `seq_1_to_120`", True)
        principal.MenuRelatoriosListagemDeClientes.PerformClick()
        Dim frm = Aberta(Of frmRelatorio)()
        Assert.False(frm.btAnterior.Enabled)
        frm.btUltima.PerformClick()
        ' The last page is page 3, where Next is disabled.
        Assert.Equal(3, frm.crViewer.GetCurrentPageNumber())
        Assert.False(frm.btProxima.Enabled)
        Assert.Contains("Cliente 99", Relatorio())
        frm.btAnterior.PerformClick()
        frm.btAnterior.PerformClick()
        ' Two steps back return to page 1, where First is disabled.
        Assert.Equal(1, frm.crViewer.GetCurrentPageNumber())
        Assert.False(frm.btPrimeira.Enabled)
        frm.btProxima.PerformClick()
        Assert.True(frm.btUltima.Enabled)

        Dim aba = CType(frm.crViewer.Controls(0).Controls(0), TabControl).TabPages(0)
        Dim fonte = Function() aba.Controls(0).Font.Size
        frm.cbZoom.SelectedItem = "200%"
        ' The third argument is the precision in decimal places. 200% gives 18 and 50% gives 4.5,
        ' both 9 times the zoom factor.
        Assert.Equal(18, fonte(), 1)
        frm.cbZoom.SelectedItem = "50%"
        Assert.Equal(4.5, fonte(), 1)
        ' o texto ocupa a aba inteira em qualquer zoom e tamanho da janela
        frm.cbZoom.SelectedItem = "Página Inteira"
        frm.Height += 200
        ' DoEvents lets the resize layout run before the sizes are compared.
        Application.DoEvents()
        Assert.Equal(aba.ClientSize, aba.Controls(0).Size)
    End Sub

    <Fact>
    Public Sub VisualizadorExportaPdfEExcelNoArquivoEscolhido()
        Dim principal = Entrar()
        Fatura(1, 1, #3/1/2026#, 1357D)
        principal.MenuRelatoriosListagemDeClientes.PerformClick()
        Dim frm = Aberta(Of frmRelatorio)()
        Dim pdf = IO.Path.Combine(IO.Path.GetTempPath(), "relatorio-teste.pdf")
        Dim xls = IO.Path.ChangeExtension(pdf, ".xls")
        ' File.Delete raises no error when the file is absent, and deleting first ensures the
        ' reads below see the new exports.
        IO.File.Delete(pdf)
        IO.File.Delete(xls)
        ' EscolherArquivo is called before each export click with the file that export must write.
        EscolherArquivo(pdf)
        frm.btExportarPdf.PerformClick()
        EscolherArquivo(xls)
        frm.btExportarXls.PerformClick()
        ' Both exports must report completion.
        Assert.Equal(2, Mensagens.FindAll(Function(m) m = "Exportação concluída!").Count)
        Assert.Contains("Cliente 1", IO.File.ReadAllText(pdf))
        Assert.Contains("Cliente 1", IO.File.ReadAllText(xls))
    End Sub

    <Fact>
    Public Sub ImprimirChegaAoVisualizadorSemImpressora()
        Dim principal = Entrar()
        Fatura(1, 1, #3/1/2026#, 1357D)
        principal.MenuRelatoriosListagemDeClientes.PerformClick()
        Responder(MsgBoxResult.Ok)
        ' Printing with no printer must reach the viewer and report the missing printer.
        Aberta(Of frmRelatorio)().btImprimir.PerformClick()
        Assert.Contains("Nenhuma impressora instalada.", Mensagens)
    End Sub
End Class
