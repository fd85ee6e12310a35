''' <summary>
''' Lists invoices of a month or paid instalments of a period not yet posted to accounting and posts
''' the checked ones. The counterpart of frmIntegracaoContabilidadeEstorno.
''' </summary>
Public Class frmIntegracaoContabilidadeLancto

    Private Sub frmIntegracaoContabilidadeLancto_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        ' Disposing here means each opening needs a new instance.
        Me.Dispose()
    End Sub

    Private Sub dtpCompetencia_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        ' The month field wraps within the year; the hidden pickers detect the wrap and move the year.
        dtpAnterior.Value = dtpAtual.Value
        dtpAtual.Value = dtpCompetencia.Value

        ' Example: stepping the month up from December of year Y shows January of Y, so the value
        ' becomes January 1 of Y+1. That assignment raises this event again, but both months are
        ' then January and nothing more changes.
        If (Month(dtpCompetencia.Value) = 1) And (Month(dtpAnterior.Value) = 12) Then
            dtpCompetencia.Value = DateSerial(Year(dtpAnterior.Value) + 1, 1, 1)
        ElseIf (Month(dtpCompetencia.Value) = 12) And (Month(dtpAnterior.Value) = 1) Then
            dtpCompetencia.Value = DateSerial(Year(dtpAnterior.Value) - 1, 12, 1)
        End If
    End Sub

    Private Sub rbFaturamento_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbFaturamento.CheckedChanged
        ' Each mode shows only its own date controls and clears the list, so a previous analysis
        ' is never posted under the other mode.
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
        'Exibe os itens ainda não contabilizados.
        Dim rst As New Recordset
        Dim periodo As New List(Of Integer)

        listLanctos.Items.Clear()

        If rbFaturamento.Checked Then
            ' Invoice mode returns the chosen month's invoices that are neither posted nor
            ' cancelled; the constant columns match the instalment query so one loop can fill the
            ' list.
            Consultar("SELECT `id_cliente`, `id_fatura`, 0 AS `id_parcela`, 0 AS `id_sub_parcela`, `valor_total` AS `valor`, NULL AS `data_pagamento` " & _
                      "FROM `faturas` WHERE `mes_fatura` = ? AND `ano_fatura` = ? " & _
                      "AND `data_exportacao_contabil` IS NULL AND `cancelada` = 'N' ORDER BY `id_fatura` ", rst, dtpCompetencia.Value.Month, dtpCompetencia.Value.Year)
            ' The single batch period is yyyyMM; for example, March of year Y gives Y followed by
            ' 03.
            periodo.Add(CInt(Format(dtpCompetencia.Value, "yyyyMM")))
        Else
            ' Receipt mode returns instalments paid between the two dates, both included, whose
            ' own posting date is empty and whose invoice is not cancelled.
            Consultar("SELECT `f`.`id_cliente`, `p`.`id_fatura`, `p`.`id_parcela`, `p`.`id_sub_parcela`, `p`.`valor_pago` AS `valor`, `p`.`data_pagamento` " & _
                      "FROM `faturas` `f`, `parcelas` `p` WHERE `f`.`id_fatura` = `p`.`id_fatura` " & _
                      "AND `p`.`data_pagamento` BETWEEN ? AND ? " & _
                      "AND `p`.`data_exportacao_contabil` IS NULL AND `f`.`cancelada` = 'N' ORDER BY `p`.`id_fatura`, `p`.`id_parcela` ", rst, dtInicial.Value.Date, dtFinal.Value.Date)
            ' One batch per month of the range, both ends included.
            Dim mes As Date = DateSerial(dtInicial.Value.Year, dtInicial.Value.Month, 1)
            ' Example: a range from the 15th of March to the 10th of May starts at March 1 and
            ' adds March, April and May; June 1 is past the end and stops the loop.
            Do While mes <= dtFinal.Value
                periodo.Add(CInt(Format(mes, "yyyyMM")))
                mes = mes.AddMonths(1)
            Loop
        End If

        ' Sub-items as in frmIntegracaoContabilidadeEstorno: 2 invoice, 3 instalment, 6 sub-instalment.
        While Not rst.EOF
            ' Column 0 is the client code and column 1 its name; every row starts checked, so by
            ' default all listed items are posted.
            With listLanctos.Items.Add(CStr(rst.Fields("id_cliente").Value))
                .SubItems.Add(getNomeCliente(CInt(rst.Fields("id_cliente").Value)))
                .SubItems.Add(rst.Fields("id_fatura").Value)
                ' In invoice mode, the instalment, payment date and sub-instalment columns show a
                ' dash.
                .SubItems.Add(IIf(rbFaturamento.Checked, "-", rst.Fields("id_parcela").Value))
                .SubItems.Add(Format(rst.Fields("valor").Value, "Standard"))
                .SubItems.Add(IIf(rbFaturamento.Checked, "-", rst.Fields("data_pagamento").Value))
                .SubItems.Add(IIf(rbFaturamento.Checked, "-", rst.Fields("id_sub_parcela").Value))
                .Checked = True
            End With
            rst.MoveNext()
        End While

        If listLanctos.Items.Count > 0 Then
            ' Posting stays disabled unless the batches of these periods are open (missing ones are created).
            btExportar.Enabled = VerificaLote(periodo.ToArray, rbFaturamento.Checked, True)
        Else
            MsgBox("Não existem lançamentos no período informado!", MsgBoxStyle.Information)
            btExportar.Enabled = False
        End If
    End Sub

    Private Sub btExportar_Click(sender As System.Object, e As System.EventArgs) Handles btExportar.Click
        Call exportar()
    End Sub

    Private Sub exportar()
        pBar.Minimum = 0
        ' The bar spans the checked items and is advanced once per item.
        pBar.Maximum = listLanctos.CheckedItems.Count
        pBar.Value = pBar.Minimum
        pBar.Visible = True

        Dim espera As New frmAguarde

        ' The wait form runs on this thread, so the loop below blocks the UI until posting ends.
        espera.Show(Me)

        For Each regItem As ListViewItem In listLanctos.CheckedItems
            If rbFaturamento.Checked Then
                ' Each item posts on its own; a failure shows a message and the loop moves on to
                ' the next item.
                If Not LancarFatura(regItem.SubItems(2).Text) Then
                    MsgBox("Ocorreu um erro ao contabilizar a fatura " & regItem.SubItems(2).Text & "!", MsgBoxStyle.Exclamation)
                End If
            Else
                ' A receipt is identified by its invoice, instalment and sub-instalment, taken
                ' from columns 2, 3 and 6.
                If Not LancarRecebimento(regItem.SubItems(2).Text, regItem.SubItems(3).Text, regItem.SubItems(6).Text) Then
                    MsgBox("Ocorreu um erro ao contabilizar o recebimento da parcela " & regItem.SubItems(3).Text & " da fatura " & regItem.SubItems(2).Text & "!", MsgBoxStyle.Exclamation)
                End If
            End If
            pBar.PerformStep()
        Next

        pBar.Visible = False

        espera.Close()
        MsgBox("Contabilização concluída com sucesso!", MsgBoxStyle.Information)

        ' Clearing the list and disabling posting after the run forces a new analysis before
        ' posting again.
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

    Private Sub LimparCampos()
        'Limpa os campos e a listagem
        btAnalise.Enabled = True
        btExportar.Enabled = False
        If rbFaturamento.Checked Then
            ' Only the active mode's dates are reset to the current month: its first day, or its
            ' first to last day.
            dtpCompetencia.Value = DateSerial(Now.Year, Now.Month, 1)
        Else
            dtInicial.Value = DateSerial(Now.Year, Now.Month, 1)
            dtFinal.Value = DateSerial(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month))
        End If
        pBar.Visible = False
        listLanctos.Items.Clear()
    End Sub

    Private Sub frmIntegracaoContabilidadeLancto_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Not e.Control And e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btFechar.PerformClick()
        End If
    End Sub

    Private Sub frmIntegracaoContabilidadeLancto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Applies the Explorer visual style to the list view through the Windows theme API.
        SetWindowTheme(listLanctos.Handle, "explorer", Nothing)
        ' LimparCampos sets the month only in invoice mode, so it is initialized here for the
        ' other case.
        dtpCompetencia.Value = DateSerial(Now.Year, Now.Month, 1)

        LimparCampos()
    End Sub
End Class
