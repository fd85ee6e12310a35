''' <summary>
''' Lists invoices or installments already marked as exported to the finance module and reverses the
''' chosen ones. Two radio buttons pick the mode: billing, filtered by a competence month, or
''' collection, filtered by a payment-date range. Analisar runs the query for the active mode and
''' fills listLanctos. Estornar then walks the checked rows, calls the reversal routines and, on
''' success, clears the export date. The reversal button is enabled only after an analysis returns
''' rows. LimparCampos resets the controls whenever the mode changes or a reversal finishes.
''' </summary>
Public Class frmIntegracaoFinanceiroEstorno

    Private Sub frmIntegracaoFinanceiroEstorno_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub dtpCompetencia_ValueChanged(sender As Object, e As EventArgs) Handles dtpCompetencia.ValueChanged
        ' dtpAnterior and dtpAtual keep the last two values of the competence picker, so the
        ' handler can tell when the month wrapped without the year changing.
        Me.dtpAnterior.Value = Me.dtpAtual.Value
        Me.dtpAtual.Value = Me.dtpCompetencia.Value
        ' A change from December to January keeps the old year, so it is pushed to the next year.
        ' For example, December of year Y becomes January of year Y+1, and the reverse case goes
        ' back a year. The string is converted to a date using the current culture. Setting Value
        ' fires this handler again, but both months are then equal, so it does not recurse
        ' further.
        If Month(Me.dtpCompetencia.Value) = 1 And Month(Me.dtpAnterior.Value) = 12 Then
            Me.dtpCompetencia.Value = "01" & "/" & Year(dtpAnterior.Value) + 1
        ElseIf Month(Me.dtpCompetencia.Value) = 12 And Month(Me.dtpAnterior.Value) = 1 Then
            Me.dtpCompetencia.Value = "12" & "/" & Year(dtpAnterior.Value) - 1
        End If
    End Sub

    Private Sub rbFaturamento_CheckedChanged(sender As Object, e As EventArgs) Handles rbFaturamento.CheckedChanged
        If rbFaturamento.Checked Then
            dtpCompetencia.Enabled = True
            dtpCompetencia.Visible = True
            dtInicial.Enabled = False
            dtInicial.Visible = False
            dtFinal.Enabled = False
            dtFinal.Visible = False
            lblAteh.Visible = False
            LimparCampos()
        End If
    End Sub

    Private Sub rbArrecadacao_CheckedChanged(sender As Object, e As EventArgs) Handles rbArrecadacao.CheckedChanged
        If rbArrecadacao.Checked Then
            dtpCompetencia.Enabled = False
            dtpCompetencia.Visible = False
            dtInicial.Enabled = True
            dtInicial.Visible = True
            dtFinal.Enabled = True
            dtFinal.Visible = True
            lblAteh.Visible = True
            LimparCampos()
        End If
    End Sub

    Private Sub btAnalise_Click(sender As Object, e As EventArgs) Handles btAnalise.Click
        Analisar()
    End Sub

    Private Sub Analisar()
        Dim Rst As ADODB.Recordset
        Dim sSQL As String = ""

        Rst = New ADODB.Recordset

        listLanctos.Items.Clear()

        If rbFaturamento.Checked Then
            ' Billing rows have no installment or payment date. A constant id_parcela and today's
            ' date keep the columns in the same shape as the collection query, and the row loop
            ' shows "-" for both.
            sSQL = "SELECT `id_cliente`, " _
                         & "`id_fatura`, " _
                         & "9 AS `id_parcela`, " _
                         & "`data_emissao`, " _
                         & "`valor_total`, " _
                         & "'" & Format(Now, "yyyy-MM-dd") & "' AS `data_pagamento` "
            sSQL &= "FROM `faturas` "
            sSQL &= "WHERE `mes_fatura` = " & dtpCompetencia.Value.Month & " "
            sSQL &= "AND `ano_fatura` = " & dtpCompetencia.Value.Year & " "
            ' Only exported, non-cancelled invoices are listed. The export date that Estornar
            ' clears is what makes a row drop out of this query.
            sSQL &= "AND `data_exportacao_financeiro` IS NOT NULL "
            sSQL &= "AND `cancelada` = 'N' "
        Else
            sSQL = "SELECT `f`.`id_cliente`, " _
                         & "`p`.`id_fatura`, " _
                         & "`p`.`id_parcela`," _
                         & "`data_emissao`, " _
                         & "`p`.`valor_parcela`, " _
                         & "`p`.`data_pagamento` "
            sSQL &= "FROM `faturas` `f`, `parcelas` `p` "
            sSQL &= "WHERE `f`.`id_fatura` = `p`.`id_fatura` "
            ' The range is inclusive of both ends, compared as yyyy-MM-dd text.
            sSQL &= "AND `p`.`data_pagamento` " _
                  & "BETWEEN '" & Format(dtInicial.Value, "yyyy-MM-dd") _
                  & "' AND '" & Format(dtFinal.Value, "yyyy-MM-dd") & "' "
            sSQL &= "AND `p`.`data_exportacao_financeiro` IS NOT NULL "
            sSQL &= "AND `f`.`cancelada` = 'N' "
        End If

        If Consultar(sSQL, Rst) Then
            Do While Not Rst.EOF
                ' The subitem order is fixed at client id, name, invoice, installment, value and
                ' payment date. Estornar reads the invoice from index 2 and the installment from
                ' index 3.
                listLanctos.Items.Add(Rst.Fields("id_cliente").Value)
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(getNomeCliente(CInt(Rst.Fields("id_cliente").Value)))
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(Rst.Fields("id_fatura").Value)
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(IIf(rbFaturamento.Checked, "-", Rst.Fields("id_parcela").Value))
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(Format(Rst.Fields(IIf(rbFaturamento.Checked, "valor_total", "valor_parcela")).Value, "Standard"))
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(IIf(rbFaturamento.Checked, "-", Rst.Fields("data_pagamento").Value))
                ' Every row starts checked, so the whole result is reversed unless the user
                ' unchecks rows.
                listLanctos.Items(listLanctos.Items.Count - 1).Checked = True
                ' Lets the window repaint while long result sets load.
                Application.DoEvents()
                Rst.MoveNext()
            Loop
            Rst.Close()
        End If

        If listLanctos.Items.Count > 0 Then
            btEstornar.Enabled = True
        Else
            MsgBox("Não existem lançamentos no período informado!", MsgBoxStyle.Information)
            btEstornar.Enabled = False
        End If
    End Sub

    Private Sub btEstornar_Click(sender As Object, e As EventArgs) Handles btEstornar.Click
        Estornar()
    End Sub

    Private Sub Estornar()
        Dim item As ListViewItem
        Dim sSQL As String = ""

        ' Maximum counts all rows, not only the checked ones, so the bar may stop short of full.
        pBar.Minimum = 1
        pBar.Maximum = listLanctos.Items.Count
        pBar.Value = 1
        pBar.Visible = True

        For Each item In listLanctos.CheckedItems
            If rbFaturamento.Checked Then
                ' VB's And does not short-circuit, so both reversal routines run even when the
                ' first returns False. The export date is cleared only when both succeed.
                If EstornarContasReceber(CInt(item.SubItems(2).Text)) And EstornarContasPagar(CInt(item.SubItems(2).Text)) Then
                    'limpa data de exportação
                    sSQL = "UPDATE `faturas` SET "
                    sSQL &= "`data_exportacao_financeiro` = NULL "
                    sSQL &= "WHERE `id_fatura` = " & item.SubItems(2).Text & " "
                    ' Clearing data_exportacao_financeiro removes the invoice from later billing
                    ' analyses.
                    Executar(sSQL, True)
                Else
                    MsgBox("Ocorreu um erro ao estornar a provisão da fatura " & item.SubItems(2).Text & "!", MsgBoxStyle.Exclamation)
                End If
            Else
                ' Installment rows are reversed one at a time, keyed by invoice and installment,
                ' which are read back from the list text.
                If EstornarRecebimento(CInt(item.SubItems(2).Text), CInt(item.SubItems(3).Text)) Then
                    'limpa data de exportação
                    sSQL = "UPDATE `parcelas` SET "
                    sSQL &= "`data_exportacao_financeiro` = NULL "
                    sSQL &= "WHERE `id_fatura` = " & item.SubItems(2).Text & " "
                    sSQL &= "AND `id_parcela` = " & item.SubItems(3).Text & " "
                    Executar(sSQL, True)
                Else
                    MsgBox("Ocorreu um erro ao estornar o recebimento da parcela " & item.SubItems(3).Text & " da fatura " & item.SubItems(2).Text & "!", MsgBoxStyle.Exclamation)
                End If
            End If

            pBar.PerformStep()
        Next

        MsgBox("Concluído", MsgBoxStyle.Information)

        ' Clears the list and disables the reversal button, so a fresh analysis is needed before
        ' reversing again.
        LimparCampos()
    End Sub

    Private Sub frmIntegracaoFinanceiroEstorno_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape acts only without Ctrl held, and suppressing the key stops it reaching the
        ' focused control.
        If e.Control Then
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmIntegracaoFinanceiroEstorno_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Applies the Explorer visual style to the list through the Win32 theming call.
        SetWindowTheme(listLanctos.Handle, "explorer", Nothing)

        ' Setting the first day of the current month also runs the competence ValueChanged handler
        ' once.
        dtpCompetencia.Value = DateSerial(Now.Year, Now.Month, 1)

        LimparCampos()
    End Sub

    Private Sub LimparCampos()
        btAnalise.Enabled = True
        btEstornar.Enabled = False
        If rbFaturamento.Checked Then
            ' Only the inputs of the active mode are reset. For collection, the range runs from
            ' day 1 to DaysInMonth, for example the 1st to the 29th in a leap-year February.
            dtpCompetencia.Value = DateSerial(Now.Year, Now.Month, 1)
        Else
            dtInicial.Value = DateSerial(Now.Year, Now.Month, 1)
            dtFinal.Value = DateSerial(Now.Year, Now.Month, System.DateTime.DaysInMonth(Now.Year, Now.Month))
        End If
        listLanctos.Items.Clear()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btSelAll_Click(sender As Object, e As EventArgs) Handles btSelAll.Click
        ' Select-all and select-none change only the check state of rows, which is what Estornar
        ' iterates.
        checkAllListViewItens(Me.listLanctos)
    End Sub

    Private Sub btSelNone_Click(sender As Object, e As EventArgs) Handles btSelNone.Click
        unCheckAllListViewItens(Me.listLanctos)
    End Sub
End Class
