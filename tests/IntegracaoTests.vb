' Menu Integração: lançamento e estorno na contabilidade e no financeiro (bancos stand-in de stubs/databases).
Public Class IntegracaoTests

    ' Cliente 1 e fatura 1 de 03/2026 (NF 123, emitida em 02/04/2026) com duas parcelas; a 1ª paga em 10/04/2026.
    Private Function Preparar() As frmPrincipal
        Dim principal = Entrar()
        Responder(MsgBoxResult.Ok)
        ' The client carries an accounting account and a generation cost center. The financial
        ' export test later expects this same cost center on the receivable rows.
        modDatabase.Executar("INSERT INTO `clientes` (`id`, `nome`, `cnpj`, `conta_contabil`, `centro_custo_geracao`) VALUES (?, ?, ?, ?, ?)", True, 1, "Cliente Teste", "11.111.111/0001-11", "112.01.1.1.01.00.001", "01.02.03.4.5")
        ' Taxes of 170, 6.5 and 30 over a total of 1000 drive the expected sums. The accounting
        ' posting totals 1000 + 170 + 6.5 + 30 = 1206.5, and the financial payables total 170 +
        ' 6.5 + 30 = 206.5.
        modDatabase.Executar("INSERT INTO `faturas` (`id_fatura`, `id_nfe`, `id_cliente`, `mes_fatura`, `ano_fatura`, `data_emissao`, `valor_icms`, `valor_pis`, `valor_cofins`, `valor_total`, `geracao_propria`, `fornecimento`) " &
                 "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", True, 1, 123, 1, 3, 2026, #4/2/2026#, 170, 6.5, 30, 1000, 1, 1)
        ' Fourteen parameters fill two rows of seven, in order. Installment 1 is paid in full with
        ' its own account code, and installment 2 has no payment date and zero paid, so receipt
        ' analyses list a single item.
        modDatabase.Executar("INSERT INTO `parcelas` (`id_fatura`, `id_parcela`, `valor_parcela`, `data_vencimento`, `data_pagamento`, `valor_pago`, `conta_contabil`) VALUES (?, ?, ?, ?, ?, ?, ?), (?, ?, ?, ?, ?, ?, ?)", True,
                 1, 1, 500, #4/15/2026#, #4/10/2026#, 500, "111.02.1.1.01.00.001", 1, 2, 500, #5/15/2026#, Nothing, 0, Nothing)
        Return principal
    End Function

    ''' <summary>
    ''' Runs a parameterized query, fails the test if Consultar reports failure, and returns the
    ''' first column of the current row as a raw Object. Callers convert it with CDec or compare it
    ''' with a Long literal.
    ''' </summary>
    Private Function Valor(ByVal sql As String, ByVal ParamArray parametros() As Object) As Object
        Dim rs As New ADODB.Recordset
        Assert.True(Consultar(sql, rs, parametros))
        Return rs.Fields(0).Value
    End Function

    ' Sub - Analisar
    ' Description - Nas quatro telas: escolhe o tipo e o período (faturamento: competência 03/2026;
    '               recebimento: de inicio a 30/04/2026) e clica em Analisar
    Private Sub Analisar(ByVal frm As Form, ByVal porFaturamento As Boolean, Optional ByVal inicio As Date = #4/1/2026#)
        ' Find searches nested containers, and indexing (0) throws when a control name is absent,
        ' so a renamed control fails the test at once.
        Dim controle = Function(nome As String) frm.Controls.Find(nome, True)(0)
        If porFaturamento Then
            CType(controle("rbFaturamento"), RadioButton).Checked = True
            CType(controle("dtpCompetencia"), DateTimePicker).Value = #3/1/2026#
        Else
            CType(controle("rbArrecadacao"), RadioButton).Checked = True
            CType(controle("dtInicial"), DateTimePicker).Value = inicio
            CType(controle("dtFinal"), DateTimePicker).Value = #4/30/2026#
        End If
        ' The button is reached by item name on the ToolStrip because the form arrives typed only
        ' as Form.
        CType(controle("ToolStrip1"), ToolStrip).Items("btAnalise").PerformClick()
    End Sub

    <Fact>
    Public Sub ContabilidadeLancamentoPostaFaturaERecebimentoQueSaemDaLista()
        Preparar().MenuLancamento.PerformClick()
        Dim frm = Aberta(Of frmIntegracaoContabilidadeLancto)()
        With frm
            Analisar(frm, True)
            ' One item: the competence's invoice, not yet exported.
            Assert.Equal(1, .listLanctos.Items.Count)
            .btExportar.PerformClick()
            ' The F entries of period 202603 for the invoice must add up to 1206.5, which is the
            ' total plus the three taxes.
            Assert.Equal(1206.5D, CDec(Valor("SELECT SUM(`VALOR`) FROM `db_contabilidade`.`ctb_lancamentos` WHERE `TIPO` = 'F' AND `PERIODO` = 202603 AND `ID_FATURA` = 1")))
            Assert.Equal("611.01.1.1.01.00.001", Valor("SELECT `CONTA_CREDITO` FROM `db_contabilidade`.`ctb_lancamentos` WHERE `HISTORICO` = 'RECEITA DE VENDA DE ENERGIA ELÉTRICA CONF. NF 123 À Cliente Teste'"))
            ' Export must stamp data_exportacao_contabil on the invoice.
            Assert.NotNull(Valor("SELECT `data_exportacao_contabil` FROM `faturas` WHERE `id_fatura` = 1"))

            ' Receipt mode lists only the paid installment, since the unpaid one has no payment
            ' date.
            Analisar(frm, False)
            Assert.Equal(1, .listLanctos.Items.Count)
            .btExportar.PerformClick()
            ' The receipt entry lands in period 202604, the payment month, and debits the
            ' installment's own account for 500.
            Assert.Equal("111.02.1.1.01.00.001", Valor("SELECT `CONTA_DEBITO` FROM `db_contabilidade`.`ctb_lancamentos` WHERE `TIPO` = 'R' AND `PERIODO` = 202604 AND `VALOR` = 500 AND `HISTORICO` = 'RECEBIMENTO NF 123 DE Cliente Teste'"))

            ' Analysing again in either mode after export lists nothing, which raises the
            ' no-entries message asserted below.
            Analisar(frm, False)
            Assert.Equal(0, .listLanctos.Items.Count)
            Analisar(frm, True)
            Assert.Equal(0, .listLanctos.Items.Count)
        End With
        Assert.Contains("Não existem lançamentos no período informado!", Mensagens)
    End Sub

    <Fact>
    Public Sub ContabilidadeEstornoApagaOsLancamentosQueVoltamParaLancar()
        Dim principal = Preparar()
        ' And, unlike AndAlso, runs both postings even if the first returns False, so both entries
        ' exist before the assert is checked.
        Assert.True(LancarFatura(1) And LancarRecebimento(1, 1, 1))
        principal.MenuEstorno.PerformClick()
        Dim estorno = Aberta(Of frmIntegracaoContabilidadeEstorno)()
        With estorno
            Analisar(estorno, True)
            Assert.Equal(1, .listLanctos.Items.Count)
            ' Each reversal is followed by an analysis in the other mode, and each mode lists its
            ' one posted item.
            .btEstornar.PerformClick()
            Analisar(estorno, False)
            Assert.Equal(1, .listLanctos.Items.Count)
            .btEstornar.PerformClick()
        End With
        ' Both reversals together must leave the entries table empty.
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `db_contabilidade`.`ctb_lancamentos`"))

        ' Reversed items must be offered again for posting, in both modes.
        principal.MenuLancamento.PerformClick()
        Dim lancto = Aberta(Of frmIntegracaoContabilidadeLancto)()
        With lancto
            Analisar(lancto, True)
            Assert.Equal(1, .listLanctos.Items.Count)
            Analisar(lancto, False)
            Assert.Equal(1, .listLanctos.Items.Count)
        End With
    End Sub

    <Fact>
    Public Sub FinanceiroLancamentoExportaContasEBaixa()
        Preparar().MenuEsgfLancto.PerformClick()
        Dim lancto = Aberta(Of frmIntegracaoFinanceiroLancto)()
        With lancto
            Analisar(lancto, True)
            .btExportar.PerformClick()
            ' The receivable carries the 1000 total under the client's generation cost center. The
            ' payable carries the 206.5 of taxes under cost center 00.00.00.0.0, due on the last
            ' day of the competence month.
            Assert.Equal(1000D, CDec(Valor("SELECT SUM(`valor`) FROM `db_financeiro`.`contas_receber` WHERE `id_fatura` = 1 AND `centro_custo` = '01.02.03.4.5'")))
            Assert.Equal(206.5D, CDec(Valor("SELECT SUM(`valor`) FROM `db_financeiro`.`contas_pagar` WHERE `id_fatura` = 1 AND `centro_custo` = '00.00.00.0.0' AND `data_vencimento` = '2026-03-31'")))

            ' Receipt mode lists installment 1, and exporting it records the 500 paid and the
            ' payment date on the receivable.
            Analisar(lancto, False)
            Assert.Equal(1, .listLanctos.Items.Count)
            .btExportar.PerformClick()
            Assert.Equal(500D, CDec(Valor("SELECT `valor_pago` FROM `db_financeiro`.`contas_receber` WHERE `id_fatura` = 1 AND `id_parcela` = 1 AND `data_pagamento` = '2026-04-10'")))
            ' After export, the invoice is no longer offered.
            Analisar(lancto, True)
            Assert.Equal(0, .listLanctos.Items.Count)
        End With
    End Sub

    <Fact>
    Public Sub FinanceiroEstornoDesfazBaixaEApagaContas()
        Dim principal = Preparar()
        ' Both exports run, since And evaluates both calls. The UPDATE then sets
        ' data_exportacao_financeiro on the invoice and installment 1 in one multi-table statement
        ' joined on id_fatura.
        Assert.True(ExportarFaturamentoFinanceiro(1) And ExportarBaixaFinanceiro(1, 1))
        modDatabase.Executar("UPDATE `faturas` `f`, `parcelas` `p` SET `f`.`data_exportacao_financeiro` = ?, `p`.`data_exportacao_financeiro` = ? WHERE `p`.`id_fatura` = `f`.`id_fatura` AND `p`.`id_parcela` = ?", True, Today, Today, 1)
        principal.MenuEsgfEstorno.PerformClick()
        Dim estorno = Aberta(Of frmIntegracaoFinanceiroEstorno)()
        With estorno
            ' The baixa is reversed first. The check below shows no receivable keeps a payment
            ' date before the invoice itself is reversed.
            Analisar(estorno, False)
            .btEstornar.PerformClick()
            Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `db_financeiro`.`contas_receber` WHERE `data_pagamento` IS NOT NULL"))
            Analisar(estorno, True)
            Assert.Equal(1, .listLanctos.Items.Count)
            .btEstornar.PerformClick()
        End With
        ' Reversing the invoice must delete every receivable and payable and clear the invoice's
        ' export stamp.
        Assert.Equal(0L, Valor("SELECT (SELECT COUNT(*) FROM `db_financeiro`.`contas_receber`) + (SELECT COUNT(*) FROM `db_financeiro`.`contas_pagar`)"))
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `faturas` WHERE `data_exportacao_financeiro` IS NOT NULL"))
    End Sub

    <Fact>
    Public Sub LoteFechadoRecusaLancamentoEEstornoComMensagem()
        Dim principal = Preparar()
        Assert.True(LancarRecebimento(1, 1, 1))
        ' Closed lots ('S') for faturamento in 202603 and recebimento in 202604 block both the
        ' posting screen and the reversal screen.
        modDatabase.Executar("INSERT INTO `db_contabilidade`.`ctb_lotes` (`PERIODO`, `TIPO`, `FECHADO`) VALUES (?, ?, 'S'), (?, ?, 'S')", True, 202603, "F", 202604, "R")

        principal.MenuLancamento.PerformClick()
        Dim lancto = Aberta(Of frmIntegracaoContabilidadeLancto)()
        With lancto
            Analisar(lancto, True)
            ' The closed faturamento lot disables export and shows the message asserted below.
            Assert.False(.btExportar.Enabled)
        End With
        Assert.Contains("O lote de faturamento de 03/2026 está fechado na contabilidade e não pode ser alterado!", Mensagens)

        ' O período de 01/02 a 30/04 verifica também o último mês (abril).
        principal.MenuEstorno.PerformClick()
        Dim estorno = Aberta(Of frmIntegracaoContabilidadeEstorno)()
        With estorno
            Analisar(estorno, False, #2/1/2026#)
            Assert.Equal(1, .listLanctos.Items.Count)
            ' The receipt is still listed, but reversal is disabled because its lot is closed.
            Assert.False(.btEstornar.Enabled)
        End With
        Assert.Contains("O lote de recebimento de 04/2026 está fechado na contabilidade e não pode ser alterado!", Mensagens)
    End Sub
End Class
