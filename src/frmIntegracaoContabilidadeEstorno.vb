' Lists accounting entries that were already exported so the user can reverse them, in one of two
' modes: whole invoices for a billing month (rbFaturamento) or installment payments within a date
' range (rbArrecadacao). analise queries the database through Consultar, fills listLanctos with
' pre-checked rows and passes the covered yyyyMM periods to VerificaLote, which decides whether
' btEstornar is enabled. estornar then reads fixed columns from each checked row and passes them
' to EstornarFatura or EstornarRecebimento. Because of this, analise must run before estornar, and
' LimparCampos clears the list whenever the mode changes or a reversal ends.
Imports ADODB

Public Class frmIntegracaoContabilidadeEstorno

    ''' <summary>
    ''' Requires the form to be shown with an owner; if Owner is Nothing, this access throws.
    ''' </summary>
    Private Sub frmContabilizacaoEstorno_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' dtpAnterior and dtpAtual keep the previous and current picker values, so a month that wraps
    ''' without a year change is detected. Example: moving from Dec 2023 to Jan 2023 sets the value
    ''' to 01/2024. That assignment re-enters this handler with both months equal to 1, so the
    ''' recursion stops.
    ''' </summary>
    Private Sub dtpCompetencia_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        dtpAnterior.Value = dtpAtual.Value
        dtpAtual.Value = dtpCompetencia.Value

        If (Month(dtpCompetencia.Value) = 1) And (Month(dtpAnterior.Value) = 12) Then
            dtpCompetencia.Value = "01/" & Year(dtpAnterior.Value) + 1
        ElseIf (Month(dtpCompetencia.Value) = 12) And (Month(dtpAnterior.Value) = 1) Then
            dtpCompetencia.Value = "12/" & Year(dtpAnterior.Value) - 1
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both radio buttons, so each handler acts only for the button that
    ''' became checked. Clearing the list keeps rows from one mode from being reversed with the
    ''' other mode's column meanings.
    ''' </summary>
    Private Sub rbFaturamento_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbFaturamento.CheckedChanged
        If rbFaturamento.Checked Then
            dtpCompetencia.Enabled = True
            dtpCompetencia.Visible = True
            dtInicial.Enabled = False
            dtInicial.Visible = False
            dtFinal.Enabled = False
            dtFinal.Visible = False
            lblAteh.Visible = False

            Call LimparCampos()
        End If
    End Sub

    Private Sub rbArrecadacao_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbArrecadacao.CheckedChanged
        If rbArrecadacao.Checked Then
            dtpCompetencia.Enabled = False
            dtpCompetencia.Visible = False
            dtInicial.Enabled = True
            dtInicial.Visible = True
            dtFinal.Enabled = True
            dtFinal.Visible = True
            lblAteh.Visible = True

            Call LimparCampos()
        End If
    End Sub

    Private Sub btAnalise_Click(sender As System.Object, e As System.EventArgs) Handles btAnalise.Click
        Call analise()
    End Sub

    Private Sub analise()
        'Exibe os itens a serem estornados.
        Dim sql As String = ""
        Dim rst As Recordset = New Recordset
        Dim data As Date = Nothing

        ' Seeds the setting with "S" the first time, when it is empty.
        If getConfig("contab.contabilizarFaturasPelaDataDeEmissao") = "" Then
            setConfig("contab.contabilizarFaturasPelaDataDeEmissao", "S", "Indica se as faturas devem ser contabilizadas pela competência ou pela data de emissão.")
        End If

        Dim pelaDtEmissao As Boolean = IIf(getConfig("contab.contabilizarFaturasPelaDataDeEmissao") = "S", True, False)

        'Preenchimento da listagem de estorno
        listLanctos.Items.Clear()

        If rbFaturamento.Checked Then
            ' Fills the installment, sub-installment and payment-date columns with constants so
            ' that both modes return the same column names. Only exported, non-cancelled invoices
            ' of the chosen month and year are selected.
            sql = "SELECT `id_cliente`, `id_fatura`, 0 AS `id_parcela`, 9 AS `id_sub_parcela`, `data_emissao`, `valor_total`, '" & _
            Format(Now, "yyyy-MM-dd") & "' AS `data_pagamento` "
            sql = sql & "FROM `faturas` "
            sql = sql & "WHERE `mes_fatura` = " & dtpCompetencia.Value.Month & " "
            sql = sql & "AND `ano_fatura` = " & dtpCompetencia.Value.Year & " "
            sql = sql & "AND `data_exportacao_contabil` IS NOT NULL "
            sql = sql & "AND `cancelada` = 'N' "

        Else
            ' Joins installments to their invoices and keeps payments dated inside the inclusive
            ' range.
            sql = "SELECT `f`.`id_cliente`, `p`.`id_fatura`, `p`.`id_parcela`, `p`.`id_sub_parcela`, `data_emissao`, `p`.`valor_parcela`, `p`.`data_pagamento` "
            sql = sql & "FROM `faturas` `f`, `parcelas` `p` "
            sql = sql & "WHERE `f`.`id_fatura` = `p`.`id_fatura` "
            sql = sql & "AND `p`.`data_pagamento` BETWEEN '" & _
            Format(dtInicial.Value, "yyyy-MM-dd") & "' " & _
            "AND '" & Format(dtFinal.Value, "yyyy-MM-dd") & "' "
            sql = sql & "AND `p`.`data_exportacao_contabil` IS NOT NULL "
            sql = sql & "AND `f`.`cancelada` = 'N' "

        End If

        If Consultar(sql, rst) Then
            While Not rst.EOF
                data = rst.Fields("data_emissao").Value
                ' Column layout: 0 client id, 1 client name, 2 invoice id, 3 installment, 4
                ' amount, 5 payment date, 6 sub-installment. estornar reads columns 2, 3 and 6 by
                ' index, so this order must not change.
                listLanctos.Items.Add(rst.Fields("id_cliente").Value)
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(getNomeCliente(CInt(rst.Fields("id_cliente").Value)))
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(rst.Fields("id_fatura").Value)
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(IIf(rbFaturamento.Checked, "-", rst.Fields("id_parcela").Value))
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(Format(rst.Fields(IIf(rbFaturamento.Checked, "valor_total", "valor_parcela")).Value, "Standard"))
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(IIf(rbFaturamento.Checked, "-", rst.Fields("data_pagamento").Value))
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(IIf(rbFaturamento.Checked, "-", rst.Fields("id_sub_parcela").Value))
                ' Rows start checked, so every listed entry is reversed unless the user unchecks
                ' it.
                listLanctos.Items(listLanctos.Items.Count - 1).Checked = True
                Application.DoEvents()

                rst.MoveNext()
            End While
            rst.Close()
        End If

        'Verificação do status do lote

        If listLanctos.Items.Count > 0 Then
            ' Starts with the competence month, e.g. March 2024 becomes 202403. In payment mode
            ' this is replaced by every month in the range: 15/01/2024 to 10/03/2024 gives a
            ' DateDiff of 2, and j from 0 to 2 yields 202401, 202402 and 202403.
            Dim periodo As Integer() = New Integer(0) {CInt(Format(dtpCompetencia.Value, "yyyyMM"))}
            If rbArrecadacao.Checked Then
                Dim totalMeses As Double = DateDiff(DateInterval.Month, dtInicial.Value, dtFinal.Value)
                If totalMeses > 0 Then
                    Dim dtEmissao As Date = dtInicial.Value
                    For j As Double = 0 To totalMeses
                        ReDim Preserve periodo(CInt(j))
                        periodo(CInt(j)) = Format(dtEmissao.AddMonths(j), "yyyyMM")
                    Next
                Else
                    ' A range inside one month, or an end before the start, gives a single period:
                    ' the start date's month.
                    ReDim periodo(0)
                    periodo(0) = Format(dtInicial.Value, "yyyyMM")
                End If
            End If

            If VerificaLote(periodo, rbFaturamento.Checked, False) Then
                btEstornar.Enabled = True
            Else
                btEstornar.Enabled = False
            End If
        Else
            MsgBox("Não existem lançamentos no período informado!", MsgBoxStyle.Information)
            btEstornar.Enabled = False
        End If
    End Sub


    Private Sub btEstornar_Click(sender As System.Object, e As System.EventArgs) Handles btEstornar.Click
        Call estornar()
    End Sub

    Private Sub estornar()
        pBar.Minimum = 0
        ' One progress step per checked row.
        pBar.Maximum = listLanctos.CheckedItems.Count
        pBar.Value = pBar.Minimum
        pBar.Visible = True

        Dim espera As New frmAguarde

        espera.Show(Me)

        If rbFaturamento.Checked Then
            ' Only the invoice id from column 2 identifies an invoice reversal.
            For Each regItem As ListViewItem In listLanctos.CheckedItems
                'Estorna a fatura
                EstornarFatura(regItem.SubItems(2).Text)
                pBar.PerformStep()

            Next
        Else
            ' Column 3 holds the installment and column 6 the sub-installment, both written by
            ' analise.
            For Each regItem As ListViewItem In listLanctos.CheckedItems
                'Estorna o recebimento
                EstornarRecebimento(regItem.SubItems(2).Text, regItem.SubItems(3).Text, regItem.SubItems(6).Text)
                pBar.PerformStep()

            Next
        End If

        pBar.Visible = False

        espera.Close()
        MsgBox("Estorno concluído com sucesso!", MsgBoxStyle.Information)

        ' Clears the list and disables btEstornar, so a new reversal needs a fresh analysis.
        LimparCampos()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btSelAll_Click(sender As Object, e As EventArgs) Handles btSelAll.Click
        checkAllListViewItens(Me.listLanctos)
    End Sub

    Private Sub btSelNone_Click(sender As Object, e As EventArgs) Handles btSelNone.Click
        unCheckAllListViewItens(Me.listLanctos)
    End Sub

    ''' <summary>
    ''' Resets only the active mode's dates to the current month. For February 2024, the range
    ''' becomes 01/02 to 29/02 via DaysInMonth.
    ''' </summary>
    Private Sub LimparCampos()
        'Limpa os campos e a listagem
        btAnalise.Enabled = True
        btEstornar.Enabled = False
        If rbFaturamento.Checked Then
            ' This assignment also raises dtpCompetencia_ValueChanged, which refreshes dtpAnterior
            ' and dtpAtual.
            dtpCompetencia.Value = DateSerial(Now.Year, Now.Month, 1)
        Else
            dtInicial.Value = DateSerial(Now.Year, Now.Month, 1)
            dtFinal.Value = DateSerial(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month))
        End If

        listLanctos.Items.Clear()

    End Sub

    Private Sub frmIntegracaoContabilidadeEstorno_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Escape closes through btFechar, so it follows the same path as clicking the
                    ' button. SuppressKeyPress stops the key from reaching the focused control.
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmContabilizacaoEstorno_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Applies the Explorer visual style to the list view through the Win32 SetWindowTheme
        ' call.
        SetWindowTheme(listLanctos.Handle, "explorer", Nothing)
        dtpCompetencia.Value = DateSerial(Now.Year, Now.Month, 1)

        LimparCampos()
    End Sub
End Class
