' Integração do faturamento com os bancos de outros sistemas no mesmo servidor MySQL: a contabilidade
' (configuração contab.bancoDados) e o financeiro (integracao.financeiro.databaseName). Cada linha
' gravada lá leva a fatura / parcela de origem, para que o estorno apague exatamente ela.
Module modIntegracao

    ' Function - VerificaLote
    ' Description - Indica se o lote contábil de cada período (AAAAMM) e tipo ainda pode ser alterado;
    '               se não puder, mostra o motivo
    ' Params - periodos    - períodos no formato AAAAMM
    '          faturamento - True: lote de faturamento / False: lote de recebimento
    '          criarLote   - cria como aberto o lote que ainda não existe (lançamento)
    Public Function VerificaLote(ByVal periodos As Integer(), ByVal faturamento As Boolean, ByVal criarLote As Boolean) As Boolean
        Dim rs As New Recordset
        Dim tipo As String = IIf(faturamento, "F", "R")
        Dim lote As String = ""

        For Each periodo As Integer In periodos
            lote = "O lote de " & IIf(faturamento, "faturamento", "recebimento") & " de " & Format(periodo Mod 100, "00") & "/" & periodo \ 100
            If Not Consultar("SELECT `FECHADO` FROM `" & getConfig("contab.bancoDados") & "`.`ctb_lotes` WHERE `PERIODO` = ? AND `TIPO` = ? ", rs, periodo, tipo) Then
                MsgBox(lote & " não pôde ser verificado no banco de dados da contabilidade (" & getConfig("contab.bancoDados") & ")!", MsgBoxStyle.Exclamation)
                Return False
            End If
            If rs.RecordCount = 0 Then
                If criarLote Then
                    If Not Executar("INSERT INTO `" & getConfig("contab.bancoDados") & "`.`ctb_lotes` (`PERIODO`, `TIPO`, `FECHADO`) VALUES (?, ?, 'N') ", True, periodo, tipo) Then Return False
                End If
            ElseIf rs.Fields("FECHADO").Value = "S" Then
                MsgBox(lote & " está fechado na contabilidade e não pode ser alterado!", MsgBoxStyle.Exclamation)
                Return False
            End If
        Next
        Return True
    End Function

    ' Function - LancarContabil
    ' Description - Grava um lançamento (débito e crédito) no lote do período e tipo
    Private Function LancarContabil(ByVal periodo As Integer, ByVal tipo As String, ByVal data As Date, ByVal debito As Object, ByVal credito As Object, ByVal valor As Decimal, ByVal historico As String, ByVal idFatura As Integer, ByVal idParcela As Integer, ByVal idSubParcela As Integer) As Boolean
        Return Executar("INSERT INTO `" & getConfig("contab.bancoDados") & "`.`ctb_lancamentos` " & _
                        "(`PERIODO`, `TIPO`, `DATA`, `CONTA_DEBITO`, `CONTA_CREDITO`, `VALOR`, `HISTORICO`, `ID_FATURA`, `ID_PARCELA`, `ID_SUB_PARCELA`) " & _
                        "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?) ", True, periodo, tipo, data, debito, credito, valor, historico, idFatura, idParcela, idSubParcela)
    End Function

    ' Function - Historico
    ' Description - Texto do histórico configurado, com [id_nfe] e [nome] preenchidos
    Private Function Historico(ByVal parametro As String, ByVal idNfe As Object, ByVal nome As Object) As String
        Return Replace(Replace(getConfig(parametro), "[id_nfe]", idNfe.ToString), "[nome]", nome.ToString)
    End Function

    ' Function - LancarFatura
    ' Description - Contabiliza a fatura (receita e ICMS, PIS e COFINS) e grava a data de exportação contábil
    Public Function LancarFatura(ByVal idFatura As Integer) As Boolean
        Dim rs As New Recordset
        If Not Consultar("SELECT `f`.*, `c`.`nome`, `c`.`conta_contabil` FROM `faturas` `f`, `clientes` `c` WHERE `c`.`id` = `f`.`id_cliente` AND `f`.`id_fatura` = ? ", rs, idFatura) OrElse rs.RecordCount = 0 Then Return False

        Dim periodo As Integer = rs.Fields("ano_fatura").Value * 100 + rs.Fields("mes_fatura").Value
        Dim data As Date = DateSerial(rs.Fields("ano_fatura").Value, rs.Fields("mes_fatura").Value + 1, 0)
        If getConfig("contab.contabilizarFaturasPelaDataDeEmissao") = "S" Then data = rs.Fields("data_emissao").Value

        ' Contas: sufixo 1 para consumidor final (fornecimento), 2 para comercializador; as receitas
        ' 1 a 4 combinam geração própria / comercialização com esses destinos.
        Dim destino As Integer = IIf(rs.Fields("fornecimento").Value = 1, 1, 2)
        Dim receita As Integer = IIf(rs.Fields("geracao_propria").Value = 1, 1, 2) + (destino - 1) * 2
        Dim idNfe As Object = rs.Fields("id_nfe").Value, nome As Object = rs.Fields("nome").Value

        If Not LancarContabil(periodo, "F", data, rs.Fields("conta_contabil").Value, getConfig("contab.conta.fat.c.receita" & receita), rs.Fields("valor_total").Value, Historico("contab.historico.fat.receita", idNfe, nome), idFatura, 0, 0) Then Return False
        For Each imposto As String In New String() {"icms", "pis", "cofins"}
            If rs.Fields("valor_" & imposto).Value > 0 Then
                If Not LancarContabil(periodo, "F", data, getConfig("contab.conta.fat.d." & imposto & destino), getConfig("contab.conta.fat.c." & imposto & destino), rs.Fields("valor_" & imposto).Value, Historico("contab.historico.fat." & imposto, idNfe, nome), idFatura, 0, 0) Then Return False
            End If
        Next

        Return Executar("UPDATE `faturas` SET `data_exportacao_contabil` = ? WHERE `id_fatura` = ? ", True, Today, idFatura)
    End Function

    ' Sub - EstornarFatura
    ' Description - Apaga os lançamentos contábeis da fatura e limpa a data de exportação contábil
    Public Sub EstornarFatura(ByVal idFatura As Integer)
        If Executar("DELETE FROM `" & getConfig("contab.bancoDados") & "`.`ctb_lancamentos` WHERE `TIPO` = 'F' AND `ID_FATURA` = ? ", True, idFatura) Then
            Executar("UPDATE `faturas` SET `data_exportacao_contabil` = NULL WHERE `id_fatura` = ? ", True, idFatura)
        End If
    End Sub

    ' Function - LancarRecebimento
    ' Description - Contabiliza o recebimento da parcela (débito na conta do banco, crédito na do cliente)
    '               e grava a data de exportação contábil da parcela
    Public Function LancarRecebimento(ByVal idFatura As Integer, ByVal idParcela As Integer, ByVal idSubParcela As Integer) As Boolean
        Dim rs As New Recordset
        If Not Consultar("SELECT `p`.`data_pagamento`, `p`.`valor_pago`, `p`.`conta_contabil` AS `conta_banco`, `c`.`conta_contabil`, `c`.`nome`, `f`.`id_nfe` " & _
                         "FROM `parcelas` `p`, `faturas` `f`, `clientes` `c` " & _
                         "WHERE `f`.`id_fatura` = `p`.`id_fatura` AND `c`.`id` = `f`.`id_cliente` " & _
                         "AND `p`.`id_fatura` = ? AND `p`.`id_parcela` = ? AND `p`.`id_sub_parcela` = ? ", rs, idFatura, idParcela, idSubParcela) OrElse rs.RecordCount = 0 Then Return False

        Dim data As Date = rs.Fields("data_pagamento").Value
        If Not LancarContabil(CInt(Format(data, "yyyyMM")), "R", data, rs.Fields("conta_banco").Value, rs.Fields("conta_contabil").Value, rs.Fields("valor_pago").Value, Historico("contab.historico.arrec.recebimento", rs.Fields("id_nfe").Value, rs.Fields("nome").Value), idFatura, idParcela, idSubParcela) Then Return False

        Return Executar("UPDATE `parcelas` SET `data_exportacao_contabil` = ? WHERE `id_fatura` = ? AND `id_parcela` = ? AND `id_sub_parcela` = ? ", True, Today, idFatura, idParcela, idSubParcela)
    End Function

    ' Sub - EstornarRecebimento
    ' Description - Apaga o lançamento contábil do recebimento da parcela e limpa a data de exportação contábil
    Public Sub EstornarRecebimento(ByVal idFatura As Integer, ByVal idParcela As Integer, ByVal idSubParcela As Integer)
        If Executar("DELETE FROM `" & getConfig("contab.bancoDados") & "`.`ctb_lancamentos` WHERE `TIPO` = 'R' AND `ID_FATURA` = ? AND `ID_PARCELA` = ? AND `ID_SUB_PARCELA` = ? ", True, idFatura, idParcela, idSubParcela) Then
            Executar("UPDATE `parcelas` SET `data_exportacao_contabil` = NULL WHERE `id_fatura` = ? AND `id_parcela` = ? AND `id_sub_parcela` = ? ", True, idFatura, idParcela, idSubParcela)
        End If
    End Sub

    ' Function - ExportarFaturamentoFinanceiro
    ' Description - Grava no financeiro uma conta a receber por parcela da fatura e as contas a pagar
    '               de ICMS, PIS e COFINS (fornecedor, dia de vencimento no mês seguinte e centro de custo configurados)
    Public Function ExportarFaturamentoFinanceiro(ByVal idFatura As Integer) As Boolean
        Dim banco As String = getConfig("integracao.financeiro.databaseName")
        Dim rs As New Recordset

        If Not Executar("INSERT INTO `" & banco & "`.`contas_receber` (`cnpj_cliente`, `centro_custo`, `documento`, `data_emissao`, `data_vencimento`, `valor`, `id_fatura`, `id_parcela`) " & _
                        "SELECT `c`.`cnpj`, IF(`f`.`geracao_propria` = 1, `c`.`centro_custo_geracao`, `c`.`centro_custo_comercializacao`), `f`.`id_nfe`, `f`.`data_emissao`, `p`.`data_vencimento`, `p`.`valor_parcela`, `p`.`id_fatura`, `p`.`id_parcela` " & _
                        "FROM `faturas` `f`, `clientes` `c`, `parcelas` `p` " & _
                        "WHERE `c`.`id` = `f`.`id_cliente` AND `p`.`id_fatura` = `f`.`id_fatura` AND `f`.`id_fatura` = ? ", True, idFatura) Then Return False

        If Not Consultar("SELECT * FROM `faturas` WHERE `id_fatura` = ? ", rs, idFatura) OrElse rs.RecordCount = 0 Then Return False
        Dim origem As String = IIf(rs.Fields("geracao_propria").Value = 1, "geracao", "comercializacao")
        For Each imposto As String In New String() {"icms", "pis", "cofins"}
            If rs.Fields("valor_" & imposto).Value > 0 Then
                If Not Executar("INSERT INTO `" & banco & "`.`contas_pagar` (`id_fornecedor`, `centro_custo`, `documento`, `historico`, `data_emissao`, `data_vencimento`, `valor`, `id_fatura`) VALUES (?, ?, ?, ?, ?, ?, ?, ?) ", True, _
                                Val(getConfig("integracao.financeiro.fornecedor." & imposto)), _
                                FormatCentroCusto(Replace(getConfig("integracao.financeiro.centroCusto." & imposto & "." & origem), ".", "")), _
                                rs.Fields("id_nfe").Value, UCase(imposto) & " NF " & rs.Fields("id_nfe").Value.ToString, rs.Fields("data_emissao").Value, _
                                DateSerial(rs.Fields("ano_fatura").Value, rs.Fields("mes_fatura").Value + 1, Val(getConfig("integracao.financeiro.diaVencimento." & imposto))), _
                                rs.Fields("valor_" & imposto).Value, idFatura) Then Return False
            End If
        Next
        Return True
    End Function

    ' Function - EstornarContasReceber
    ' Description - Apaga as contas a receber que a exportação da fatura gravou no financeiro
    Public Function EstornarContasReceber(ByVal idFatura As Integer) As Boolean
        Return Executar("DELETE FROM `" & getConfig("integracao.financeiro.databaseName") & "`.`contas_receber` WHERE `id_fatura` = ? ", True, idFatura)
    End Function

    ' Function - EstornarContasPagar
    ' Description - Apaga as contas a pagar de ICMS, PIS e COFINS que a exportação da fatura gravou no financeiro
    Public Function EstornarContasPagar(ByVal idFatura As Integer) As Boolean
        Return Executar("DELETE FROM `" & getConfig("integracao.financeiro.databaseName") & "`.`contas_pagar` WHERE `id_fatura` = ? ", True, idFatura)
    End Function

    ' Function - ExportarBaixaFinanceiro
    ' Description - Baixa no financeiro a conta a receber da parcela com o pagamento gravado nela
    Public Function ExportarBaixaFinanceiro(ByVal idFatura As Integer, ByVal idParcela As Integer) As Boolean
        Dim banco As String = getConfig("integracao.financeiro.databaseName")
        Dim rs As New Recordset
        If Not Consultar("SELECT `id` FROM `" & banco & "`.`contas_receber` WHERE `id_fatura` = ? AND `id_parcela` = ? ", rs, idFatura, idParcela) OrElse rs.RecordCount = 0 Then Return False
        Return Executar("UPDATE `" & banco & "`.`contas_receber` `r`, `parcelas` `p` SET `r`.`data_pagamento` = `p`.`data_pagamento`, `r`.`valor_pago` = `p`.`valor_pago` " & _
                        "WHERE `p`.`id_fatura` = `r`.`id_fatura` AND `p`.`id_parcela` = `r`.`id_parcela` AND `r`.`id_fatura` = ? AND `r`.`id_parcela` = ? ", True, idFatura, idParcela)
    End Function

    ' Function - EstornarRecebimento
    ' Description - Desfaz no financeiro a baixa da conta a receber da parcela
    Public Function EstornarRecebimento(ByVal idFatura As Integer, ByVal idParcela As Integer) As Boolean
        Return Executar("UPDATE `" & getConfig("integracao.financeiro.databaseName") & "`.`contas_receber` SET `data_pagamento` = NULL, `valor_pago` = 0 WHERE `id_fatura` = ? AND `id_parcela` = ? ", True, idFatura, idParcela)
    End Function

End Module
