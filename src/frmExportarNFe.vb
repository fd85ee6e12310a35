' Exports the invoices checked in the list to a pipe-delimited NF-e text file. btAnalisar_Click
' loads the chosen month's non-cancelled invoices into lvFaturas and stores each invoice id as the
' item text. botaoExportar_Click later reads those checked ids and queries the invoice, client,
' item, installment, company and bank rows. For each invoice it appends a block of lettered
' records to one string, which is written to disk in a single step. Form load restores the output
' folder from the registry and the three checkboxes from configuration, and each checkbox change
' writes its state back.
Imports System.IO
Imports System.Math

Public Class frmExportarNFe

    ''' <summary>
    ''' Builds the whole export in memory before touching the disk, so a failure while reading the
    ''' database leaves no partial file. Per invoice the record order is fixed: A, B, C, E, then one
    ''' H..S group per item, W, optional W23, X, Y, optional Y07 installments, and Z.
    ''' </summary>
    Private Sub botaoExportar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles botaoExportar.Click

        ' Verificação do caminho digitado
        If Not Directory.Exists(txtCaminhoTxt.Text) Then
            MsgBox("O caminho selecionado não existe ou não é válido." & vbNewLine & vbNewLine & "Por favor, selecione um caminho válido.", MsgBoxStyle.Exclamation)
            ' Opens the folder picker so the user can choose again, but the export still stops
            ' here and must be started again.
            btProcurarPasta.PerformClick()
            Exit Sub
        End If

        ' Verificação de faturas marcadas
        If lvFaturas.CheckedItems.Count = 0 Then
            MsgBox("Não existem faturas marcadas para exportação.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Declaração de variáveis
        Dim strSql As String
        Dim rstDados, rstDadosCliente, rstDadosItens, rstDadosParcelas, rstDadosEmpresa, rstDadosBanco As ADODB.Recordset
        Dim dblValorTotal, dblRetCofins, dblRetCsll, dblRetIrrf, dblRetPis As Double
        Dim strLinha, strInfoContribuinte As String
        Dim strLinhaParcelas, strLinhaInfAdicionais, strParcelas, strInfoDadosBancarios As String
        Dim strTextoNota, strPisCodTributacao, strCofinsCodTributacao, strCsllCodTributacao, strIrrfCodTributacao As String
        Dim strOutrasDespesas, strOutrasDespesas2, strOutrasDespesasAux As String
        Dim dblDescontos, dblParcela1, dblParcela2, dblParcela3, dblParcelaAux As Double
        Dim strBanco, strBancoAgencia, strBancoContaCorrente, strBancoDigitoContaCorrente As String

        'Iniciação de variáveis
        strLinhaParcelas = ""
        strLinhaInfAdicionais = ""
        strInfoContribuinte = ""
        rstDadosCliente = New ADODB.Recordset
        rstDadosItens = New ADODB.Recordset
        rstDadosParcelas = New ADODB.Recordset
        rstDadosEmpresa = New ADODB.Recordset
        rstDados = New ADODB.Recordset
        rstDadosBanco = New ADODB.Recordset
        strSql = ""
        strTextoNota = ""
        strParcelas = ""
        strInfoDadosBancarios = ""
        strCofinsCodTributacao = ""
        strCsllCodTributacao = ""
        strIrrfCodTributacao = ""
        strPisCodTributacao = ""
        dblRetCofins = 0
        dblRetCsll = 0
        dblRetIrrf = 0
        dblRetPis = 0
        dblParcela1 = 0
        dblParcela2 = 0
        dblParcela3 = 0
        dblParcelaAux = 0
        ' These defaults are overwritten per invoice: both strOutrasDespesas variables are reset
        ' again at the start of the item loop or in the discount block.
        strOutrasDespesas = 0
        strOutrasDespesasAux = 0
        dblDescontos = 0
        strLinha = ""
        strBanco = ""
        strBancoAgencia = ""
        strBancoContaCorrente = ""
        strBancoDigitoContaCorrente = ""
        dblValorTotal = 0

        ' Carregamento dos dados bancários
        If chkExibirDadosBancariosDanfe.Checked Then
            ' Only the first row returned from bancos is read. When the checkbox is off or the
            ' table is empty, the bank strings stay empty and the bank text is left out of the Z
            ' record.
            If Consultar("SELECT DISTINCT * FROM bancos", rstDadosBanco) Then
                If rstDadosBanco.RecordCount > 0 Then
                    strBanco = rstDadosBanco.Fields("nome").Value & " (" & rstDadosBanco.Fields("id").Value & ")"
                    strBancoAgencia = rstDadosBanco.Fields("agencia").Value
                    strBancoContaCorrente = rstDadosBanco.Fields("conta").Value
                    strBancoDigitoContaCorrente = rstDadosBanco.Fields("digito").Value
                End If
                rstDadosBanco.Close()
            End If
        End If

        ' Verificação Emitente/Destinatário
        strSql = "SELECT * FROM empresa "
        Consultar(strSql, rstDadosEmpresa)

        ' Cabeeçalho (Contatenando)
        rstDadosEmpresa.MoveLast()
        rstDadosEmpresa.MoveFirst()
        ' The header carries the number of checked invoices, counted before any of them is
        ' queried.
        strLinha &= "NOTAFISCAL|" & lvFaturas.CheckedItems.Count & "|" & vbNewLine
        For i As Integer = 0 To Me.lvFaturas.CheckedItems.Count - 1
            ' The list item text holds the invoice id put there by btAnalisar_Click, so it is
            ' placed into the SQL as a number.
            strSql = "SELECT * FROM faturas WHERE id_fatura = " & Me.lvFaturas.CheckedItems.Item(i).Text & " "
            If Consultar(strSql, rstDados) Then
                strSql = "SELECT * FROM clientes WHERE id = " & rstDados.Fields("id_cliente").Value & " "
                Consultar(strSql, rstDadosCliente)
                strSql = "SELECT * FROM faturas_itens WHERE id_fatura = " & Me.lvFaturas.CheckedItems.Item(i).Text & " "
                Consultar(strSql, rstDadosItens)
                strSql = "SELECT * FROM parcelas WHERE id_fatura = " & Me.lvFaturas.CheckedItems.Item(i).Text & " "
                Consultar(strSql, rstDadosParcelas)

                ' É substituto tributário?
                If rstDadosEmpresa.Fields("uf").Value = rstDadosCliente.Fields("uf").Value Then
                    strInfoContribuinte = ""
                Else
                    strInfoContribuinte = getConfig("empresa.cadastro.inscricaoEstadualSubstitutoTributario." & LCase(rstDadosCliente.Fields("uf").Value))
                End If

                strLinha = strLinha & "A|2.00|NFe|" & vbNewLine

                strLinha = strLinha & "B|" & getCodUf(rstDadosEmpresa.Fields("uf").Value) & "||" & "Venda de Energia Eletrica" & "|1|" & "55" & "|" & "1|" & rstDados.Fields("id_nfe").Value & "|" & Format(rstDados.Fields("data_emissao").Value, "yyyy-MM-dd") & "|||1|" & getCodMunicipio(rstDadosEmpresa.Fields("municipio").Value, rstDadosEmpresa.Fields("uf").Value) & "|1|1||1|1|3|2.0.6|" & vbNewLine

                ' Dados do Emitente
                strLinha = strLinha & "C|" & Strings.Left(removeSpecialChar(rstDadosEmpresa.Fields("nome").Value.ToString), 60) & "||" & Replace(Replace(Replace(rstDadosEmpresa.Fields("ie").Value.ToString, ".", ""), "/", ""), "-", "") & "|" & strInfoContribuinte & "|" & Replace(Replace(Replace(rstDadosEmpresa.Fields("im").Value.ToString, ".", ""), "/", ""), "-", "") & "|3513100|3|" & vbNewLine
                ' Punctuation is stripped from CNPJ and IE so only digits and letters remain in
                ' the file.
                strLinha = strLinha & "C02|" & Replace(Replace(Replace(rstDadosEmpresa.Fields("cnpj").Value, ".", ""), "/", ""), "-", "") & "|" & vbNewLine

                strLinha = strLinha & "C05|" & removeSpecialChar(rstDadosEmpresa.Fields("endereco").Value.ToString) & "|" & rstDadosEmpresa.Fields("numero").Value.ToString & "||" & removeSpecialChar(rstDadosEmpresa.Fields("bairro").Value.ToString) & "|" & rstDadosEmpresa.Fields("cod_municipio").Value.ToString & "|" & removeSpecialChar(firstToUpper(rstDadosEmpresa.Fields("municipio").Value.ToString)) & "|" & rstDadosEmpresa.Fields("uf").Value.ToString & "|" & Trim(Replace(rstDadosEmpresa.Fields("cep").Value.ToString, "-", "")) & "|1058|BRASIL|" & Replace(Replace(Replace(Replace(rstDadosEmpresa.Fields("fone").Value.ToString, "(", ""), ")", ""), "-", ""), " ", "") & "|" & vbNewLine

                ' Dados do destinatário
                strLinha = strLinha & "E|" & Strings.Left(removeSpecialChar(rstDadosCliente.Fields("nome").Value), 60) & "|" & Replace(Replace(Replace(rstDadosCliente.Fields("ie").Value, ".", ""), "/", ""), "-", "") & "||" & vbNewLine
                strLinha = strLinha & "E02|" & Replace(Replace(Replace(rstDadosCliente.Fields("cnpj").Value, ".", ""), "/", ""), "-", "") & "|" & vbNewLine
                ' A null street number becomes "s/n" and a null neighbourhood becomes a single
                ' space before special characters are removed.
                strLinha = strLinha & "E05|" & removeSpecialChar(rstDadosCliente.Fields("endereco").Value) & "|" & IIf(IsDBNull(rstDadosCliente.Fields("numero").Value), "s/n", rstDadosCliente.Fields("numero").Value) & "|" & removeSpecialChar(rstDadosCliente.Fields("complemento").Value) & "|" & removeSpecialChar(IIf(IsDBNull(rstDadosCliente.Fields("bairro").Value), " ", rstDadosCliente.Fields("bairro").Value)) & "|" & rstDadosCliente.Fields("cod_municipio").Value & "|" & removeSpecialChar(firstToUpper(rstDadosCliente.Fields("municipio").Value)) & "|" & rstDadosCliente.Fields("uf").Value & "|" & Trim(Replace(rstDadosCliente.Fields("cep").Value, "-", "")) & "|1058|BRASIL||" & vbNewLine

                ' Totais
                dblValorTotal = 0
                dblDescontos = 0
                strOutrasDespesas = ""
                Do While Not rstDadosItens.EOF
                    dblValorTotal = dblValorTotal + rstDadosItens.Fields("valor_total").Value
                    ' The item number is the recordset's 1-based AbsolutePosition, so items are
                    ' numbered in query order.
                    strLinha = strLinha & "H|" & rstDadosItens.AbsolutePosition & "||" & vbNewLine
                    ' In the description, [NrContrato] is replaced by the client's contract and
                    ' CR/LF are removed. A negative unit or total price is printed as 0, and the
                    ' absolute total goes into the later discount field. For example, an item of
                    ' -50.00 is written with 0.00 as its value and 50.00 as its discount.
                    strLinha = strLinha & "I|" & "1||" & _
                        removeSpecialChar(Trim(Replace(Replace(Replace(rstDadosItens.Fields("descricao").Value, "[NrContrato]", rstDadosCliente.Fields("contrato").Value.ToString), vbCr, ""), vbLf, ""))) & "|27160000||" & _
                        rstDadosItens.Fields("cfop").Value & "|MWh|" & _
                        formatValorNFe(rstDadosItens.Fields("quantidade").Value, 4) & "|" & _
                        formatValorNFe((IIf(rstDadosItens.Fields("valor_unitario").Value < 0, 0, rstDadosItens.Fields("valor_unitario").Value)), 4) & "|" & _
                        formatValorNFe(IIf(rstDadosItens.Fields("valor_total").Value < 0, 0, rstDadosItens.Fields("valor_total").Value), 2) & "||MWh|" & _
                        formatValorNFe(rstDadosItens.Fields("quantidade").Value, 4) & "|" & _
                        formatValorNFe(IIf(rstDadosItens.Fields("valor_unitario").Value < 0, 0, rstDadosItens.Fields("valor_unitario").Value), 4) & "|||" & _
                        IIf(rstDadosItens.Fields("valor_total").Value < 0, _
                            formatValorNFe(rstDadosItens.Fields("valor_total").Value * (-1), 2), _
                            "") _
                        & "||1|" & _
                        vbNewLine
                    strLinha = strLinha & "M|" & vbNewLine
                    strLinha = strLinha & "N|" & vbNewLine

                    ' Only clients with icms = 1 get a taxed ICMS record. In-state clients get N02
                    ' with the item total as base. Out-of-state clients with fornecimento = 1 get
                    ' N05 with a grossed-up base, and everything else falls to N06.
                    If rstDadosCliente.Fields("icms").Value = 1 Then

                        If rstDadosEmpresa.Fields("uf").Value = rstDadosCliente.Fields("uf").Value Then
                            strLinha = strLinha & "N02|0|00|1|" & formatValorNFe(rstDadosItens.Fields("valor_total").Value, 2) & "|" & formatValorNFe(getAliquotaIcms(rstDadosCliente.Fields("uf").Value), 2) & "|" & formatValorNFe(rstDadosItens.Fields("valor_icms").Value, 2) & "|" & vbNewLine
                        ElseIf rstDados.Fields("fornecimento").Value = 1 Then
                            ' The base is ICMS plus item total, and the rate is ICMS as a
                            ' percentage of that base. For example, total 900.00 and ICMS 100.00
                            ' give base 1000.00 and rate 10.00.
                            strLinha = strLinha & "N05|0|30|5|||" & _
                            formatValorNFe(rstDadosItens.Fields("valor_icms").Value + rstDadosItens.Fields("valor_total").Value, 2) & "|" & _
                            formatValorNFe((100 * rstDadosItens.Fields("valor_icms").Value) / (rstDadosItens.Fields("valor_icms").Value + rstDadosItens.Fields("valor_total").Value), 2) & _
                            "|" & _
                            formatValorNFe(rstDadosItens.Fields("valor_icms").Value, 2) & "|" & _
                            vbNewLine
                        Else
                            strLinha = strLinha & "N06|0|41|" & vbNewLine
                        End If
                    Else
                        strLinha = strLinha & "N06|0|41|" & vbNewLine
                    End If

                    strLinha = strLinha & "O|||||53|" & vbNewLine
                    strLinha = strLinha & "O08|53|" & vbNewLine

                    strLinha = strLinha & "Q|" & vbNewLine

                    ' PIS and COFINS use invoice-level values, so every item of the invoice
                    ' repeats the same figures. The base is the invoice total less the invoice
                    ' ICMS. A positive value writes Q02/S02, zero writes Q04/S04, and a negative
                    ' value writes neither.
                    If rstDados.Fields("valor_pis").Value > 0 Then
                        strLinha = strLinha & "Q02|" & _
                            "01|" & _
                            formatValorNFe((rstDados.Fields("valor_total").Value - rstDados.Fields("valor_icms").Value), 2) & "|" & _
                            formatValorNFe(getConfig("impostos.percentual.pis"), 2) & "|" & _
                            formatValorNFe(rstDados.Fields("valor_pis").Value, 2) & "|" & _
                            vbNewLine
                    End If

                    If rstDados.Fields("valor_pis").Value = 0 Then
                        strLinha = strLinha & "Q04|08" & vbNewLine
                    End If

                    strLinha = strLinha & "S|" & vbNewLine

                    If rstDados.Fields("valor_cofins").Value > 0 Then
                        strLinha = strLinha & "S02|" & _
                            "01|" & _
                            formatValorNFe((rstDados.Fields("valor_total").Value - rstDados.Fields("valor_icms").Value), 2) & "|" & _
                            formatValorNFe(getConfig("impostos.percentual.cofins"), 2) & "|" & _
                            formatValorNFe(rstDados.Fields("valor_cofins").Value, 2) & "|" & _
                            vbNewLine
                    End If

                    If rstDados.Fields("valor_cofins").Value = 0 Then
                        strLinha = strLinha & "S04|08|" & vbNewLine
                    End If

                    ' Negative items are the discounts: their totals add up in dblDescontos. Only
                    ' the description of the last negative item is kept for the note text.
                    If rstDadosItens.Fields("valor_total").Value < 0 Then
                        strOutrasDespesas = rstDadosItens.Fields("descricao").Value
                        dblDescontos = dblDescontos + rstDadosItens.Fields("valor_total").Value
                    End If
                    ' Advancing here is what ends the loop; the recordset reaches EOF after the
                    ' last item.
                    rstDadosItens.MoveNext()
                Loop

                strLinha = strLinha & "W|" & vbNewLine
                ' The ICMS base is the sum of item totals, negative ones included, or 0.00 when
                ' the invoice has no ICMS. The discount field is the absolute sum of negative
                ' items. For example, items of 1000.00 and -100.00 give base 900.00 and discount
                ' 100.00.
                strLinha = strLinha & "W02|" & _
                    IIf(rstDados.Fields("valor_icms").Value = 0, formatValorNFe(0, 2), formatValorNFe(dblValorTotal, 2)) & "|" & _
                    formatValorNFe(rstDados.Fields("valor_icms").Value, 2) & "|" & _
                    "0.00" & "|" & _
                    "0.00" & "|" & _
                    formatValorNFe(rstDados.Fields("valor_total").Value, 2) & "|" & _
                    "0.00" & "|" & _
                    "0.00" & "|" & _
                    formatValorNFe(IIf((dblDescontos < 0), (dblDescontos * -1), 0), 2) & "|" & _
                    "0.00" & "|" & _
                    "0.00" & "|" & _
                    formatValorNFe(rstDados.Fields("valor_pis").Value, 2) & "|" & _
                    formatValorNFe(rstDados.Fields("valor_cofins").Value, 2) & "|" & _
                    "0.00" & "|" & _
                    formatValorNFe(rstDados.Fields("valor_total").Value, 2) & "|" & _
                    vbNewLine

                ' Any nonzero client retencao code computes all four retentions from the invoice
                ' total, and only the IRRF calculation takes the code itself. Otherwise they are
                ' zeroed so values from the previous invoice are not carried into Y02 or the
                ' installments.
                If rstDadosCliente.Fields("retencao").Value <> 0 Then

                    dblRetCofins = calculaRetencaoCofins(rstDados.Fields("valor_total").Value)
                    dblRetCsll = calculaRetencaoCsll(rstDados.Fields("valor_total").Value)
                    dblRetIrrf = calculaRetencaoIrrf(rstDados.Fields("valor_total").Value, rstDadosCliente.Fields("retencao").Value)
                    dblRetPis = calculaRetencaoPis(rstDados.Fields("valor_total").Value)

                    strLinha = strLinha & "W23|" & _
                        formatValorNFe(dblRetPis, 2) & "|" & _
                        formatValorNFe(dblRetCofins, 2) & "|" & _
                        formatValorNFe(dblRetCsll, 2) & "||" & _
                        formatValorNFe(dblRetIrrf, 2) & "|||" & _
                        vbNewLine
                Else
                    dblRetCofins = 0
                    dblRetCsll = 0
                    dblRetIrrf = 0
                    dblRetPis = 0
                End If

                strLinha = strLinha & "X|9|" & vbNewLine

                strLinha = strLinha & "Y|" & vbNewLine
                ' The net value is the total less the retentions, as the installment split below has
                ' it: valor_total already holds the negative items, so the discount is not taken again.
                strLinha = strLinha & "Y02|" & rstDados.Fields("id_fatura").Value & "|" & _
                        formatValorNFe(rstDados.Fields("valor_total").Value, 2) & "|" & _
                        IIf(dblDescontos = 0, "", (formatValorNFe(IIf((dblDescontos < 0), (dblDescontos * -1), dblDescontos), 2))) & "|" & _
                        formatValorNFe((rstDados.Fields("valor_total").Value - (dblRetCofins + dblRetCsll + dblRetIrrf + dblRetPis)), 2) & "|" & _
                        vbNewLine

                ' Only the first three installments get a Y07 record, since the Select matches
                ' positions 1 to 3. The letter after the invoice number comes from id_parcela: 1
                ' gives A, 2 gives B and anything else gives C.
                If chkExportarParcelas.Checked Then
                    If rstDadosParcelas.RecordCount = 1 Then
                        ' A single installment takes the whole net value, meaning the invoice
                        ' total less the four retentions.
                        dblParcelaAux = rstDados.Fields("valor_total").Value - (dblRetCofins + dblRetCsll + dblRetIrrf + dblRetPis)
                        dblParcela1 = dblParcelaAux
                    Else
                        dblParcelaAux = rstDados.Fields("valor_total").Value - (dblRetCofins + dblRetCsll + dblRetIrrf + dblRetPis)
                        ' Two installments are split in halves, the second absorbing the rounding.
                        ' Any other count is split into thirds, and the third installment absorbs
                        ' the rounding. For example, 100.00 gives 33.33, 33.33 and 33.34.
                        dblParcela1 = Round(dblParcelaAux / IIf(rstDadosParcelas.RecordCount = 2, 2, 3), 2)
                        dblParcela2 = IIf(rstDadosParcelas.RecordCount = 2, dblParcelaAux - dblParcela1, dblParcela1)
                        dblParcela3 = dblParcela2
                        ' Adds the difference between the net value and the three shares, so the
                        ' installments sum exactly to the net value.
                        dblParcela3 = dblParcela3 + (dblParcelaAux - (dblParcela1 + dblParcela2 + dblParcela3))
                    End If

                    Do While Not rstDadosParcelas.EOF
                        Select Case rstDadosParcelas.AbsolutePosition
                            Case 1
                                strLinha = strLinha & _
                                "Y07|Fatura " & Format(rstDados.Fields("id_fatura").Value, "000") & "/" & Strings.Right(rstDados.Fields("ano_fatura").Value.ToString, 2) & IIf(rstDadosParcelas.Fields("id_parcela").Value = 1, " A", IIf(rstDadosParcelas.Fields("id_parcela").Value = 2, " B", " C")) & "|" & _
                                Format(rstDadosParcelas.Fields("data_vencimento").Value, "yyyy-MM-dd") & "|" & formatValorNFe(dblParcela1, 2) & "|" & vbNewLine

                            Case 2
                                strLinha = strLinha & _
                                "Y07|Fatura " & Format(rstDados.Fields("id_fatura").Value, "000") & "/" & Strings.Right(rstDados.Fields("ano_fatura").Value.ToString, 2) & IIf(rstDadosParcelas.Fields("id_parcela").Value = 1, " A", IIf(rstDadosParcelas.Fields("id_parcela").Value = 2, " B", " C")) & "|" & _
                                Format(rstDadosParcelas.Fields("data_vencimento").Value, "yyyy-MM-dd") & "|" & formatValorNFe(dblParcela2, 2) & "|" & vbNewLine

                            Case 3
                                strLinha = strLinha & _
                                "Y07|Fatura " & Format(rstDados.Fields("id_fatura").Value, "000") & "/" & Strings.Right(rstDados.Fields("ano_fatura").Value.ToString, 2) & IIf(rstDadosParcelas.Fields("id_parcela").Value = 1, " A", IIf(rstDadosParcelas.Fields("id_parcela").Value = 2, " B", " C")) & "|" & _
                                Format(rstDadosParcelas.Fields("data_vencimento").Value, "yyyy-MM-dd") & "|" & formatValorNFe(dblParcela3, 2) & "|" & vbNewLine
                        End Select

                        rstDadosParcelas.MoveNext()
                    Loop

                End If

                ' Picks the configured legal note. When client icms = 3, the note depends only on
                ' fornecimento and the client's state. Otherwise, when the invoice has ICMS,
                ' out-of-state clients get the same choice and in-state clients get no note. When
                ' there is no ICMS, a fixed note depends only on whether the client is in the
                ' company's state.
                If rstDadosCliente.Fields("icms").Value = 3 Then

                    If rstDadosEmpresa.Fields("uf").Value <> rstDadosCliente.Fields("uf").Value Then
                        If rstDados.Fields("fornecimento").Value = 1 Then
                            strTextoNota = getConfig("nfe.infoAdicionais.icms.consumidorFinal." & LCase(rstDadosCliente.Fields("uf").Value))
                        Else
                            strTextoNota = getConfig("nfe.infoAdicionais.icms.comercializador." & LCase(rstDadosCliente.Fields("uf").Value))
                        End If
                    Else
                        If rstDados.Fields("fornecimento").Value = 1 Then
                            strTextoNota = getConfig("nfe.infoAdicionais.icms.consumidorFinal." & LCase(rstDadosCliente.Fields("uf").Value))
                        Else
                            strTextoNota = getConfig("nfe.infoAdicionais.icms.comercializador." & LCase(rstDadosCliente.Fields("uf").Value))
                        End If
                    End If
                ElseIf rstDados.Fields("valor_icms").Value > 0 Then
                    If rstDadosEmpresa.Fields("uf").Value <> rstDadosCliente.Fields("uf").Value Then
                        If rstDados.Fields("fornecimento").Value = 1 Then
                            strTextoNota = getConfig("nfe.infoAdicionais.icms.consumidorFinal." & LCase(rstDadosCliente.Fields("uf").Value))
                        Else
                            strTextoNota = getConfig("nfe.infoAdicionais.icms.comercializador." & LCase(rstDadosCliente.Fields("uf").Value))
                        End If
                    Else
                        strTextoNota = ""
                    End If
                Else
                    If rstDadosEmpresa.Fields("uf").Value <> rstDadosCliente.Fields("uf").Value Then
                        strTextoNota = getConfig("nfe.infoAdicionais.icms.naoIncidencia.foraEstado")
                    Else
                        strTextoNota = getConfig("nfe.infoAdicionais.icms.naoIncidencia.dentroEstado")
                    End If
                End If

                ' Retenções
                If rstDadosCliente.Fields("retencao").Value > 0 Then
                    strCofinsCodTributacao = "COFINS(" & getConfig("impostos.percentual.cofins") & "%)"
                    strCsllCodTributacao = "CSLL(" & getConfig("impostos.percentual.csll") & "%)"
                    strIrrfCodTributacao = "IRRF(" & IIf(rstDadosCliente.Fields("retencao").Value = 1, getConfig("impostos.percentual.irrf"), getConfig("impostos.percentual.irrf_uniao")) & "%)"
                    strPisCodTributacao = "PIS(" & getConfig("impostos.percentual.pis") & "%)"
                    strLinhaInfAdicionais = "RETENCAO: " & strCofinsCodTributacao & " - " & strCsllCodTributacao & " - " & strIrrfCodTributacao & " - " & strPisCodTributacao
                    ' Pads to 59 characters so the next segment of the Z text starts on a fresh
                    ' 59-character block. Space needs a non-negative count, so the line must not
                    ' exceed 59 characters.
                    strLinhaInfAdicionais = strLinhaInfAdicionais & Space(59 - strLinhaInfAdicionais.Length)
                Else
                    strLinhaInfAdicionais = ""
                End If

                ' Inclusão dos descontos
                If dblDescontos < 0 Then
                    strOutrasDespesas = "O desconto acima refere-se ao " & strOutrasDespesas
                    strOutrasDespesas2 = ""
                    strOutrasDespesasAux = ""

                    ' Cuts the discount note into 59-character blocks and pads the last one with
                    ' spaces. The inner loop does not advance past the 59th character, so the For
                    ' step moves on to the next one. For example, a 70-character note gives one
                    ' full block plus 11 characters and 48 spaces, 118 in all.
                    For intCont As Integer = 1 To strOutrasDespesas.Length

                        Do While strOutrasDespesas2.Length < 59 And intCont <= strOutrasDespesas.Length
                            strOutrasDespesas2 = strOutrasDespesas2 & Mid(strOutrasDespesas, intCont, 1)

                            If strOutrasDespesas2.Length < 59 Then
                                intCont = intCont + 1
                            End If
                        Loop

                        If strOutrasDespesas2.Length < 59 Then
                            strOutrasDespesas2 = strOutrasDespesas2 & Space(59 - strOutrasDespesas2.Length)
                        End If

                        strOutrasDespesasAux = strOutrasDespesasAux & strOutrasDespesas2
                        strOutrasDespesas2 = ""
                    Next

                    strOutrasDespesas = strOutrasDespesasAux
                Else
                    strOutrasDespesas = ""
                End If

                ' Inclusão das parcelas no campo `Informações adicionais:` da NFe
                If chkExibirParcelasDanfe.Checked Then
                    ' Rewinds the recordset, because the Y07 loop may have left it at EOF. An
                    ' invoice without installments has no first row to move to.
                    If rstDadosParcelas.RecordCount > 0 Then rstDadosParcelas.MoveFirst()
                    strLinhaParcelas = ""
                    Do While Not rstDadosParcelas.EOF
                        ' The text uses valor_parcela as stored in the database, not the split
                        ' computed for Y07, and gives each installment its own padded 59-character
                        ' block.
                        strParcelas = "Fatura " & Format(rstDados.Fields("id_fatura").Value, "000") & "/" & Strings.Right(rstDados.Fields("ano_fatura").Value.ToString, 2) & IIf(rstDadosParcelas.Fields("id_parcela").Value = 1, " A", IIf(rstDadosParcelas.Fields("id_parcela").Value = 2, " B", " C")) & "   -   " & Format(rstDadosParcelas.Fields("data_vencimento").Value, "dd/MM/yyyy") & "   -   " & Format(rstDadosParcelas.Fields("valor_parcela").Value, "Standard")

                        strParcelas = strParcelas & Space(59 - strParcelas.Length)
                        strLinhaParcelas = strLinhaParcelas & strParcelas
                        rstDadosParcelas.MoveNext()
                    Loop
                End If

                ' Bank data is shown only when the checkbox is on and bank name, agency and
                ' account were all found. The account digit may be empty.
                If chkExibirDadosBancariosDanfe.Checked And Not strBanco = "" And Not strBancoAgencia = "" And Not strBancoContaCorrente = "" Then
                    strInfoDadosBancarios = "DADOS BANCÁRIOS :: " & strBanco & " :: Agência: " & strBancoAgencia & " :: Conta Corrente: " & strBancoContaCorrente & "-" & strBancoDigitoContaCorrente
                Else
                    strInfoDadosBancarios = ""
                End If

                ' The second field joins every block without separators. It relies on the
                ' 59-character padding above to lay the retention, discount and installment text
                ' out as separate lines.
                strLinha = strLinha & "Z|" & removeSpecialChar(strTextoNota) & "|" & removeSpecialChar(strLinhaInfAdicionais & strOutrasDespesas & strLinhaParcelas & strInfoDadosBancarios) & "|" & vbNewLine

                rstDadosCliente.Close()
                rstDadosItens.Close()
                rstDadosParcelas.Close()
            End If
            ' Closed for every checked id, even when the query failed; the other recordsets are
            ' closed only inside the success branch.
            rstDados.Close()
        Next

        ' Exportação do arquivo TXT
        Try
            ' The file name carries the time to the second. A second export in the same second
            ' appends to the same file instead of creating a new one.
            File.AppendAllText(txtCaminhoTxt.Text & "\" & "NF-e_" & Format(Now(), "yyMMdd_HHmmss") & ".txt", strLinha)
            MsgBox("Arquivo exportado com sucesso!", MsgBoxStyle.Information)
            ' The folder is saved only after a successful write. It is keyed by the database name
            ' from its sixth character on, so each database keeps its own folder, and form load
            ' reads the same key.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Contoso Ltda\" & nomeSistema, "CaminhoNFe" & firstToUpper(Mid(mySqlDataBase, 6)), txtCaminhoTxt.Text)
        Catch ex As Exception
            ' Any exception during writing, not only a locked file, shows this message and leaves
            ' the registry value unchanged.
            MsgBox("O sistema não pode gravar o arquivo pois ele está sendo usado por outro programa.", MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    Private Sub btProcurarPasta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurarPasta.Click
        ' The dialog result is not checked, so the text box takes whatever SelectedPath holds when
        ' the dialog closes, including after a cancel.
        dialogCaminhoTxt.ShowDialog()
        txtCaminhoTxt.Text = dialogCaminhoTxt.SelectedPath
    End Sub

    Private Sub btAnalisar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btAnalisar.Click

        Dim strSql As String
        Dim rstRegistros As ADODB.Recordset

        ' Lists the non-cancelled invoices of the month and year chosen in dtpCompetencia, joined
        ' with their client names.
        strSql = "SELECT `c`.`nome`, `f`.`id_fatura`, `f`.`ano_fatura`, `f`.`data_emissao`, `f`.`valor_icms`, `f`.`valor_total` " & _
            "FROM `clientes` `c`, `faturas` `f` " & _
            "WHERE `c`.`id` = `f`.`id_cliente` " & _
            "AND `f`.`cancelada` = 'N' " & _
            "AND `f`.`mes_fatura` = " & Me.dtpCompetencia.Value.Month & " " & _
            "AND `f`.`ano_fatura` = " & Me.dtpCompetencia.Value.Year & " "

        rstRegistros = New ADODB.Recordset

        ' The list is cleared even when the query fails, so stale invoices from another month
        ' cannot be exported.
        Me.lvFaturas.Items.Clear()
        If Consultar(strSql, rstRegistros) Then
            If rstRegistros.RecordCount > 0 Then
                Do While Not rstRegistros.EOF
                    With Me.lvFaturas
                        ' The raw invoice id is the item text, which botaoExportar_Click reads
                        ' back as id_fatura. The formatted number in the first subitem is only for
                        ' display.
                        .Items.Add(rstRegistros.Fields("id_fatura").Value)
                        .Items(.Items.Count - 1).SubItems.Add(Format(rstRegistros.Fields("id_fatura").Value, "000") & "/" & Strings.Right(rstRegistros.Fields("ano_fatura").Value, 2))
                        .Items(.Items.Count - 1).SubItems.Add(rstRegistros.Fields("nome").Value)
                        .Items(.Items.Count - 1).SubItems.Add(rstRegistros.Fields("data_emissao").Value)
                        .Items(.Items.Count - 1).SubItems.Add(Format(rstRegistros.Fields("valor_icms").Value, "Standard"))
                        .Items(.Items.Count - 1).SubItems.Add(Format(rstRegistros.Fields("valor_total").Value, "Standard"))
                    End With
                    ' The count already includes the new item, so every second row gets the shaded
                    ' background.
                    If Me.lvFaturas.Items.Count Mod 2 = 0 Then
                        Me.lvFaturas.Items(Me.lvFaturas.Items.Count - 1).BackColor = Color.WhiteSmoke
                    End If
                    rstRegistros.MoveNext()
                Loop
                ' Every listed invoice starts checked, so an immediate export covers the whole
                ' month.
                checkAllListViewItens(Me.lvFaturas)
            End If
        End If

    End Sub

    Private Sub frmExportarNFe_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Assumes the form was shown with an owner; Owner is dereferenced without a check.
        Me.Owner.BringToFront()
    End Sub

    Private Sub frmExportarNFe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    ' Escape goes through the close button so it closes the form the same way as a
                    ' click.
                    Me.botaoFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmExportarNFe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetWindowTheme(Me.lvFaturas.Handle, "explorer", Nothing)

        ' Starts on the first day of the current month. The day is irrelevant, since only month
        ' and year reach the query.
        Me.dtpCompetencia.Value = DateSerial(Now.Year, Now.Month, 1)
        Me.txtCaminhoTxt.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Contoso Ltda\" & nomeSistema, "CaminhoNFe" & firstToUpper(Mid(mySqlDataBase, 6)), "")

        ' Setting Checked here raises CheckedChanged when the state changes, and that handler
        ' writes the same value back to the configuration.
        If getConfig("sistema.nfe.exibirParcelasDanfe") = "S" Then
            Me.chkExibirParcelasDanfe.Checked = True
        Else
            Me.chkExibirParcelasDanfe.Checked = False
        End If

        If getConfig("sistema.nfe.exibirDadosBancariosDanfe") = "S" Then
            Me.chkExibirDadosBancariosDanfe.Checked = True
        Else
            Me.chkExibirDadosBancariosDanfe.Checked = False
        End If

        If getConfig("sistema.nfe.exportarParcelas") = "S" Then
            Me.chkExportarParcelas.Checked = True
        Else
            Me.chkExportarParcelas.Checked = False
        End If
    End Sub

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        ' dtpAnterior and dtpAtual keep the previous and current values, so a change can be
        ' compared with the one before it.
        dtpAnterior.Value = dtpAtual.Value
        dtpAtual.Value = dtpCompetencia.Value

        ' Moving the month past December to January keeps the year, so this moves the year
        ' forward; going back from January to December moves it back. The assignment raises this
        ' handler again. That second pass sees the same month as before on both sides and changes
        ' nothing, which ends the recursion.
        If Month(dtpCompetencia.Value) = 1 And Month(dtpAnterior.Value) = 12 Then
            dtpCompetencia.Value = CDate("01/" & Year(dtpAnterior.Value) + 1)
        ElseIf Month(dtpCompetencia.Value) = 12 And Month(dtpAnterior.Value) = 1 Then
            dtpCompetencia.Value = CDate("12/" & Year(dtpAnterior.Value) - 1)
        End If
    End Sub

    ''' <summary>
    ''' Any digit count other than 2 gives four decimals. The pattern has no thousands separator, so
    ''' the only comma is the decimal one, and replacing it yields a dot. For example, 1234.5
    ''' becomes "1234,50" under a comma-decimal culture and then "1234.50".
    ''' </summary>
    Private Function formatValorNFe(ByVal dblValor As Double, ByVal intDigitos As Integer) As String
        If intDigitos = 2 Then
            Return Replace(Format(dblValor, "###########0.00"), ",", ".")
        Else
            Return Replace(Format(dblValor, "###########0.0000"), ",", ".")
        End If
    End Function

    Private Sub botaoFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoFechar.Click
        Me.Close()
    End Sub

    Private Sub btMarcarTodas_Click(sender As System.Object, e As System.EventArgs) Handles btMarcarTodas.Click
        checkAllListViewItens(Me.lvFaturas)
    End Sub

    Private Sub btMarcarNenhuma_Click(sender As System.Object, e As System.EventArgs) Handles btMarcarNenhuma.Click
        unCheckAllListViewItens(Me.lvFaturas)
    End Sub

    Private Sub chkExibirParcelasDanfe_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkExibirParcelasDanfe.CheckedChanged
        ' The key holds "S" or "N", and form load compares it against "S".
        setConfig("sistema.nfe.exibirParcelasDanfe", IIf(Me.chkExibirParcelasDanfe.Checked, "S", "N"), "")
    End Sub

    Private Sub chkExibirDadosBancariosDanfe_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkExibirDadosBancariosDanfe.CheckedChanged
        setConfig("sistema.nfe.exibirDadosBancariosDanfe", IIf(Me.chkExibirDadosBancariosDanfe.Checked, "S", "N"), "")
    End Sub

    Private Sub chkExportarParcelas_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkExportarParcelas.CheckedChanged
        setConfig("sistema.nfe.exportarParcelas", IIf(Me.chkExportarParcelas.Checked, "S", "N"), "")
    End Sub
End Class
