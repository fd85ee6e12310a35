' Testes das faturas: Gerar Faturas (com os itens, a localização e o cancelamento), Gerar Arquivo
' da NF-e, Baixar Faturas e Cancelar Baixas, pelos menus da janela principal.
Public Class FaturasTests

    ' Cliente de SP (fora do estado da empresa, GO) que recolhe ICMS, com retenção 1, e o banco 001
    Private Shared Sub NovoCliente()
        ' Inserts the client row that the tests later reach as client code "1". Its `uf` of SP is
        ' paired with the `aliquota.icms.sp` setting of 12, which is the rate behind the ICMS
        ' figures asserted below.
        modDatabase.Executar("INSERT INTO `clientes` (`nome`, `cnpj`, `ie`, `contrato`, `endereco`, `numero`, `complemento`, `bairro`, `cep`, `municipio`, `cod_municipio`, `uf`, `retencao`, `icms`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", True,
                             "Cliente Teste Ltda", "22.333.444/0001-55", "123456", "CT-01", "Rua A", "10", "", "Centro", "01000-000", "São Paulo", 3550308, "SP", 1, 1)
        setConfig("aliquota.icms.sp", "12")
        ' Inserts the bank "001" that the payment tests look up with LocalizarBanco. Its
        ' `final_conta_contabil` of '00.001' is the value later expected in
        ' `parcelas`.`conta_contabil`.
        modDatabase.Executar("INSERT INTO `bancos` (`id`, `nome`, `agencia`, `conta`, `digito`, `final_conta_contabil`) VALUES ('001', 'Banco do Brasil', '1234', '5678', '9', '00.001')", True)
    End Sub

    ' Abre Gerar Faturas, escolhe o cliente como a pesquisa faria e inclui um item
    Private Shared Function NovaFatura(ByVal principal As frmPrincipal, ByVal quantidade As String, ByVal valorUnitario As String) As frmCadastroFaturas
        principal.MenuFaturas_GerarFaturas.PerformClick()
        Dim frm = Aberta(Of frmCadastroFaturas)()
        ' Late-bound call by name, passing the code "1" of the client inserted by NovoCliente. It
        ' only finds that client when NovoCliente ran first in the same test.
        CallByName(frm, "LocalizarCliente", CallType.Method, "1")
        IncluirItem(frm, quantidade, valorUnitario)
        Return frm
    End Function

    Private Shared Sub IncluirItem(ByVal frm As frmCadastroFaturas, ByVal quantidade As String, ByVal valorUnitario As String)
        frm.btAddItemFatura.PerformClick()
        Dim item = Aberta(Of frmAddItemFatura)()
        ' FindString returns the index of the first entry that begins with the prefix. If no entry
        ' matches, it returns -1, and the combo is left with no selection.
        item.cmbCfop.SelectedIndex = item.cmbCfop.FindString("6251 - ")
        item.txtDescricao.Text = "Energia [NrContrato]"
        item.txtQuantidade.Text = quantidade
        item.txtValorUnitario.Text = valorUnitario
        item.btOk.PerformClick()
    End Sub

    ' Primeiro campo da primeira linha da consulta (Nothing sem linhas)
    Private Shared Function Valor(ByVal sql As String, ByVal ParamArray parametros() As Object) As Object
        Dim rs As New ADODB.Recordset
        ' OrElse keeps RecordCount from being read when Consultar fails. A failed query and an
        ' empty result both give Nothing.
        If Not modDatabase.Consultar(sql, rs, parametros) OrElse rs.RecordCount = 0 Then Return Nothing
        Return rs.Fields(0).Value
    End Function

    Private Shared Sub DuploClique(ByVal lista As ListView, ByVal indice As Integer)
        lista.Items(indice).Selected = True
        ' OnDoubleClick is protected, so it is invoked through reflection on Control. The
        ' ListView's DoubleClick handlers then run on the item selected just before.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista, {EventArgs.Empty})
    End Sub

    ' Fatura de 100 x 10,00 (mais ICMS) do mês corrente gravada pela tela, com três parcelas
    Private Shared Sub FaturaGravada(ByVal principal As frmPrincipal)
        ' With 100 x 10,00 the item totals 1000,00. Grossed up for the 12% ICMS this gives 1000 /
        ' 0,88 = 1136,36, which the later tests split into parcels or check as a single parcel.
        Dim frm = NovaFatura(principal, "100", "10")
        frm.botaoSalvar.PerformClick()
        frm.Close()
    End Sub

    <Fact>
    Public Sub GerarFaturaComItensCalculoSalvarLocalizarECancelar()
        Dim principal = Entrar()
        Responder(MsgBoxResult.Yes)
        NovoCliente()
        Dim frm = NovaFatura(principal, "100", "10")
        ' A February competence is why `mes_fatura` = 2 is checked after saving and why the due
        ' dates fall in March and April.
        frm.dtpCompetencia.Value = New Date(2011, 2, 1)
        ' 100 x 10,00 = 1000,00, and 1000 / (1 - 0,12) = 1136,36. The ICMS on that amount is
        ' 136,36.
        Assert.Equal("136,36", frm.lvComposicao.Items(0).SubItems(1).Text)

        ' altera o item (duplo clique), inclui um desconto e o remove
        DuploClique(frm.lvComposicao, 0)
        Dim item = Aberta(Of frmAddItemFatura)()
        Assert.Equal("100", item.txtQuantidade.Text)
        Assert.StartsWith("6251 - ", item.cmbCfop.Text)
        ' Doubling the quantity to 200 gives 2000,00, so the recalculated totals below are 2000 /
        ' 0,88 = 2272,73 and ICMS 272,73.
        item.txtQuantidade.Text = "200"
        item.btOk.PerformClick()
        frm.btAddItemFatura.PerformClick()
        item = Aberta(Of frmAddItemFatura)()
        item.cmbCfop.SelectedIndex = item.cmbCfop.FindString("6000 - ")
        item.btOk.PerformClick()
        Assert.Contains("Por favor, selecione um CFOP válido.", Mensagens)
        item.Close()
        ' A negative unit price adds a discount line at row 1. Removing it brings the composition
        ' back to the single energy item.
        IncluirItem(frm, "1", "-100")
        Assert.Equal("-100,00", frm.lvComposicao.Items(1).SubItems(2).Text)
        frm.lvComposicao.Items(1).Selected = True
        frm.btRemItemFatura.PerformClick()
        Assert.Equal(1, frm.lvComposicao.Items.Count)

        ' ICMS de SP (12%) por dentro, retenções com IRRF de 1,2% e três parcelas (regra 2: 20, 30 e 10)
        frm.btCalcular.PerformClick()
        Assert.Equal("2.272,73", frm.txtValorTotal.Text)
        Assert.Equal("272,73", frm.txtValorIcms.Text)
        Assert.Equal("132,95", frm.lvRetencao.Items(4).SubItems(1).Text)
        ' 2272,73 / 3 = 757,576, so the first two parcels take 757,58. The last takes the
        ' remainder, 2272,73 - 1515,16 = 757,57, so the parcels add up exactly to the total.
        Assert.Equal({"20/03/2011 757,58", "30/03/2011 757,58", "10/04/2011 757,57"}, frm.lvParcelas.Items.Cast(Of ListViewItem).Select(Function(p) p.SubItems(1).Text & " " & p.SubItems(2).Text))

        frm.botaoSalvar.PerformClick()
        Assert.Contains("Nova fatura criada com sucesso!", Mensagens)
        ' The PIS and COFINS stored with the invoice are part of the WHERE clause. Any other value
        ' makes the query return no row, and Valor gives Nothing.
        Assert.Equal(2272.73D, Valor("SELECT `valor_total` FROM `faturas` WHERE `id_fatura` = 1 AND `mes_fatura` = 2 AND `valor_pis` = 13 AND `valor_cofins` = 60"))
        Assert.Equal(3L, Valor("SELECT COUNT(*) FROM `parcelas` WHERE `id_fatura` = 1 AND `data_vencimento` IN ('2011-03-20', '2011-03-30', '2011-04-10')"))

        ' F3 lista as faturas; fechar sem escolher ou escolher uma reabilita o cadastro
        frm.botaoProcurar.PerformClick()
        ' While the locator is open the invoice form is disabled. Both ways of leaving the locator
        ' must enable it again.
        Assert.False(frm.Enabled)
        Aberta(Of frmLocalizarFaturas)().botaoFechar.PerformClick()
        Assert.True(frm.Enabled)
        frm.botaoProcurar.PerformClick()
        Dim localizar = Aberta(Of frmLocalizarFaturas)()
        Assert.Equal("Cliente Teste Ltda", localizar.lvFaturas.Items(0).SubItems(3).Text)
        localizar.botaoSelecionar.PerformClick()
        Assert.True(frm.Enabled)
        Assert.Equal("001", frm.txtNumFatura.Text)
        Assert.Equal("Energia [NrContrato]", frm.lvComposicao.Items(0).Text)

        ' o motivo é obrigatório; desistir reabilita o cadastro; o motivo começa vazio a cada vez
        AoAbrir(Sub(f)
                    ' A single space is filled in as the motive, and the validation treats it as
                    ' blank. The second button passed to Clicar leaves the dialog after the
                    ' rejection.
                    CType(f, frmMotivoCancelamento).txtMotivo.Text = " "
                    Clicar(CType(f, frmMotivoCancelamento).btOk, CType(f, frmMotivoCancelamento).btCancelar)
                End Sub)
        frm.botaoCancelar.PerformClick()
        Assert.Contains("Por favor, informe o motivo do cancelamento.", Mensagens)
        Assert.True(frm.Enabled)
        Dim motivoAoAbrir As String = Nothing
        AoAbrir(Sub(f)
                    ' Captures what the dialog shows on opening. It must be empty even though the
                    ' previous attempt typed a space.
                    motivoAoAbrir = CType(f, frmMotivoCancelamento).txtMotivo.Text
                    CType(f, frmMotivoCancelamento).txtMotivo.Text = "Erro de digitação"
                    Clicar(CType(f, frmMotivoCancelamento).btOk)
                End Sub)
        frm.botaoCancelar.PerformClick()
        Assert.Contains("Fatura cancelada com sucesso!", Mensagens)
        Assert.Equal("", motivoAoAbrir)
        Assert.True(frm.Enabled)
        Assert.Equal("S", Valor("SELECT `cancelada` FROM `faturas` WHERE `id_fatura` = 1"))
        ' A cancellation of the whole invoice is recorded with `id_parcela` = 0, apart from the
        ' parcel-level cancellations of payments.
        Assert.Equal("Erro de digitação", Valor("SELECT `motivo` FROM `cancelamentos` WHERE `id_fatura` = 1 AND `id_parcela` = 0"))

        ' a fatura cancelada não é recalculada; uma fatura nova volta a ser
        frm.localizarFatura(1)
        Assert.False(frm.btCalcular.Enabled)
        frm.botaoNova.PerformClick()
        Assert.True(frm.btCalcular.Enabled)
    End Sub

    <Fact>
    Public Sub GerarArquivoDaNFeDasFaturasMarcadas()
        Dim principal = Entrar()
        Responder(MsgBoxResult.Yes)
        NovoCliente()
        modDatabase.Executar("INSERT INTO `cod_uf_municipio` (`cod_uf`, `uf`, `cod_municipio`, `nome_municipio`) VALUES (52, 'GO', 5208707, 'Goiânia'), (35, 'SP', 3550308, 'São Paulo')", True)
        ' a fatura 1, gravada pela tela com um desconto de 100,00 (e o seu ICMS) no total, fica com duas
        ' parcelas; a fatura 2 não tem parcelas
        Dim fatura = NovaFatura(principal, "100", "10")
        ' The -100,00 discount is grossed up like the item: 100 / 0,88 = 113,64. The total becomes
        ' 1136,36 - 113,64 = 1022,72.
        IncluirItem(fatura, "1", "-100")
        fatura.botaoSalvar.PerformClick()
        fatura.Close()
        ' Deleting parcel 3 leaves invoice 1 with two parcels, so the export must divide the net
        ' amount between two.
        modDatabase.Executar("DELETE FROM `parcelas` WHERE `id_fatura` = 1 AND `id_parcela` = 3", True)
        ' INSERT ... SELECT copies the month, year and issue date of invoice 1. Invoice 2 then
        ' falls in the same period and is found by the same analysis.
        modDatabase.Executar("INSERT INTO `faturas` (`id_fatura`, `id_nfe`, `id_cliente`, `mes_fatura`, `ano_fatura`, `data_emissao`, `valor_total`, `valor_icms`, `valor_pis`, `valor_cofins`, `fornecimento`) SELECT 2, 2, 1, `mes_fatura`, `ano_fatura`, `data_emissao`, 50, 0, 0, 0, 1 FROM `faturas` WHERE `id_fatura` = 1", True)
        modDatabase.Executar("INSERT INTO `faturas_itens` (`id_fatura`, `id_tipo_item`, `descricao`, `cfop`, `quantidade`, `valor_unitario`, `valor_total`, `valor_icms`) VALUES (2, 1, 'Energia', 6251, 5, 10, 50, 0)", True)
        Dim pasta = IO.Path.Combine(IO.Path.GetTempPath(), "nfe_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(pasta)

        principal.MenuFaturasGerarNFe.PerformClick()
        Dim frm = Aberta(Of frmExportarNFe)()
        frm.btAnalisar.PerformClick()
        ' Both invoices, with and without parcels, come back checked after Analisar.
        Assert.Equal(2, frm.lvFaturas.CheckedItems.Count)
        frm.txtCaminhoTxt.Text = pasta
        frm.chkExportarParcelas.Checked = True
        frm.chkExibirParcelasDanfe.Checked = True
        frm.botaoExportar.PerformClick()
        Assert.Contains("Arquivo exportado com sucesso!", Mensagens)

        Dim linhas = IO.File.ReadAllLines(IO.Directory.GetFiles(pasta).Single())
        ' The header line carries the count of invoices exported, here the two checked ones.
        Assert.Equal("NOTAFISCAL|2|", linhas(0))
        Assert.StartsWith("B|52||Venda de Energia Eletrica|1|55|1|1|", linhas(2))
        Assert.Contains(linhas, Function(l) l.StartsWith("I|1||Energia CT-01|27160000||6251|MWh|100.0000|10.0000|1000.00|"))
        Assert.Contains(linhas, Function(l) l.StartsWith("N05|0|30|5|||1136.36|12.00|136.36|"))
        ' líquido = total (já com o desconto) - retenções (59,83), a soma das duas parcelas
        Assert.Contains("Y02|1|1022.72|100.00|962.89|", linhas)
        ' 962,89 / 2 = 481,445, split as 481,44 and 481,45 so that both parcels add up to the net
        ' amount.
        Assert.Equal({"481.44", "481.45"}, linhas.Where(Function(l) l.StartsWith("Y07|Fatura 001/")).Select(Function(l) l.Split("|"c)(3)))
        ' The export folder is remembered in the current user's registry. The value name ends with
        ' the database name from its sixth character on, with its first letter in upper case.
        Assert.Equal(pasta, My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Contoso Ltda\" & nomeSistema, "CaminhoNFe" & firstToUpper(Mid(mySqlDataBase, 6)), ""))
    End Sub

    <Fact>
    Public Sub BaixarParcelasComESemRetencao()
        Dim principal = Entrar()
        Responder(MsgBoxResult.Yes)
        NovoCliente()
        FaturaGravada(principal)

        principal.MenuFaturasBaixaManual.PerformClick()
        Dim frm = Aberta(Of frmBaixarFatura)()
        ' Controls.Find with searchAllChildren True looks through nested containers. The first
        ' control matching the name is taken.
        Dim lista = CType(frm.Controls.Find("listFaturas", True)(0), ListView)
        ' The thread culture is saved here and restored in Finally, so the en-US switch made for
        ' the second pass cannot leak into later code on this thread.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Try
            For Each comRetencao In {True, False}
                ' a baixa sem retenção numa estação com ponto decimal: os valores vão ao banco na mesma escala
                If Not comRetencao Then Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                CallByName(frm, "LocalizarCliente", CallType.Method, "1")
                frm.chkRetencao.Checked = comRetencao
                frm.btAnalisar.PerformClick()
                lista.Items(0).Checked = True
                CallByName(frm, "LocalizarBanco", CallType.Method, "001")
                frm.btBaixar.PerformClick()
            Next
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
        ' One "Processo concluído!" per pass of the loop, with and without retention.
        Assert.Equal(2, Mensagens.Where(Function(m) m = "Processo concluído!").Count)

        ' parcela A (378,79) com retenção de 22,16; parcela B sem retenção
        Assert.Equal(356.63D, Valor("SELECT `valor_pago` FROM `parcelas` WHERE `id_fatura` = 1 AND `id_parcela` = 1 AND `valor_retido` = 22.16 AND `id_banco` = '001' AND `conta_contabil` = '00.001'"))
        Assert.Equal(378.79D, CDec(Valor("SELECT `valor_pago` FROM `parcelas` WHERE `id_fatura` = 1 AND `id_parcela` = 2 AND `valor_retido` = 0 AND NOT ISNULL(`data_pagamento`)")))
        Assert.Equal(22.16D, Valor("SELECT SUM(`valor`) FROM `impostos` WHERE `id_fatura` = 1 AND `id_parcela` = 1"))
        ' COUNT(*) comes back as a 64-bit integer. The expected value is written as a Long so that
        ' Assert.Equal compares values of the same type.
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `impostos` WHERE `id_parcela` = 2"))

        ' depois da baixa, o cliente agora sem retenção (código digitado sem Enter) não herda a classe anterior
        modDatabase.Executar("UPDATE `clientes` SET `retencao` = 0 WHERE `id` = 1", True)
        ' The code is only typed, without Enter. The retention shown must still come from the
        ' updated client, which now has none.
        frm.txtCodigoCliente.Text = "1"
        frm.btAnalisar.PerformClick()
        lista.Items(0).Checked = True
        Assert.Equal("0,00", frm.txtTotalRetencao.Text)

        ' classe 2 (órgãos da União): o IRRF é gravado com a alíquota irrf_uniao; o banco digitado sem Enter é conferido
        modDatabase.Executar("UPDATE `clientes` SET `retencao` = 2 WHERE `id` = 1", True)
        CallByName(frm, "LocalizarCliente", CallType.Method, "1")
        frm.btAnalisar.PerformClick()
        lista.Items(0).Checked = True
        ' A bank code that does not exist, typed without Enter, must block the payment with the
        ' required-field message.
        frm.txtCodigoBanco.Text = "999"
        frm.btBaixar.PerformClick()
        Assert.Equal("Campo Código Banco é obrigatório!", Mensagens.Last())
        frm.txtCodigoBanco.Text = "001"
        frm.btBaixar.PerformClick()
        ' Parcel 3, the one still open, is paid here. Its IRRF row must carry a rate of 4,8.
        Assert.Equal(4.8D, CDec(Valor("SELECT `percentual` FROM `impostos` WHERE `id_parcela` = 3 AND `descricao` = 'IRRF'")))
        Assert.Equal("00.001", Valor("SELECT `conta_contabil` FROM `parcelas` WHERE `id_parcela` = 3"))
    End Sub

    <Fact>
    Public Sub CancelarBaixaDeUmaParcelaPaga()
        Dim principal = Entrar()
        Responder(MsgBoxResult.Yes)
        NovoCliente()
        FaturaGravada(principal)
        ' Marks parcel 1 as paid directly in the database, with the same net and retained amounts
        ' that a real payment produces.
        modDatabase.Executar("UPDATE `parcelas` SET `data_pagamento` = '2026-12-10', `valor_pago` = 356.63, `valor_retido` = 22.16, `id_banco` = '001' WHERE `id_fatura` = 1 AND `id_parcela` = 1", True)
        modDatabase.Executar("INSERT INTO `impostos` (`id_fatura`, `id_parcela`, `id_cliente`, `descricao`, `valor`) VALUES (1, 1, 1, 'COFINS', 11.36)", True)

        principal.MenuFaturasCancelamentoDeBaixas.PerformClick()
        Dim frm = Aberta(Of frmCancelarBaixas)()
        frm.txtCodigoCliente.Text = "abc" ' código com letras: nenhum cliente, os campos são limpos
        ' Sends Enter to the code box. A code with letters matches no client, and the box is
        ' cleared.
        CadastrosTests.Disparar(frm.txtCodigoCliente, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        Assert.Equal("", frm.txtCodigoCliente.Text)
        CallByName(frm, "LocalizarCliente", CallType.Method, "1")
        frm.btLocalizar.PerformClick()
        Assert.Equal(1, frm.listFaturas.Items.Count)
        frm.listFaturas.Items(0).Checked = True
        ' Checking the parcel shows its paid amount, not the parcel value, as the total to be
        ' reversed.
        Assert.Equal("356,63", frm.txtValorTotal.Text)
        frm.txtMotivo.Text = "Pagamento em duplicidade"
        frm.btCancelarBaixar.PerformClick()

        ' After the reversal no parcel keeps a payment date or a paid amount, and the tax rows of
        ' the payment are gone. The old payment data survives only in `cancelamentos`.
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `parcelas` WHERE NOT ISNULL(`data_pagamento`) OR `valor_pago` <> 0"))
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `impostos`"))
        Assert.Equal(356.63D, Valor("SELECT `valor_pago` FROM `cancelamentos` WHERE `id_fatura` = 1 AND `id_parcela` = 1 AND `data_pagamento` = '2026-12-10' AND `id_banco` = '001' AND `motivo` = 'Pagamento em duplicidade'"))
    End Sub

    <Fact>
    Public Sub FaturaComParcelaPagaNaoPodeSerAlteradaNemCancelada()
        Dim principal = Entrar()
        Responder(MsgBoxResult.Yes)
        NovoCliente()
        FaturaGravada(principal)
        ' Any paid amount on one parcel is enough to lock the whole invoice against changes and
        ' cancellation.
        modDatabase.Executar("UPDATE `parcelas` SET `valor_pago` = 100 WHERE `id_fatura` = 1 AND `id_parcela` = 1", True)

        principal.MenuFaturas_GerarFaturas.PerformClick()
        Dim frm = Aberta(Of frmCadastroFaturas)()
        frm.localizarFatura(1)
        frm.txtNFe.Text = "99"
        frm.botaoSalvar.PerformClick()
        frm.botaoCancelar.PerformClick()

        Assert.Contains(Mensagens, Function(m) m.StartsWith("A fatura não pode sofrer alterações") And m.Contains("* Uma ou mais parcelas já foram quitadas."))
        Assert.Contains(Mensagens, Function(m) m.StartsWith("A fatura não pode ser cancelada"))
        Assert.Equal("N", Valor("SELECT `cancelada` FROM `faturas` WHERE `id_fatura` = 1 AND `id_nfe` = 1"))
    End Sub

    <Fact>
    Public Sub SalvarSemClienteSemItemOuComErroNaGravacaoNaoGravaNada()
        Dim principal = Entrar()
        Responder(MsgBoxResult.Yes)
        NovoCliente()
        FaturaGravada(principal)

        principal.MenuFaturas_GerarFaturas.PerformClick()
        Dim frm = Aberta(Of frmCadastroFaturas)()
        frm.botaoSalvar.PerformClick()
        Assert.Contains("Por favor, selecione um cliente.", Mensagens)
        CallByName(frm, "LocalizarCliente", CallType.Method, "1")
        frm.botaoSalvar.PerformClick()
        Assert.Contains("Por favor, inclua ao menos um item na fatura.", Mensagens)
        ' sem o número da NF-e a gravação da fatura falha: os itens da fatura 1 ficam como estão
        IncluirItem(frm, "5", "1")
        ' An empty NF-e number makes the database command fail. The asserts below show that
        ' nothing of this attempt was kept, and that the items of invoice 1 were not touched.
        frm.txtNFe.Text = ""
        frm.botaoSalvar.PerformClick()
        Assert.StartsWith("Erro ao executar o comando:", Mensagens.Last())

        ' Still one invoice, its item quantity still 100, and still the three original parcels.
        Assert.Equal(1L, Valor("SELECT COUNT(*) FROM `faturas`"))
        Assert.Equal(100D, CDec(Valor("SELECT `quantidade` FROM `faturas_itens` WHERE `id_fatura` = 1")))
        Assert.Equal(3L, Valor("SELECT COUNT(*) FROM `parcelas`"))
    End Sub

    <Fact>
    Public Sub LocalizarFaturaDeJaneiroDepoisDeUmaDeDezembroMantemACompetencia()
        Dim principal = Entrar()
        NovoCliente()
        ' A December invoice followed by a January one. Loading them in that order must not keep
        ' the earlier month or year in the competence picker.
        modDatabase.Executar("INSERT INTO `faturas` (`id_fatura`, `id_nfe`, `id_cliente`, `mes_fatura`, `ano_fatura`, `data_emissao`) VALUES (1, 1, 1, 12, 2026, '2026-12-01'), (2, 2, 1, 1, 2026, '2026-01-05')", True)

        principal.MenuFaturas_GerarFaturas.PerformClick()
        Dim frm = Aberta(Of frmCadastroFaturas)()
        frm.localizarFatura(1)
        frm.localizarFatura(2)
        Assert.Equal(New Date(2026, 1, 1), frm.dtpCompetencia.Value.Date)
        frm.botaoNova.PerformClick()
        ' Nova resets the competence to the first day of the current month.
        Assert.Equal(DateSerial(Now.Year, Now.Month, 1), frm.dtpCompetencia.Value.Date)
    End Sub

    <Fact>
    Public Sub ParcelaUnicaMarcadaDepoisDoCalculoGravaUmaParcelaComOTotal()
        Dim principal = Entrar()
        Responder(MsgBoxResult.Yes)
        NovoCliente()
        Dim frm = NovaFatura(principal, "100", "10")
        frm.chkParcelaUnica.Checked = True
        frm.botaoSalvar.PerformClick()

        ' regra 2 de vencimento: parcela única no dia 15 do mês seguinte à competência
        Assert.Equal(1136.36D, Valor("SELECT `valor_parcela` FROM `parcelas` WHERE `id_fatura` = 1 AND `id_parcela` = 1 AND `data_vencimento` = ?", DateSerial(Now.Year, Now.Month + 1, 15)))
        Assert.Equal(1L, Valor("SELECT COUNT(*) FROM `parcelas`"))
    End Sub

End Class
