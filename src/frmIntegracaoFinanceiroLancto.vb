''' <summary>
''' Lists receivables that have not yet been sent to the financial module and exports the ones the
''' user keeps checked. Faturamento mode picks the invoices of one month/year, and Arrecadacao mode
''' picks the installments paid within a date range. The radio buttons swap which date pickers are
''' shown, and each swap resets the form through LimparCampos. Analisar fills listLanctos with six
''' columns in the same order for both modes, and the export reads the invoice and installment ids
''' back from that list. After a successful export, the row's data_exportacao_financeiro is stamped,
''' and both queries skip stamped rows, so an exported item does not show up again.
''' </summary>
Public Class frmIntegracaoFinanceiroLancto

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        ' dtpAnterior and dtpAtual keep the previous and current values, so a month wrap can be
        ' detected.
        dtpAnterior.Value = dtpAtual.Value
        dtpAtual.Value = dtpCompetencia.Value

        ' Scrolling the month from December to January keeps the year, so the year is moved
        ' forward here; January to December moves it back. For example, going from 12/Y to 01/Y
        ' becomes 01/(Y+1). Setting Value fires this handler again, but then the previous and
        ' current months are equal, so the recursion stops.
        If Month(dtpCompetencia.Value) = 1 And Month(dtpAnterior.Value) = 12 Then
            dtpCompetencia.Value = CDate("01/" & (Year(dtpAnterior.Value) + 1))
        ElseIf Month(dtpCompetencia.Value) = 12 And Month(dtpAnterior.Value) = 1 Then
            dtpCompetencia.Value = CDate("12/" & (Year(dtpAnterior.Value) - 1))
        End If
    End Sub

    Private Sub rbFaturamento_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFaturamento.CheckedChanged
        If rbFaturamento.Checked = True Then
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

    Private Sub rbArrecadacao_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbArrecadacao.CheckedChanged

        If rbArrecadacao.Checked = True Then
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

    Private Sub btAnalise_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btAnalise.Click
        Analisar()
    End Sub

    Private Sub Analisar()
        Dim rs As New ADODB.Recordset, sSQL As String = ""

        If rbFaturamento.Checked = True Then
            ' Invoices have no installment or payment date, so '-' fills those columns and keeps
            ' the six-column layout that the fill loop and the export expect.
            sSQL = "SELECT c.id AS `id_cliente`, c.nome AS `nome_cliente`, f.id_fatura AS `id_fatura`, '-' AS `id_parcela`, `valor_total` AS `valor`, '-' AS `data_pagamento` "
            sSQL &= "FROM `clientes` `c`, `faturas` `f` "
            sSQL &= "WHERE `c`.`id` = `f`.`id_cliente` "
            sSQL &= "AND `mes_fatura` = " & dtpCompetencia.Value.Month & " AND `ano_fatura` = " & dtpCompetencia.Value.Year & " "
            sSQL &= "AND `cancelada` = 'N' "
            sSQL &= "AND `data_exportacao_financeiro` IS NULL "
            sSQL &= "ORDER BY `id_fatura` "
        Else
            sSQL = "SELECT c.id AS `id_cliente`, c.nome AS `nome_cliente`, p.id_fatura AS `id_fatura`, p.id_parcela AS `id_parcela`, p.valor_pago AS `valor`, p.data_pagamento AS `data_pagamento` "
            sSQL &= "FROM clientes c, faturas f, parcelas p "
            sSQL &= "WHERE c.id = f.id_cliente "
            sSQL &= "AND f.id_fatura = p.id_fatura "
            ' Only installments with an amount paid and a payment date inside the inclusive
            ' yyyy-MM-dd range are listed.
            sSQL &= "AND valor_pago > 0 AND " & _
            " data_pagamento BETWEEN '" & Format(dtInicial.Value, "yyyy-MM-dd") & "' AND '" & Format(dtFinal.Value, "yyyy-MM-dd") & "' "
            sSQL &= "AND `p`.`data_exportacao_financeiro` IS NULL "
            sSQL &= "ORDER BY `id_fatura` "
        End If

        listLanctos.Items.Clear()

        ' Columns 0 to 5 map to client id, client name, invoice, installment, amount (formatted as
        ' "Standard") and payment date. Every row starts checked, so a full export needs no extra
        ' clicks.
        If Consultar(sSQL, rs) Then
            While Not rs.EOF
                listLanctos.Items.Add(rs.Fields(0).Value)
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(rs.Fields(1).Value)
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(Format(rs.Fields(4).Value, "Standard"))
                listLanctos.Items(listLanctos.Items.Count - 1).SubItems.Add(rs.Fields(5).Value)
                listLanctos.Items(listLanctos.Items.Count - 1).Checked = True
                rs.MoveNext()
            End While
            rs.Close()
        End If

        ' Export is enabled only when the analysis returned at least one row.
        If listLanctos.Items.Count > 0 Then
            btExportar.Enabled = True
        Else
            MsgBox("Não existem lançamentos no período informado!", MsgBoxStyle.Information)
            btExportar.Enabled = False
        End If
    End Sub

    Private Sub btExportar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btExportar.Click
        Dim sSQL As String = ""

        pgb.Minimum = 1
        ' The maximum is the total row count, while the loop below steps once per checked row.
        pgb.Maximum = listLanctos.Items.Count
        pgb.Value = 1
        pgb.Visible = True

        ' SubItems(2) is the invoice id and SubItems(3) is the installment id, following the
        ' column order set in Analisar.
        For Each Item As ListViewItem In listLanctos.CheckedItems
            If rbFaturamento.Checked = True Then
                ' The export date is written only when the export call returns True; a failure
                ' shows a message and the loop moves on to the next row.
                If ExportarFaturamentoFinanceiro(CInt(Item.SubItems(2).Text)) = True Then
                    sSQL = "UPDATE `faturas` SET "
                    sSQL &= "`data_exportacao_financeiro` = '" & Format(Now, "yyyy-MM-dd") & "' "
                    sSQL &= "WHERE `id_fatura` = " & Item.SubItems(2).Text & " "
                    Call Executar(sSQL, True)
                Else
                    MsgBox("Ocorreu um erro ao tentar exportar a provisão de recebimento da fatura " & Item.SubItems(2).Text & "!", MsgBoxStyle.Exclamation)
                End If
            Else
                If ExportarBaixaFinanceiro(CInt(Item.SubItems(2).Text), CInt(Item.SubItems(3).Text)) = True Then
                    sSQL = "UPDATE `parcelas` SET "
                    sSQL &= "`data_exportacao_financeiro` = '" & Format(Now, "yyyy-MM-dd") & "' "
                    sSQL &= "WHERE `id_fatura` = " & Item.SubItems(2).Text & " "
                    sSQL &= "AND `id_parcela` = " & Item.SubItems(3).Text & " "
                    Call Executar(sSQL, True)
                Else
                    MsgBox("Ocorreu um erro ao tentar exportar o recebimento da parcela " & Item.SubItems(3).Text & " da fatura " & Item.SubItems(2).Text & "!", MsgBoxStyle.Exclamation)
                End If
            End If

            pgb.PerformStep()
        Next

        MsgBox("Concluído", MsgBoxStyle.Information)

        ' Clears the list after the export, so it must be analysed again before another run.
        LimparCampos()
    End Sub

    Private Sub frmIntegracaoFinanceiroLancto_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Brings the owning form back to the front before this form is disposed.
        Owner.BringToFront()
        Dispose()
    End Sub

    Private Sub frmIntegracaoFinanceiroLancto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
                    'nada
            End Select
        Else
            ' Escape suppresses the key press and closes the form through the close button.
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmIntegracaoFinanceiroLancto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the "explorer" window theme to the list view's handle.
        SetWindowTheme(listLanctos.Handle, "explorer", Nothing)
        dtpCompetencia.Value = DateSerial(Now.Year, Now.Month, 1)
        Call LimparCampos()
    End Sub

    Private Sub LimparCampos()
        btAnalise.Enabled = True
        btExportar.Enabled = False
        If rbFaturamento.Checked = True Then
            ' Competence resets to day 1 of the current month. The range spans the whole current
            ' month, so a 30-day month runs from day 1 to day 30, taken from DaysInMonth.
            dtpCompetencia.Value = DateSerial(Now.Year, Now.Month, 1)
        Else
            dtInicial.Value = DateSerial(Now.Year, Now.Month, 1)
            dtFinal.Value = DateSerial(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month))
        End If
        pgb.Visible = False
        listLanctos.Items.Clear()
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Close()
    End Sub

End Class
