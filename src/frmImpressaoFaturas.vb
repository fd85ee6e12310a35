' Prints invoices as a report, either for one invoice number or for every invoice of a chosen
' month and year. Pressing the print button first fills in the written-out amount of any
' installment that lacks one, then runs three queries (company, invoice lines and default bank
' account) and binds them to the report file and two of its subreports before opening the viewer
' form. Two radio buttons pick the filter mode, and the focus handlers keep the chosen mode
' matched with the input the user is working in. Two hidden date pickers hold the previous and
' current picker values so the month picker can fix its year when the month wraps.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports GemBox.Spreadsheet

Public Class frmImpressaoFaturas

    Private Sub botaoImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoImprimir.Click

        ' The wait form stays up while both database steps run. The written-out amounts must be
        ' stored before imprimir runs, because its query reads p.valor_extenso straight from the
        ' installments table.
        frmAguarde.Show()

        ' Define o valor por extenso da parcela
        Call SetValorExtensoParcela()

        ' Carrega o relatório
        Call imprimir()

        ' Fecha o formulário de aguarde
        frmAguarde.Dispose()

    End Sub

    ' Procedimento que adiciona a coluna 'valor_extenso' / define o valor da parcela por extenso
    Private Sub SetValorExtensoParcela()

        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset

        ' Adiciona a coluna `valor_extenso` na tabela `parcelas`
        strSQL = "ALTER TABLE `parcelas` ADD COLUMN `valor_extenso` VARCHAR(255) NULL AFTER `valor_parcela`;"
        ' This runs on every print. The SELECT below filters on valor_extenso, so it relies on the
        ' column existing.
        modDatabase.Executar(strSQL, False)

        ' Carrega os valores das parcelas
        strSQL = "SELECT `p`.`id_fatura`, `p`.`id_parcela`, `p`.`id_sub_parcela`, `p`.`valor_parcela`, `c`.`retencao` "
        strSQL &= "FROM `clientes` `c`, `faturas` `f`, `parcelas` `p` "
        strSQL &= "WHERE `c`.`id` = `f`.`id_cliente` "
        strSQL &= "AND `f`.`id_fatura` = `p`.`id_fatura` "
        ' Only installments that still have no written-out value are read, so each row is filled
        ' once and later prints skip it.
        strSQL &= "AND `p`.`valor_extenso` IS NULL "
        strSQL &= "ORDER BY `p`.`id_fatura`, `p`.`id_parcela`, `p`.`id_sub_parcela` "
        If modDatabase.Consultar(strSQL, rs) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF
                    strSQL = "UPDATE `parcelas` SET "
                    ' A retencao of 0 uses the full installment value and 1 subtracts
                    ' calculaRetencao at 5.85. Any other value, for example 2, falls to the Else
                    ' branch and subtracts calculaRetencao at 9.45.
                    If rs.Fields.Item("retencao").Value = 0 Then
                        ' Sem retenção
                        strSQL &= "`valor_extenso` = '" & Extenso(rs.Fields.Item("valor_parcela").Value) & "' "
                    ElseIf rs.Fields.Item("retencao").Value = 1 Then
                        ' Com retenção de 5.85% 
                        strSQL &= "`valor_extenso` = '" & Extenso(rs.Fields.Item("valor_parcela").Value - calculaRetencao(rs.Fields.Item("valor_parcela").Value, 5.85)) & "' "
                    Else
                        ' Com retenção de 9.45%
                        strSQL &= "`valor_extenso` = '" & Extenso(rs.Fields.Item("valor_parcela").Value - calculaRetencao(rs.Fields.Item("valor_parcela").Value, 9.45)) & "' "
                    End If
                    ' The update is matched on the invoice, installment and sub-installment
                    ' triple, the same keys the SELECT orders by.
                    strSQL &= "WHERE `id_fatura` = " & rs.Fields.Item("id_fatura").Value & " "
                    strSQL &= "AND `id_parcela` = " & rs.Fields.Item("id_parcela").Value & " "
                    strSQL &= "AND `id_sub_parcela` = " & rs.Fields.Item("id_sub_parcela").Value & " "
                    modDatabase.Executar(strSQL, True)
                    rs.MoveNext()
                End While
            End If
        End If

    End Sub

    Private Sub frmImpressaoFaturas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This relies on the form having been shown with an owner, because Owner is used without a
        ' Nothing check.
        Me.Owner.BringToFront()
    End Sub

    Private Sub frmImpressaoFaturas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.Control Then
            With e
                Select Case .KeyCode
                    Case Keys.P ' Impressão
                        ' SuppressKeyPress keeps the keystroke from also reaching the focused
                        ' control once the button click has been raised.
                        e.SuppressKeyPress = True
                        botaoImprimir.PerformClick()
                End Select
            End With
        Else
            With e
                Select Case .KeyCode
                    Case Keys.Escape ' Sair
                        e.SuppressKeyPress = True
                        btFechar.PerformClick()
                End Select
            End With
        End If

    End Sub

    Private Sub frmImpressaoFaturas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Setting the first day of the current month also fires dtpCompetencia_ValueChanged, which
        ' seeds dtpAnterior and dtpAtual.
        dtpCompetencia.Value = DateSerial(Now.Year, Now.Month, 1)
    End Sub

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged

        ' dtpAtual holds the last value seen and dtpAnterior the one before it. This lets a jump
        ' between January and December be detected.
        dtpAnterior.Value = dtpAtual.Value
        dtpAtual.Value = dtpCompetencia.Value

        ' If the month goes from December to January but the year stays the same, the year is
        ' moved forward. For example, 12/2023 followed by 01/2023 becomes "01/2024". Setting the
        ' value fires this handler again, and with both months now January it leaves the value
        ' alone.
        If Month(dtpCompetencia.Value) = 1 And Month(dtpAnterior.Value) = 12 Then
            dtpCompetencia.Value = "01/" & Year(dtpAnterior.Value) + 1
            Exit Sub
        End If
        ' This is the reverse wrap. January 2024 followed by December 2024 becomes "12/2023".
        If Month(dtpCompetencia.Value) = 12 And Month(dtpAnterior.Value) = 1 Then
            dtpCompetencia.Value = "12/" & Year(dtpAnterior.Value) - 1
            Exit Sub
        End If

    End Sub

    Private Sub txtNumFatura_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumFatura.KeyPress
        Call somenteInteger(e.KeyChar, txtNumFatura, False)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Close()
    End Sub

    Private Sub imprimir()

        ' Por fatura...
        If rbPorFatura.Checked And txtNumFatura.Text = "" Then
            MsgBox("Informe o número da fatura!", MsgBoxStyle.Exclamation, Nothing)
            Exit Sub
        End If

        ' Informações da Empresa
        Dim strSQLEmpresa As String = ""
        Dim rsEmpresa As New ADODB.Recordset

        ' Faturas
        Dim strSQLFaturas As String = ""
        Dim rsFaturas As New ADODB.Recordset

        ' Fornecedores
        Dim strSQLFornecedor As String = ""
        Dim rsFornecedor As New ADODB.Recordset

        Dim cryRpt As New ReportDocument

        ' Carrega informações da Empresa
        strSQLEmpresa = "SELECT * "
        strSQLEmpresa &= "FROM `empresa` "

        ' Carrega faturas
        strSQLFaturas = "SELECT f.id_fatura, f.mes_fatura, f.ano_fatura, p.id_parcela, f.data_emissao, p.data_vencimento, f.valor_total, c.nome, c.endereco, c.numero, c.cep, c.bairro, c.municipio, c.uf, c.cnpj, c.ie, c.contrato, c.retencao, i.quantidade, i.valor_unitario, p.valor_parcela, p.valor_extenso "
        strSQLFaturas &= "FROM clientes c, faturas f, parcelas p, faturas_itens i "
        strSQLFaturas &= "WHERE c.id = f.id_cliente "
        strSQLFaturas &= "AND f.id_fatura = p.id_fatura "
        strSQLFaturas &= "AND f.id_fatura = i.id_fatura "
        If rbPorCompetencia.Checked Then
            strSQLFaturas &= "AND `f`.`mes_fatura` = " & dtpCompetencia.Value.Month & " "
            strSQLFaturas &= "AND `f`.`ano_fatura` = " & dtpCompetencia.Value.Year & " "
        Else
            Dim lngNumFatura As Long
            ' When the text does not parse, the query searches for invoice 0 and so normally ends
            ' in the "not found" message below.
            If Not Long.TryParse(txtNumFatura.Text.Trim, lngNumFatura) Then lngNumFatura = 0
            strSQLFaturas &= "AND `f`.`id_fatura` = " & lngNumFatura & " "
        End If
        ' Only items of type 1 are joined, so an invoice with no such item returns no rows.
        strSQLFaturas &= "AND i.id_tipo_item = 1 "
        strSQLFaturas &= "ORDER BY `p`.`id_fatura`, `p`.`id_parcela`, `p`.`id_sub_parcela` "

        ' Carrega fornecedor
        strSQLFornecedor = "SELECT b.nome, b.id, b.agencia, b.conta, b.digito, e.cnpj "
        strSQLFornecedor &= "FROM bancos b, empresa e "
        strSQLFornecedor &= "WHERE b.conta_padrao "

        ' And evaluates both sides, so all three queries run even when an earlier one fails. The
        ' report is built only if every one of them succeeds.
        If modDatabase.Consultar(strSQLEmpresa, rsEmpresa) _
            And modDatabase.Consultar(strSQLFaturas, rsFaturas) _
            And modDatabase.Consultar(strSQLFornecedor, rsFornecedor) Then
            If rsFaturas.RecordCount = 0 Then
                If rbPorCompetencia.Checked Then
                    MsgBox("Não existem faturas no período informado!", MsgBoxStyle.Exclamation, Nothing)
                    Exit Sub
                Else
                    MsgBox("A fatura especificada não foi encontrada!", MsgBoxStyle.Exclamation, Nothing)
                    Exit Sub
                End If
            End If
            Try
                ' The report file is loaded from the application's own folder. If it fails to
                ' load, the user sees an error and nothing is shown.
                cryRpt.Load(My.Application.Info.DirectoryPath + "\" + "repImpressaoFaturas.rpt")
            Catch ex As Exception
                MsgBox("Não foi possível localizar o arquivo `repImpressaoFaturas.rpt`!", MsgBoxStyle.Critical, Nothing)
                Exit Sub
            End Try
            cryRpt.Subreports("cabFatEmpresa").SetDataSource(rsEmpresa)
            cryRpt.SetDataSource(rsFaturas)
            ' The bank account subreport gets data only when at least one bank is marked as the
            ' default account.
            If rsFornecedor.RecordCount > 0 Then
                cryRpt.Subreports("subContaCorrente").SetDataSource(rsFornecedor)
            End If
            Dim FormRelatorio As New frmRelatorio
            If rbPorCompetencia.Checked Then
                FormRelatorio.Text = "Visualização de Faturas - Período " & Format(dtpCompetencia.Value, "MM-yyyy")
            Else
                ' The invoice number is padded to five digits, so 42 shows as "00042". This line
                ' is reached only after the query found rows, meaning the text parsed as a number.
                FormRelatorio.Text = "Visualização da Fatura nº " & Format(CInt(txtNumFatura.Text), "00000")
            End If
            FormRelatorio.cryRpt = cryRpt
            FormRelatorio.Show(Me)
        End If

    End Sub

    Private Sub txtNumFatura_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumFatura.GotFocus
        ' Focusing an input selects its matching radio button, and the radio click handlers below
        ' move focus back to that input, so the filter mode always follows the field in use.
        rbPorFatura.Checked = True
    End Sub

    Private Sub dtpCompetencia_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCompetencia.GotFocus
        rbPorCompetencia.Checked = True
    End Sub

    Private Sub rbPorCompetencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPorCompetencia.Click
        If rbPorCompetencia.Checked Then dtpCompetencia.Focus()
    End Sub

    Private Sub rbPorFatura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPorFatura.Click
        If rbPorFatura.Checked Then txtNumFatura.Focus()
    End Sub

End Class
