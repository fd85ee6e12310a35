''' <summary>
''' Lets the user create, load, edit and cancel an invoice made of items, tax retentions and up to
''' three installments, stored in the `faturas`, `faturas_itens` and `parcelas` tables. Typing a
''' number and pressing Enter runs localizarFatura. It fills the header, calls localizarCliente and
''' fills lvComposicao and lvParcelas from the database. Items come in through frmAddItemFatura.
''' CalcularFatura then totals them and refreshes lvRetencao through calculaRetencoes and lvParcelas
''' through geraParcelas. Saving goes through botaoSalvar_Click into gravarFatura, which reads the
''' list views back by fixed column positions, so the column layout is shared state among loading,
''' calculating, editing and saving. dtpAtual and dtpAnterior keep the last two competence values so
''' the month picker can carry the year across December and January.
''' </summary>
Public Class frmCadastroFaturas

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged

        ' Shifts the history before the wrap check: dtpAnterior gets the value that was current,
        ' and dtpAtual gets the one just chosen.
        dtpAnterior.Value = dtpAtual.Value
        dtpAtual.Value = dtpCompetencia.Value

        ' A spin from December to January keeps the year, so the year is raised by hand. Example:
        ' 12/2023 spun to 01/2023 leaves dtpAnterior at December 2023 and sets "01/2024". Setting
        ' the value re-enters this handler. There dtpAnterior becomes 01/2023 and dtpAtual becomes
        ' 01/2024, both months are 1, and no further change is made.
        If Month(dtpCompetencia.Value) = 1 And Month(dtpAnterior.Value) = 12 Then
            dtpCompetencia.Value = CDate("01/" & Year(dtpAnterior.Value) + 1)
        ElseIf Month(dtpCompetencia.Value) = 12 And Month(dtpAnterior.Value) = 1 Then
            ' The reverse case: January spun back to December lowers the year by one, taken from
            ' the January value kept in dtpAnterior.
            dtpCompetencia.Value = CDate("12/" & Year(dtpAnterior.Value) - 1)
        End If

    End Sub

    ''' <summary>
    ''' Brings the owning form forward and releases this instance once it has closed.
    ''' </summary>
    Private Sub frmCadastroFaturas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Owner.BringToFront()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Form-level shortcuts. With Ctrl held, N, S, E and L press the New, Save, Cancel and Search
    ''' buttons. SuppressKeyPress stops the letter from also reaching the focused text box.
    ''' </summary>
    Private Sub frmCadastroFaturas_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.Control Then

            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    botaoNova.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    botaoSalvar.PerformClick()
                Case Keys.E
                    e.SuppressKeyPress = True
                    botaoCancelar.PerformClick()
                Case Keys.L
                    e.SuppressKeyPress = True
                    botaoProcurar.PerformClick()
                Case Keys.F, Keys.G, Keys.H, Keys.I, Keys.J, Keys.K, Keys.M, Keys.O, Keys.P, Keys.Q, Keys.R
            End Select

        Else

            ' Without Ctrl, Escape closes the form, and F3 opens the search just as Ctrl+L does.
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    botaoFechar.PerformClick()
                Case Keys.F3
                    e.SuppressKeyPress = True
                    botaoProcurar.PerformClick()
            End Select

        End If

    End Sub

    Private Sub frmCadastroFaturas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'define o estilo moderno de cada controle listview
        SetWindowTheme(lvComposicao.Handle, "explorer", Nothing)
        SetWindowTheme(lvParcelas.Handle, "explorer", Nothing)
        SetWindowTheme(lvRetencao.Handle, "explorer", Nothing)

        ' Starts the competence at the first day of the current month; limpaCampos repeats this
        ' along with the other defaults.
        dtpCompetencia.Value = DateSerial(Year(Now), Month(Now), 1)
        dtpDataEmissao.Value = Now

        Call limpaCampos()

    End Sub

    ''' <summary>
    ''' Doubles each backslash and each single quote so the text can sit inside a quoted SQL
    ''' literal. Example: O'Neil\x becomes O''Neil\\x.
    ''' </summary>
    Private Function escaparTextoSql(ByVal texto As String) As String

        'evita que aspas e barras do texto alterem o comando SQL
        Return Replace(Replace(texto, "\", "\\"), "'", "''")

    End Function

    ''' <summary>
    ''' Builds a string of the ASCII digits 0–9 only. Example: " 12-3a" gives "123". Text with no
    ''' digits gives an empty string.
    ''' </summary>
    Private Function somenteDigitos(ByVal texto As String) As String

        'mantém apenas os dígitos de um campo numérico usado no comando SQL
        Dim resultado As New System.Text.StringBuilder

        For Each c As Char In texto
            If c >= "0"c AndAlso c <= "9"c Then
                resultado.Append(c)
            End If
        Next

        Return resultado.ToString()

    End Function

    ''' <summary>
    ''' Fills the client fields from one `clientes` row. When procurarCnpj is False, id is matched
    ''' against the key. When it is True, id is matched against the last six CNPJ characters.
    ''' </summary>
    Sub localizarCliente(ByVal id As Integer, Optional ByVal procurarCnpj As Boolean = False)

        Dim rsDados As New ADODB.Recordset
        Dim strSql As String = "SELECT `id`, `cnpj`, `nome`, `contrato`, `retencao`, `icms`, `uf` "
        strSql &= "FROM `clientes` "

        If procurarCnpj Then
            ' Hyphens are removed before the last six characters are taken, and id is zero-padded
            ' to six digits for the comparison. Example: 1234 is compared as '001234'.
            strSql &= "WHERE RIGHT(REPLACE(`cnpj`, '-', ''), 6) = '" & Format(id, "000000") & "' "
        Else
            strSql &= "WHERE `id` = " & id & " "
        End If

        ' Nothing on the form changes when Consultar reports failure. Otherwise the record count
        ' decides between filling and clearing the fields.
        If Consultar(strSql, rsDados) Then

            ' Only a single match fills the fields. Zero matches, or several clients sharing the
            ' same CNPJ ending, clear every client field below.
            If rsDados.RecordCount = 1 Then
                txtIdCliente.Text = rsDados.Fields("id").Value
                ' Displays the six-digit CNPJ ending. It goes through CInt and back to a six-digit
                ' format so leading zeros survive. Example: ending 001234 becomes 1234, then
                ' "001234".
                txtFinalCnpj.Text = Format(CInt(Strings.Right(Replace(rsDados.Fields("cnpj").Value, "-", ""), 6)), "000000")
                txtRazaoSocial.Text = IIf(IsDBNull(rsDados.Fields("nome").Value), "", rsDados.Fields("nome").Value)
                txtContrato.Text = rsDados.Fields("contrato").Value
                txtAliquotaRetencao.Text = rsDados.Fields("retencao").Value
                txtUf.Text = rsDados.Fields("uf").Value

                ' A retention rate of 0 clears the retention box and any positive rate checks it.
                ' A negative value leaves the box as it was.
                If rsDados.Fields("retencao").Value = 0 Then
                    chkRetencao.Checked = False
                ElseIf rsDados.Fields("retencao").Value > 0 Then
                    chkRetencao.Checked = True
                End If

                ' This client flag is compared with 1 in CalcularFatura to decide whether an ICMS
                ' rate is looked up for the client's state.
                txtIcms.Text = rsDados.Fields("icms").Value

                txtIdCliente.SelectAll()
            Else
                ' No unique match, so every client field is cleared, including the flags used
                ' later by the calculation.
                txtIdCliente.Text = ""
                txtFinalCnpj.Text = ""
                txtRazaoSocial.Text = ""
                txtContrato.Text = ""
                txtAliquotaRetencao.Text = ""
                txtUf.Text = ""
                chkRetencao.Checked = False
                txtIcms.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads one invoice by its key into the form. It fills the header and client first, then the
    ''' items, installments and retentions, and finally applies the cancelled state. An unknown
    ''' number clears the form.
    ''' </summary>
    Sub localizarFatura(ByVal intIdFatura As Integer)

        Dim strSql As String = ""
        Dim rsFatura As New ADODB.Recordset
        Dim rsFaturaItem As New ADODB.Recordset
        Dim rsFaturaParcela As New ADODB.Recordset

        strSql = "SELECT `id_fatura`, `id_nfe`, `mes_fatura`, `ano_fatura`, `cfop`, `data_emissao`, `consumo`, `valor_unitario`, `id_cliente`, `valor_ajuste_mre`, `historico_ajuste_mre`, `base_calculo_icms`, `aliquota_icms`, `valor_icms`, `valor_total`, `cancelada`, `geracao_propria`, `fornecimento` "
        strSql &= "FROM `faturas` "
        strSql &= "WHERE `id_fatura` = " & intIdFatura & " "

        If Consultar(strSql, rsFatura) Then

            If rsFatura.RecordCount > 0 Then

                ' The number is shown padded to three digits (7 becomes "007"). The item and
                ' installment queries below reuse this text, and SQL reads 007 as 7.
                txtNumFatura.Text = Format(rsFatura.Fields("id_fatura").Value, "000")
                ' A NULL NFe number shows as an empty box.
                txtNFe.Text = IIf(IsDBNull(rsFatura.Fields("id_nfe").Value), "", rsFatura.Fields("id_nfe").Value)
                ' The text is day/month/year, so the parse assumes a culture that reads the day
                ' first. dtpAtual takes the value first, so the December/January rule in
                ' dtpCompetencia_ValueChanged (meant for the spin) leaves the year as stored.
                dtpAtual.Value = CDate("01/" & rsFatura.Fields("mes_fatura").Value & "/" & rsFatura.Fields("ano_fatura").Value)
                dtpCompetencia.Value = dtpAtual.Value
                ' The emission date goes through its text form and CDate, so it is parsed with the
                ' current culture.
                dtpDataEmissao.Value = CDate(rsFatura.Fields("data_emissao").Value.ToString)
                txtIdCliente.Text = rsFatura.Fields("id_cliente").Value
                ' NULL rate, ICMS or total fields show as zero. The two amounts are formatted with
                ' "Standard", which adds thousands separators.
                txtAliquotaIcms.Text = IIf(IsDBNull(rsFatura.Fields("aliquota_icms").Value), 0, rsFatura.Fields("aliquota_icms").Value)
                txtValorIcms.Text = Format(IIf(IsDBNull(rsFatura.Fields("valor_icms").Value), 0, rsFatura.Fields("valor_icms").Value), "Standard")
                txtValorTotal.Text = Format(IIf(IsDBNull(rsFatura.Fields("valor_total").Value), 0, rsFatura.Fields("valor_total").Value), "Standard")
                ' Each stored flag checks one option button and its partner gets the opposite, so
                ' exactly one of each pair is selected.
                optGeracaoPropria.Checked = rsFatura.Fields("geracao_propria").Value
                optComercializacao.Checked = Not optGeracaoPropria.Checked
                optFornecimento.Checked = rsFatura.Fields("fornecimento").Value
                optSuprimento.Checked = Not optFornecimento.Checked
                ' Reloads the client, which also refreshes txtAliquotaRetencao. calculaRetencoes
                ' reads that box at the end of this method. The trimmed text is converted
                ' implicitly to the Integer parameter.
                Call localizarCliente(txtIdCliente.Text.Trim)

                'localiza os itens desta fatura
                strSql = "SELECT * "
                strSql &= "FROM `faturas_itens` "
                strSql &= "WHERE `id_fatura` = " & txtNumFatura.Text.Trim & " "

                ' The list is cleared before the query, so it stays empty when the invoice has no
                ' items.
                lvComposicao.Items.Clear()

                If Consultar(strSql, rsFaturaItem) Then

                    If rsFaturaItem.RecordCount > 0 Then

                        ' Each row's columns follow a fixed order: 0 description, 1 ICMS, 2 total,
                        ' 3 quantity, 4 unit value, 5 CFOP, 6 unit, 7 ICMS base, 8 ICMS rate, 9
                        ' item type. gravarFatura, CalcularFatura and lvComposicao_DoubleClick
                        ' read the cells by these indexes.
                        Do While Not rsFaturaItem.EOF

                            lvComposicao.Items.Add(rsFaturaItem.Fields("descricao").Value.ToString)
                            lvComposicao.Items(lvComposicao.Items.Count - 1).SubItems.Add(Format(rsFaturaItem.Fields("valor_icms").Value, "Standard"))
                            lvComposicao.Items(lvComposicao.Items.Count - 1).SubItems.Add(Format(rsFaturaItem.Fields("valor_total").Value, "Standard"))

                            ' Quantity and rate keep up to ten decimals without trailing zeros.
                            ' Unit value and ICMS base always show at least two decimals.
                            lvComposicao.Items(lvComposicao.Items.Count - 1).SubItems.Add(Format(rsFaturaItem.Fields("quantidade").Value, "###,###,###,##0.##########"))
                            lvComposicao.Items(lvComposicao.Items.Count - 1).SubItems.Add(Format(rsFaturaItem.Fields("valor_unitario").Value, "###,###,###,##0.00########"))
                            lvComposicao.Items(lvComposicao.Items.Count - 1).SubItems.Add(rsFaturaItem.Fields("cfop").Value.ToString)
                            lvComposicao.Items(lvComposicao.Items.Count - 1).SubItems.Add(rsFaturaItem.Fields("unidade").Value.ToString)
                            lvComposicao.Items(lvComposicao.Items.Count - 1).SubItems.Add(Format(rsFaturaItem.Fields("base_icms").Value, "###,###,###,##0.00########"))
                            lvComposicao.Items(lvComposicao.Items.Count - 1).SubItems.Add(Format(rsFaturaItem.Fields("aliquota_icms").Value, "###,###,###,##0.##########"))
                            lvComposicao.Items(lvComposicao.Items.Count - 1).SubItems.Add(rsFaturaItem.Fields("id_tipo_item").Value.ToString)

                            ' The tooltip repeats the full description, which may be wider than
                            ' its column.
                            lvComposicao.Items(lvComposicao.Items.Count - 1).ToolTipText = rsFaturaItem.Fields("descricao").Value.ToString

                            rsFaturaItem.MoveNext()

                        Loop

                    End If
                End If

                'localiza as parcelas desta fatura
                strSql = "SELECT `id_parcela`, `data_vencimento`, `valor_parcela` "
                strSql &= "FROM `parcelas` "
                strSql &= "WHERE `id_fatura` = " & txtNumFatura.Text.Trim & " "
                strSql &= "ORDER BY `id_parcela` "

                ' Cleared before the query so no installments from a previous invoice remain.
                lvParcelas.Items.Clear()

                If Consultar(strSql, rsFaturaParcela) Then

                    If rsFaturaParcela.RecordCount > 0 Then

                        'verifica se há apenas uma parcela
                        If rsFaturaParcela.RecordCount = 1 Then
                            ' One stored installment checks the single-installment box.
                            ' geraParcelas and gravarFatura both use that box to decide whether
                            ' one or three rows exist.
                            chkParcelaUnica.Checked = True
                        Else
                            chkParcelaUnica.Checked = False
                        End If

                        Do While Not rsFaturaParcela.EOF

                            ' Labels each row as number/two-digit competence year plus a letter.
                            ' id_parcela 1 gives A, 2 gives B, and any other value gives C.
                            ' Example: invoice 7 with competence in 2024 and id_parcela 2 gives
                            ' "007/24 B".
                            lvParcelas.Items.Add(Format(CInt(txtNumFatura.Text.Trim), "000") & "/" & Format(dtpCompetencia.Value, "yy") & " " & IIf(rsFaturaParcela.Fields("id_parcela").Value = 1, "A", IIf(rsFaturaParcela.Fields("id_parcela").Value = 2, "B", "C")))
                            ' The due date cell holds the stored value's text; gravarFatura parses
                            ' it back with CDate when the invoice is saved again.
                            lvParcelas.Items(lvParcelas.Items.Count - 1).SubItems.Add(rsFaturaParcela.Fields("data_vencimento").Value)
                            lvParcelas.Items(lvParcelas.Items.Count - 1).SubItems.Add(Format(rsFaturaParcela.Fields("valor_parcela").Value, "Standard"))

                            rsFaturaParcela.MoveNext()

                        Loop

                    End If
                End If

                'calcula os impostos retidos para este cliente e exibe na listview
                Call calculaRetencoes(txtValorTotal.Text.Trim, txtAliquotaRetencao.Text.Trim)

                ' A cancelled invoice ("S") disables client search and recalculation and shows the
                ' status text. Any other value re-enables them and clears the status.
                If rsFatura.Fields("cancelada").Value = "S" Then
                    btProcurarCliente.Enabled = False
                    btCalcular.Enabled = False
                    lbStatus.Text = "FATURA CANCELADA"
                Else
                    btProcurarCliente.Enabled = True
                    btCalcular.Enabled = True
                    lbStatus.Text = ""
                End If

            Else
                ' No row has this number, so the form returns to its blank state.
                Call limpaCampos()
            End If
        End If

    End Sub

    Private Sub btProcurarCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurarCliente.Click

        ' Opens the generic search window on the `clientes` table as a child of this form, without
        ' blocking it.
        Dim formPesquisa As New frmPesquisa

        formPesquisa.pFormOrigem = Me
        formPesquisa.pTituloJanela = "Pesquisar Clientes"
        ' The name matches localizarCliente, which has no Private modifier and so can be called
        ' from other forms.
        formPesquisa.pMetodoOrigem = "LocalizarCliente"
        formPesquisa.SetarDadosPesquisa("clientes", "")

        formPesquisa.Show(Me)

    End Sub

    ''' <summary>
    ''' Builds the installment rows in lvParcelas from a total. It gives one row when
    ''' chkParcelaUnica is checked and three otherwise. Due dates come from the competence month and
    ''' the "parcela.vencimento" setting, and the split puts the rounding remainder on the last
    ''' installment.
    ''' </summary>
    Private Sub geraParcelas(ByVal valor As Double)

        'calcula as datas de vencimento para as parcelas

        'se a config "parcela.vencimento" não foi criada então deve ser número 2
        Dim DataVenc1, DataVenc2, DataVenc3 As Date
        Dim ValorParcela, ValorParcela1, ValorParcela2, ValorParcela3, ValorRestante As Double

        'inicializa valores zerados
        DataVenc1 = Now
        DataVenc2 = Now
        DataVenc3 = Now
        ValorParcela = 0
        ValorParcela1 = 0
        ValorParcela2 = 0
        ValorParcela3 = 0
        ValorRestante = 0

        ' Creates the setting with value 2 the first time it is missing, so the Select below
        ' always finds a stored value afterwards.
        If getConfig("parcela.vencimento") = "" Then
            setConfig("parcela.vencimento", 2, "Indica como devem ser geradas as datas de vencimento das parcelas. [1: 15, 25, 05 / 2: 20, 30 e 10]")
        End If

        With dtpCompetencia
            'adiciona um mês à data atual para gerar
            'o primeiro vencimento. 14.Ago.10 --> 14.Set.10
            Select Case getConfig("parcela.vencimento")
                ' Due dates fall in the months after the competence. DateSerial rolls month 13
                ' into January of the next year. Example: competence December 2024 with a single
                ' installment gives 10 January 2025.
                Case 1
                    'Vencimentos para dias 20, 30 e 15 dos meses seguintes
                    '-----------------------------------------------------
                    If chkParcelaUnica.Checked Then
                        DataVenc1 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, 10)
                    Else
                        DataVenc1 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, 20)
                    End If
                    ' The second date is day 30 of the next month, capped at that month's last day
                    ' as returned by getUltimoDiaMes. Example: competence January 2025 gives 28
                    ' February 2025.
                    DataVenc2 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, IIf(getUltimoDiaMes(Month(dtpCompetencia.Value) + 1, Year(dtpCompetencia.Value)) < 30, getUltimoDiaMes(Month(dtpCompetencia.Value) + 1, Year(dtpCompetencia.Value)), 30))
                    ' The third installment always falls on day 15 two months after the
                    ' competence.
                    DataVenc3 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 2, 15)

                Case 2
                    'Vencimentos para dias 20, 30 e 10 dos meses seguintes
                    '-----------------------------------------------------
                    If chkParcelaUnica.Checked Then
                        ' With a single installment the only due date is day 15 of the next month;
                        ' otherwise the first of three is day 20.
                        DataVenc1 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, 15)
                    Else
                        DataVenc1 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, 20)
                    End If
                    ' The second date is the last day of the first date's month, pulled back to 30
                    ' when that month has 31 days. Example: January gives 30 January, and February
                    ' 2024 gives 29 February.
                    DataVenc2 = DateSerial(DataVenc1.Year, DataVenc1.Month, DateTime.DaysInMonth(DataVenc1.Year, DataVenc1.Month))
                    If DataVenc2.Day = 31 Then
                        DataVenc2 = DateSerial(DataVenc2.Year, DataVenc2.Month, DataVenc2.Day - 1)
                    End If
                    ' Third installment on day 10 two months after the competence.
                    DataVenc3 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 2, 10)

                Case 3
                    'Vencimentos para dias 15, 25 e 5 dos meses seguintes
                    '-----------------------------------------------------
                    If chkParcelaUnica.Checked Then
                        ' Here a single installment falls on day 20, while the first of three
                        ' falls earlier, on day 15.
                        DataVenc1 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, 20)
                    Else
                        DataVenc1 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, 15)
                    End If
                    DataVenc2 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, 25)
                    DataVenc3 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 2, 5)

                ' Unlike the other cases, a single installment here is due on day 20 of the
                ' competence month itself rather than the next month.
                Case 4
                    'Vencimentos para dias 20, 30 e 10 dos meses seguintes
                    '-----------------------------------------------------
                    If chkParcelaUnica.Checked Then
                        DataVenc1 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value), 20)
                    Else
                        DataVenc1 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, 20)
                    End If
                    ' DateSerial does not cap day 30. When the next month is February, the date
                    ' rolls into March. Example: competence January 2025 gives 2 March 2025.
                    DataVenc2 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, 30)
                    DataVenc3 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 2, 10)

                Case 5
                    'Vencimentos para dias 15, 25 e 5 dos meses seguintes
                    '-----------------------------------------------------
                    If chkParcelaUnica.Checked Then
                        ' A single installment falls on day 25 of the next month. With three, the
                        ' first on day 15 and the second on day 25 of that same month.
                        DataVenc1 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, 25)
                    Else
                        DataVenc1 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, 15)
                    End If
                    DataVenc2 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 1, 25)
                    DataVenc3 = DateSerial(Year(dtpCompetencia.Value), Month(dtpCompetencia.Value) + 2, 5)

            End Select

        End With

        'calcula os dividendos
        If chkParcelaUnica.Checked Then
            ValorParcela = 1
            ' A single installment carries the whole total unchanged.
            ValorParcela1 = valor
        Else
            ' The total is split in three and rounded to cents, and the remainder is added to the
            ' third installment so the three add back to the total. Example: 100.00 gives 33.33,
            ' 33.33 and 33.34. 100.01 gives 33.34 each before the remainder, so the third becomes
            ' 33.33.
            ValorParcela = Math.Round(valor / 3, 2)
            ValorRestante = valor - (ValorParcela * 3)
            ValorParcela1 = ValorParcela
            ValorParcela2 = ValorParcela
            ValorParcela3 = ValorParcela1 + ValorRestante
        End If

        'exibe as parcelas calculadas na tela
        lvParcelas.Items.Clear()

        ' An unsaved invoice has no number yet, so the rows are labelled with the letter only.
        ' Once saved they read like "007/24 A".
        If txtNumFatura.Text.Trim = "" Then
            lvParcelas.Items.Add("A")
        Else
            lvParcelas.Items.Add(Format(CInt(txtNumFatura.Text), "000") & "/" & Format(dtpCompetencia.Value, "yy") & " A")
        End If
        ' The Date is added as text in the current culture's format; gravarFatura turns it back
        ' into a date with CDate.
        lvParcelas.Items(lvParcelas.Items.Count - 1).SubItems.Add(DataVenc1)
        lvParcelas.Items(lvParcelas.Items.Count - 1).SubItems.Add(Format(ValorParcela1, "Standard"))

        If Not chkParcelaUnica.Checked Then

            If txtNumFatura.Text.Trim = "" Then
                lvParcelas.Items.Add("B")
            Else
                lvParcelas.Items.Add(Format(CInt(txtNumFatura.Text), "000") & "/" & Format(dtpCompetencia.Value, "yy") & " B")
            End If
            lvParcelas.Items(lvParcelas.Items.Count - 1).SubItems.Add(DataVenc2)
            lvParcelas.Items(lvParcelas.Items.Count - 1).SubItems.Add(Format(ValorParcela2, "Standard"))

            ' The middle row gets a shaded background so the rows alternate; calculaRetencoes
            ' shades its rows the same way.
            lvParcelas.Items(lvParcelas.Items.Count - 1).BackColor = Drawing.Color.WhiteSmoke

            If txtNumFatura.Text.Trim = "" Then
                lvParcelas.Items.Add("C")
            Else
                lvParcelas.Items.Add(Format(CInt(txtNumFatura.Text), "000") & "/" & Format(dtpCompetencia.Value, "yy") & " C")
            End If
            lvParcelas.Items(lvParcelas.Items.Count - 1).SubItems.Add(DataVenc3)
            lvParcelas.Items(lvParcelas.Items.Count - 1).SubItems.Add(Format(ValorParcela3, "Standard"))

        End If

    End Sub

    ''' <summary>
    ''' Fills lvRetencao with one row each for COFINS, CSLL, IRRF and PIS plus a total. The amounts
    ''' are the given value times the configured percentages. A rate of zero or less shows fixed
    ''' zero rows instead. Callers pass text boxes, which are converted implicitly to Double.
    ''' </summary>
    Private Sub calculaRetencoes(ByVal valor As Double, ByVal aliquota As Double)

        'verifica a lista de impostos possíveis de recolher sobre uma fatura 
        'de venda de energia e insere um item de retenção para cada imposto
        'na listview de retenções
        Dim valorCofins, valorCsll, valorIrrf, valorPis As Double

        valorCofins = 0
        valorCsll = 0
        valorIrrf = 0
        valorPis = 0

        lvRetencao.Items.Clear()

        ' Any positive client rate turns retention on. The rate itself only chooses which IRRF
        ' percentage applies below.
        If aliquota > 0 Then

            ' Each tax is rounded to cents on its own. Example: a value of 1000 with a setting of
            ' 3 gives 30.00.
            valorCofins = Math.Round(valor * (getConfig("impostos.percentual.cofins") / 100), 2)
            valorCsll = Math.Round(valor * (getConfig("impostos.percentual.csll") / 100), 2)
            ' A rate of exactly 1 uses "impostos.percentual.irrf". Any other positive rate uses
            ' "impostos.percentual.irrf_uniao". The label on the IRRF row repeats the same choice.
            valorIrrf = Math.Round(valor * (IIf(aliquota = 1, getConfig("impostos.percentual.irrf"), getConfig("impostos.percentual.irrf_uniao")) / 100), 2)
            valorPis = Math.Round(valor * (getConfig("impostos.percentual.pis") / 100), 2)

            lvRetencao.Items.Add("COFINS (" & getConfig("impostos.percentual.cofins") & "%)")
            lvRetencao.Items(lvRetencao.Items.Count - 1).SubItems.Add(Format(valorCofins, "Standard"))

            lvRetencao.Items.Add("CSLL (" & getConfig("impostos.percentual.csll") & "%)")
            lvRetencao.Items(lvRetencao.Items.Count - 1).SubItems.Add(Format(valorCsll, "Standard"))
            lvRetencao.Items(lvRetencao.Items.Count - 1).BackColor = Drawing.Color.WhiteSmoke

            lvRetencao.Items.Add("IRRF (" & IIf(aliquota = 1, getConfig("impostos.percentual.irrf"), getConfig("impostos.percentual.irrf_uniao")) & "%)")
            lvRetencao.Items(lvRetencao.Items.Count - 1).SubItems.Add(Format(valorIrrf, "Standard"))

            lvRetencao.Items.Add("PIS (" & getConfig("impostos.percentual.pis") & "%)")
            lvRetencao.Items(lvRetencao.Items.Count - 1).SubItems.Add(Format(valorPis, "Standard"))
            lvRetencao.Items(lvRetencao.Items.Count - 1).BackColor = Drawing.Color.WhiteSmoke

            lvRetencao.Items.Add("Total (R$)")
            ' The total is the sum of the four already-rounded amounts, so it matches the rows
            ' shown.
            lvRetencao.Items(lvRetencao.Items.Count - 1).SubItems.Add(Format(valorCofins + valorCsll + valorIrrf + valorPis, "Standard"))
            lvRetencao.Items(lvRetencao.Items.Count - 1).ForeColor = Drawing.Color.Blue

        Else

            ' With no retention the same five rows appear with literal zero text, keeping the list
            ' layout constant.
            lvRetencao.Items.Add("COFINS (0%)")
            lvRetencao.Items(lvRetencao.Items.Count - 1).SubItems.Add("0,00")

            lvRetencao.Items.Add("CSLL (0%)")
            lvRetencao.Items(lvRetencao.Items.Count - 1).SubItems.Add("0,00")
            lvRetencao.Items(lvRetencao.Items.Count - 1).BackColor = Drawing.Color.WhiteSmoke

            lvRetencao.Items.Add("IRRF (0%)")
            lvRetencao.Items(lvRetencao.Items.Count - 1).SubItems.Add("0,00")

            lvRetencao.Items.Add("PIS (0%)")
            lvRetencao.Items(lvRetencao.Items.Count - 1).SubItems.Add("0,00")
            lvRetencao.Items(lvRetencao.Items.Count - 1).BackColor = Drawing.Color.WhiteSmoke

            lvRetencao.Items.Add("Total (R$)")
            lvRetencao.Items(lvRetencao.Items.Count - 1).SubItems.Add("0,00")
            lvRetencao.Items(lvRetencao.Items.Count - 1).ForeColor = Drawing.Color.Blue

        End If

    End Sub

    Private Sub btAtualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAtualizar.Click

        ' Reloads the client record to pick up changes made elsewhere, and skips the lookup when
        ' no client code is typed.
        If txtIdCliente.Text <> "" Then
            Call localizarCliente(txtIdCliente.Text.Trim)
        End If

    End Sub

    Private Sub botaoFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoFechar.Click

        Me.Close()

    End Sub

    Private Sub botaoSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoSalvar.Click

        ' Saving needs a client that resolved to a name and at least one item.
        If txtIdCliente.Text.Trim = "" Or txtRazaoSocial.Text.Trim = "" Then
            MsgBox("Por favor, selecione um cliente.", vbExclamation)
            Exit Sub
        ElseIf lvComposicao.Items.Count = 0 Then
            MsgBox("Por favor, inclua ao menos um item na fatura.", vbExclamation)
            Exit Sub
        End If

        'Se a fatura já possuir parcelas pagas ou canceladas, a fatura não pode 
        'ser modificada (essa checagem é feita na função faturaTravada)

        '-------------------------------
        'é uma nova fatura ou uma edição de dados?
        '-------------------------------

        If txtNumFatura.Text.Trim <> "" Then

            'é uma edição!
            If faturaTravada(txtNumFatura.Text.Trim) = "" Then
                ' faturaTravada returns an empty string when the invoice may be changed, and the
                ' reasons text otherwise. It is called again to show those reasons. After a
                ' successful save the form is cleared for the next invoice.
                Call gravarFatura()
                Call limpaCampos()
            Else
                MsgBox("A fatura não pode sofrer alterações pelo(s) seguinte(s) motivo(s):" & vbNewLine & vbNewLine & faturaTravada(txtNumFatura.Text.Trim), vbExclamation)
            End If

        Else

            'é um novo registro
            Call gravarFatura()
            Call limpaCampos()

        End If

    End Sub

    ''' <summary>
    ''' Writes the header, then replaces all items, then replaces the installments. The same SET
    ''' list serves both INSERT and UPDATE, and an empty txtNumFatura selects INSERT. A failed
    ''' header write stops the routine before any item or installment is touched.
    ''' </summary>
    Private Sub gravarFatura()

        Dim strSql As String = ""
        Dim rsDados As New ADODB.Recordset
        Dim intNovoId As Integer = 0

        If txtNumFatura.Text.Trim = "" Then
            ' Uses MySQL's INSERT ... SET form so both branches share the column list built below.
            strSql = "INSERT INTO `faturas` SET "
        Else
            strSql = "UPDATE `faturas` SET "
        End If

        strSql &= "`id_usuario` = " & usuario.id & ", "
        ' Key and NFe fields go through somenteDigitos, so only digits reach the statement.
        strSql &= "`id_nfe` = " & somenteDigitos(txtNFe.Text) & ", "
        strSql &= "`id_cliente` = " & somenteDigitos(txtIdCliente.Text) & ", "
        ' Month and year are stored separately, taken from the competence picker.
        strSql &= "`mes_fatura` = " & dtpCompetencia.Value.Month & ", "
        strSql &= "`ano_fatura` = " & dtpCompetencia.Value.Year & ", "

        If getConfig("impostos.incidePisCofins") = "S" Then
            ' PIS and COFINS are taken on the total minus the ICMS, while calculaRetencoes uses
            ' the full total. SetDoubleMySql writes the result with a "." decimal point, so
            ' 1234,56 becomes "1234.56".
            strSql &= "`valor_pis` = " & SetDoubleMySql(calculaRetencaoPis(txtValorTotal.Text - txtValorIcms.Text)) & ", "
            strSql &= "`valor_cofins` = " & SetDoubleMySql(calculaRetencaoCofins(txtValorTotal.Text - txtValorIcms.Text)) & ", "
        Else
            strSql &= "`valor_pis` = 0, "
            strSql &= "`valor_cofins` = 0, "
        End If

        ' CDbl reads the text in the current culture, and the comma is then swapped for a dot.
        ' Example with a comma-decimal culture: "1.234,56" becomes 1234.56, printed "1234,56", and
        ' written as 1234.56.
        strSql &= "`aliquota_icms` = " & Replace(CDbl(txtAliquotaIcms.Text), ",", ".") & ", "
        strSql &= "`valor_icms` = " & Replace(CDbl(txtValorIcms.Text), ",", ".") & ", "
        strSql &= "`valor_total` = " & Replace(CDbl(txtValorTotal.Text), ",", ".") & ", "
        strSql &= "`valor_extenso` = '" & Extenso(txtValorTotal.Text) & "', "
        strSql &= "`data_emissao` = '" & Format(dtpDataEmissao.Value, "yyyy-MM-dd") & "', "
        ' A Boolean concatenates as True or False, which MySQL accepts as boolean literals.
        strSql &= "`geracao_propria` = " & optGeracaoPropria.Checked & ", "
        strSql &= "`fornecimento` = " & optFornecimento.Checked & " "

        If txtNumFatura.Text.Trim <> "" Then
            ' Only an edit adds the WHERE clause, limiting the UPDATE to this invoice.
            strSql &= "WHERE `id_fatura` = " & somenteDigitos(txtNumFatura.Text) & " "
        End If

        ' Executar's result decides whether anything else is written.
        If Not Executar(strSql, True) Then Exit Sub

        If txtNumFatura.Text.Trim = "" Then
            'obtém o id da nova fatura, que será armazenado
            'nos itens de fatura e nas parcelas dessa fatura
            strSql = "SELECT MAX(`id_fatura`) AS `novoId` "
            ' The new key is taken as the highest id right after the INSERT, and the items and
            ' installments below are tied to it.
            strSql &= "FROM `faturas` "

            If Consultar(strSql, rsDados) Then
                ' An empty table gives NULL, which is taken as 1. On edits intNovoId stays 0, and
                ' the final message relies on that.
                intNovoId = IIf(IsDBNull(rsDados.Fields("novoId").Value), 1, rsDados.Fields("novoId").Value)
            End If

            ' The recordset is closed only here, on the new-invoice path, where it was opened.
            rsDados.Close()

        End If

        ' nesse ponto, não importa se é uma nova fatura ou se é edição

        'insere cada item da composição da fatura em outra tabela (faturas_itens). 
        'Os itens de fatura são sempre inseridos por linhas

        'antes, exclua todos os itens que existem nessa fatura (isso funciona inclusive para alterações)
        strSql = "DELETE "
        ' All items of the invoice are deleted first and then re-inserted from the list, so an
        ' edit needs no row matching.
        strSql &= "FROM `faturas_itens` "
        strSql &= "WHERE `id_fatura` = "

        If txtNumFatura.Text.Trim = "" Then
            strSql &= intNovoId & " "
        Else
            strSql &= somenteDigitos(txtNumFatura.Text) & " "
        End If

        ' Remembers the NFe number only when the delete succeeded. CalcularFatura proposes that
        ' number plus one for the next blank invoice.
        If Executar(strSql, True) Then
            'armazena o último número de NFe que foi lançado nessa 
            'fatura (no caso de alterações, garante a regravação)
            setConfig("fatura.ultimoIdNFeUtilizado", somenteDigitos(txtNFe.Text), "")
        End If

        Dim i As Integer

        'depois, insere todos os itens nesta fatura. Se possui itens, grava agora
        For i = 0 To lvComposicao.Items.Count - 1

            ' One INSERT per list row, reading the cells by the column order that localizarFatura
            ' and the item form use. The result of each Executar call is not checked.
            strSql = "INSERT INTO `faturas_itens` SET "
            strSql &= "`id_fatura` = " & IIf(txtNumFatura.Text.Trim = "", intNovoId, somenteDigitos(txtNumFatura.Text)) & ", "
            ' Item type and CFOP go in unquoted as numbers, while description and unit are quoted
            ' and escaped.
            strSql &= "`id_tipo_item` = " & lvComposicao.Items(i).SubItems(9).Text & ", "
            strSql &= "`descricao` = '" & escaparTextoSql(lvComposicao.Items(i).SubItems(0).Text) & "', "
            strSql &= "`cfop` = " & lvComposicao.Items(i).SubItems(5).Text & ", "
            strSql &= "`unidade` = '" & escaparTextoSql(lvComposicao.Items(i).SubItems(6).Text) & "', "
            strSql &= "`quantidade` = " & Replace(CDbl(lvComposicao.Items(i).SubItems(3).Text), ",", ".") & ", "
            strSql &= "`valor_unitario` = " & Replace(CDbl(lvComposicao.Items(i).SubItems(4).Text), ",", ".") & ", "
            strSql &= "`base_icms` = " & Replace(CDbl(lvComposicao.Items(i).SubItems(7).Text), ",", ".") & ", "
            strSql &= "`aliquota_icms` = " & Replace(CDbl(lvComposicao.Items(i).SubItems(8).Text), ",", ".") & ", "
            strSql &= "`valor_icms` = " & Replace(CDbl(lvComposicao.Items(i).SubItems(1).Text), ",", ".") & ", "
            strSql &= "`valor_total` = " & Replace(CDbl(lvComposicao.Items(i).SubItems(2).Text), ",", ".") & " "

            Executar(strSql, True)

        Next

        'exclui as parcelas desta fatura para gravar novamente, pois pode ser que elas tenham sido alteradas (essas condições já foram checadas em faturaTravada)
        If txtNumFatura.Text.Trim <> "" Then
            ' Only an existing invoice can already have installments, so only edits delete them
            ' before the rewrite.
            Executar("DELETE FROM `parcelas` WHERE `id_fatura` = " & somenteDigitos(txtNumFatura.Text) & " ", True)
        End If

        'a tabela parcelas armazenará cada parcela dessa fatura
        'e fará referência à tabela fatura pela chave primária id_fatura
        Dim intCont As Integer

        ' lvParcelas must hold one row per installment, in A, B, C order, as geraParcelas builds
        ' it for the current state of chkParcelaUnica. Row intCont - 1 supplies the due date from
        ' SubItems(1) and the value from SubItems(2); when that box changed after the last
        ' calculation, the rows are generated again here.
        If lvParcelas.Items.Count <> IIf(chkParcelaUnica.Checked, 1, 3) Then geraParcelas(txtValorTotal.Text)
        For intCont = 1 To IIf(chkParcelaUnica.Checked, 1, 3)

            strSql = "INSERT INTO `parcelas` SET "
            strSql &= "`id_fatura` = " & IIf(txtNumFatura.Text.Trim = "", intNovoId, somenteDigitos(txtNumFatura.Text)) & ", "
            strSql &= "`id_parcela` = " & intCont & ", "
            strSql &= "`id_sub_parcela` = 1, "
            ' The value cell holds "Standard" text; CDbl reads it back before the comma is turned
            ' into a dot.
            strSql &= "`valor_parcela` = " & Replace(CDbl(lvParcelas.Items(intCont - 1).SubItems(2).Text.Trim), ",", ".") & ", "
            ' CDate parses the displayed due date, which is rewritten as yyyy-MM-dd for MySQL.
            strSql &= "`data_vencimento` = '" & Format(CDate(lvParcelas.Items(intCont - 1).SubItems(1).Text.Trim), "yyyy-MM-dd") & "', "
            strSql &= "`data_criacao` = '" & Format(Now, "yyyy-MM-dd") & "' "

            Executar(strSql, True)

        Next intCont

        If txtNumFatura.Text.Trim = "" Then
            ' Shows the new number, padded to three digits, on the form.
            txtNumFatura.Text = Format(intNovoId, "000")
        End If

        If intNovoId = 0 Then
            MsgBox("Fatura gravada com sucesso!", vbInformation)
        Else
            MsgBox("Nova fatura criada com sucesso!", vbInformation)
        End If

    End Sub

    Private Sub botaoProcurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoProcurar.Click

        ' This form is disabled while the invoice search window is open; the search window
        ' receives this form's Name.
        Me.Enabled = False
        frmLocalizarFaturas.formQueChamou = Me.Name
        frmLocalizarFaturas.Show(Me)

    End Sub

    ''' <summary>
    ''' Returns every field to the blank-invoice state and is used after loading fails, after
    ''' saving, and by the New button.
    ''' </summary>
    Private Sub limpaCampos()

        'esta rotina limpa todos os campos do formulário

        btProcurarCliente.Enabled = True
        btCalcular.Enabled = True

        txtNumFatura.Text = ""
        txtNFe.Text = ""
        ' dtpAtual is set before dtpCompetencia, so the ValueChanged handler sees equal months and
        ' does not shift the year.
        dtpAtual.Value = DateSerial(Year(Now), Month(Now), 1)
        dtpCompetencia.Value = DateSerial(Year(Now), Month(Now), 1)
        dtpDataEmissao.Value = Now

        ' Default options: own generation and supply. The partner buttons get the opposite value.
        optGeracaoPropria.Checked = True
        optComercializacao.Checked = Not optGeracaoPropria.Checked
        optFornecimento.Checked = True
        optSuprimento.Checked = Not optFornecimento.Checked

        txtIdCliente.Text = ""
        txtFinalCnpj.Text = ""
        txtRazaoSocial.Text = ""
        chkRetencao.Checked = False
        txtAliquotaRetencao.Text = ""

        lvComposicao.Items.Clear()

        ' Zero totals are written as display text, with a comma decimal in the two amounts.
        txtAliquotaIcms.Text = "0"
        txtValorIcms.Text = "0,00"
        txtValorTotal.Text = "0,00"

        lvRetencao.Items.Clear()
        ' Unchecked by default, so the next calculation produces three installments.
        chkParcelaUnica.Checked = False
        lvParcelas.Items.Clear()
        lbStatus.Text = ""
        txtNumFatura.Focus()

    End Sub

    Private Sub botaoNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoNova.Click

        'limpa os campos para começar um novo registro
        Call limpaCampos()
        ' After clearing, focus goes to the NFe box, since limpaCampos itself focuses the invoice
        ' number.
        txtNFe.Focus()

    End Sub

    Private Sub botaoCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoCancelar.Click

        'se existir uma fatura, perguntar se o usuário deseja 
        'realmente cancelar essa fatura antes de exibir o 
        'formulário de informação do motivo do cancelamento
        If txtNumFatura.Text <> "" Then

            ' Cancelling is offered only for an invoice that faturaTravada does not lock.
            ' Otherwise its reasons are shown.
            If faturaTravada(txtNumFatura.Text.Trim) = "" Then

                If MsgBox("Tem certeza de que deseja cancelar esta fatura?", vbQuestion + vbYesNo) = vbYes Then
                    ' This form is disabled and the reason window is opened modally, receiving
                    ' this form's name. cancelarFatura has no Private modifier, so other forms can
                    ' call it.
                    Me.Enabled = False
                    frmMotivoCancelamento.formQueChamou = Me.Name
                    frmMotivoCancelamento.ShowDialog(Me)
                End If

            Else

                MsgBox("A fatura não pode ser cancelada pelo(s) seguinte(s) motivo(s):" & vbNewLine & vbNewLine & faturaTravada(txtNumFatura.Text.Trim), vbExclamation)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Marks the current invoice as cancelled. It then logs the reason in `cancelamentos` and
    ''' clears the form through the New button.
    ''' </summary>
    Sub cancelarFatura(ByVal strMotivo As String)

        'marca a fatura como cancelada
        Dim strSql As String = ""

        strSql = "UPDATE `faturas` SET "
        strSql &= "`cancelada` = 'S' "
        strSql &= "WHERE `id_fatura` = " & somenteDigitos(txtNumFatura.Text) & " "

        Executar(strSql, True)

        'insere uma linha com o motivo do cancelamento na tabela `cancelamentos`
        strSql = "INSERT INTO `cancelamentos` SET "
        ' The log row carries this invoice and client, installment 0, no bank or payment date, and
        ' zero amounts.
        strSql &= "`id_fatura` = " & somenteDigitos(txtNumFatura.Text) & ", "
        strSql &= "`id_parcela` = 0, "
        strSql &= "`id_cliente` = " & somenteDigitos(txtIdCliente.Text) & ", "
        strSql &= "`id_banco` = NULL, "
        strSql &= "`id_usuario` = " & usuario.id & ", "
        strSql &= "`data_cancelamento` = '" & Format(Now, "yyyy-MM-dd") & "', "
        strSql &= "`data_pagamento` = NULL, "
        strSql &= "`valor_parcela` = 0, "
        strSql &= "`valor_retido` = 0, "
        strSql &= "`valor_pago` = 0, "
        ' The free-text reason is escaped because it is placed inside quotes.
        strSql &= "`motivo` = '" & escaparTextoSql(strMotivo) & "' "

        Executar(strSql, True)

        MsgBox("Fatura cancelada com sucesso!", vbInformation)
        ' Clicking New clears the form so the cancelled invoice is no longer on screen.
        botaoNova.PerformClick()

    End Sub

    Private Sub txtNFe_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNFe.GotFocus

        'seleciona todo o texto no evento GotFocus
        txtNFe.SelectAll()

    End Sub

    Private Sub txtNFe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNFe.KeyPress

        'somente números, backspace e delete
        somenteInteger(e.KeyChar, txtNFe, False)

    End Sub

    Private Sub txtIdCliente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIdCliente.GotFocus

        'seleciona todo o texto no evento GotFocus
        txtIdCliente.SelectAll()

    End Sub

    Private Sub txtIdCliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIdCliente.KeyPress

        'localiza o cliente pelo código quando a tecla enter é pressionada
        If e.KeyChar = ChrW(Keys.Enter) Then
            If txtIdCliente.Text.Trim = "" Then
                txtIdCliente.Text = ""
                txtRazaoSocial.Text = ""
            Else
                ' The text is converted implicitly to the Integer parameter of localizarCliente.
                Call localizarCliente(txtIdCliente.Text)
            End If
            txtIdCliente.SelectAll()
        End If

        'somente números, backspace e delete
        somenteInteger(e.KeyChar, txtIdCliente, False)

    End Sub

    Private Sub txtNumFatura_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumFatura.KeyPress

        'localiza a fatura pelo número quando a tecla enter é pressionada
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter on an empty number clears the whole form; a number loads that invoice.
            If txtNumFatura.Text.Trim = "" Then
                Call limpaCampos()
            Else
                Call localizarFatura(txtNumFatura.Text)
            End If
            txtNumFatura.SelectAll()
        End If

        'somente números, backspace e delete
        somenteInteger(e.KeyChar, txtNumFatura, False)

    End Sub

    Private Sub txtFinalCnpj_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFinalCnpj.GotFocus
        'seleciona todo o texto no evento GotFocus
        txtFinalCnpj.SelectAll()
    End Sub

    Private Sub txtFinalCnpj_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFinalCnpj.KeyPress

        'localiza o cliente pelo final do CNPJ quando a tecla enter é pressionada
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter on the CNPJ ending searches by it; an empty box clears the code, ending and
            ' name.
            If txtFinalCnpj.Text.Trim = "" Then
                txtIdCliente.Text = ""
                txtFinalCnpj.Text = ""
                txtRazaoSocial.Text = ""
            Else
                ' True switches localizarCliente to matching the last six CNPJ characters instead
                ' of the client key.
                Call localizarCliente(txtFinalCnpj.Text, True)
            End If
            txtFinalCnpj.SelectAll()
        End If

        'somente números, backspace e delete
        somenteInteger(e.KeyChar, txtFinalCnpj, False)


    End Sub

    Private Sub btCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCalcular.Click

        Call CalcularFatura()

    End Sub

    ''' <summary>
    ''' Totals the item list and sets the ICMS rate from the client's state when its flag is 1. It
    ''' then writes the totals and refreshes the retentions and installments. It needs a client that
    ''' resolved to a name, and otherwise jumps to sair.
    ''' </summary>
    Sub CalcularFatura()

        Dim rsDados As New ADODB.Recordset
        Dim dblValorItem, dblValorIcms, dblValorTotal, dblValorTotalIcms As Double
        Dim strSql As String = ""
        Dim lvTemp As ListViewItem
        Dim strDescricao As String = ""

        dblValorItem = 0
        dblValorIcms = 0
        dblValorTotal = 0
        dblValorTotalIcms = 0

        '------------------------------------
        'verificações antes de fazer os cálculos
        '------------------------------------

        'checa se o cliente foi selecionado
        If txtIdCliente.Text.Trim = "" Or txtRazaoSocial.Text.Trim = "" Then
            MsgBox("Por favor, selecione um cliente.", vbExclamation)
            txtIdCliente.Focus()
            GoTo sair
        End If

        If txtNFe.Text.Trim = "" Then
            ' A blank NFe box gets the last recorded NFe number plus one, or 1 when none is
            ' recorded.
            txtNFe.Text = IIf(getConfig("fatura.ultimoIdNFeUtilizado") = "", 1, Val(getConfig("fatura.ultimoIdNFeUtilizado")) + 1)
        End If

        'lê cada item da listview de composição da fatura para obter os totais
        For Each lvTemp In lvComposicao.Items

            strDescricao = lvTemp.Text
            ' Column 2 is the item value and column 1 its ICMS. The invoice total adds both, and
            ' the ICMS total adds column 1 alone. Example: items (100, 18) and (50, 9) give ICMS
            ' 27 and total 177.
            dblValorItem = lvTemp.SubItems(2).Text
            dblValorIcms = lvTemp.SubItems(1).Text
            dblValorTotalIcms += dblValorIcms
            dblValorTotal += dblValorItem + dblValorIcms

        Next

        ' The client flag loaded into txtIcms decides whether a rate is looked up with
        ' getAliquotaIcms for the client's state. Any other value keeps the rate at zero.
        If txtIcms.Text = 1 Then
            txtAliquotaIcms.Text = getAliquotaIcms(txtUf.Text)
        Else
            'Se este for um cliente (devido ao lote de faturas) que aparentemente não recolhe icms, então a alíquota deve permanecer zerada.
            txtAliquotaIcms.Text = "0"
        End If

        txtValorIcms.Text = Format(dblValorTotalIcms, "Standard")
        strDescricao = getConfig("fatura.descricao.consumoFaturado")

        'inclui quase que instantaneamente o novo item inserido em 
        'lvComposicao na soma dos itens visíveis no cadastro
        txtValorTotal.Text = Format(dblValorTotal, "Standard")

        'calcula as retenções para exibição
        calculaRetencoes(txtValorTotal.Text, txtAliquotaRetencao.Text.Trim)

        'as parcelas são sempre geradas novamente a cada cálculo,
        'assim o usuário terá todas as parcelas quebradas centavo
        'por centavo em caso de pagamento por algum banco coletor
        geraParcelas(txtValorTotal.Text)

sair:

    End Sub

    Private Sub btAddItemFatura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddItemFatura.Click

        ' An item can only be added once a client code is typed, because the CFOP list depends on
        ' the client's state.
        If txtIdCliente.Text = "" Then
            MsgBox("Por favor, informe o código do cliente antes de inserir um item na fatura!", vbExclamation)
            txtIdCliente.Focus()
            GoTo sair
        End If

        Dim formInserirItem As New frmAddItemFatura

        ' The CFOP list argument depends on whether the client's state matches the company's
        ' state.
        If getUfCliente(txtIdCliente.Text) = getUfEmpresa() Then
            CarregaCfopAtivo(formInserirItem.cmbCfop, 5)
        Else
            CarregaCfopAtivo(formInserirItem.cmbCfop, 6)
        End If

        ' The item form is opened non-modally in add mode, owned by this form.
        formInserirItem.novoItem = True
        formInserirItem.Show(Me)

sair:

    End Sub

    Private Sub btRemItemFatura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemItemFatura.Click

        ' remove apenas um item por vez: a listview não permite 
        ' seleção múltipla e os valores do item removido são perdidos

        If lvComposicao.SelectedItems.Count = 1 Then
            lvComposicao.SelectedItems(0).Remove()

            'recalcula toda a fatura após a remoção do item
            Call CalcularFatura()

        End If

    End Sub

    Private Sub lvComposicao_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvComposicao.DoubleClick

        ' Opens the item form in edit mode, filled from the selected row, so a row must be
        ' selected.
        Dim formInserirItem As New frmAddItemFatura

        If getUfCliente(txtIdCliente.Text) = getUfEmpresa() Then
            CarregaCfopAtivo(formInserirItem.cmbCfop, 5)
        Else
            CarregaCfopAtivo(formInserirItem.cmbCfop, 6)
        End If

        ' The item type is matched by its two-digit prefix plus ". ". Example: type 3 is searched
        ' as "03. ".
        formInserirItem.cmbTipoItem.SelectedIndex = formInserirItem.cmbTipoItem.FindString(Format(CInt(lvComposicao.SelectedItems(0).SubItems(9).Text), "00") & ". ")
        ' The CFOP is matched by its first four characters followed by " - ".
        formInserirItem.cmbCfop.SelectedIndex = formInserirItem.cmbCfop.FindString(Strings.Left(lvComposicao.SelectedItems(0).SubItems(5).Text, 4) & " - ")
        formInserirItem.txtDescricao.Text = lvComposicao.SelectedItems(0).Text
        formInserirItem.txtQuantidade.Text = lvComposicao.SelectedItems(0).SubItems(3).Text
        formInserirItem.txtValorUnitario.Text = lvComposicao.SelectedItems(0).SubItems(4).Text
        ' The unit must match an entry exactly; when none matches, SelectedIndex gets -1 and the
        ' combo is left empty.
        formInserirItem.cmbUnidade.SelectedIndex = formInserirItem.cmbUnidade.FindStringExact(lvComposicao.SelectedItems(0).SubItems(6).Text)


        ' False puts the item form in edit mode rather than add mode.
        formInserirItem.novoItem = False
        formInserirItem.Show(Me)

    End Sub

    Private Sub txtNFe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNFe.TextChanged

    End Sub

End Class
