''' <summary>
''' Builds a report of invoice instalments still open at a chosen position date, optionally narrowed
''' to one client and to one due date, and shows it in a Crystal Reports window. imprimir runs three
''' queries with the same filters and binds each to the loaded .rpt file: one row per client for the
''' main report, the instalment detail for one subreport and their sum for a total subreport. The
''' client code can be typed or picked through a search form, which passes the chosen id back to
''' LocalizarCliente, and both paths fill the name box. Ctrl+P and Escape trigger the print and
''' close buttons.
''' </summary>
Public Class frmListagemFaturasEmAberto

    Private Sub imprimir()
        Dim strSQL, strSQL1, strSQL2 As String
        strSQL = ""
        strSQL1 = ""
        strSQL2 = ""

        Dim objFaturas As New ADODB.Recordset
        Dim objParcelas As New ADODB.Recordset
        Dim objTotais As New ADODB.Recordset

        Dim objRelatorio As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' Main report source, with one row per client (GROUP BY id) that has at least one
        ' instalment matching the filters below. The same filters are repeated in strSQL1 and
        ' strSQL2, and all three must stay identical, or the detail and total subreports will
        ' disagree with the client list.
        strSQL = "SELECT `c`.`nome`, `c`.`id` "
        strSQL = strSQL & "FROM `clientes` `c`, `faturas` `f`, `parcelas` `p` "
        strSQL = strSQL & "WHERE `c`.`id` = `f`.`id_cliente` "
        strSQL = strSQL & "AND `f`.`id_fatura` = `p`.`id_fatura` "
        strSQL = strSQL & "AND `f`.`cancelada` = 'N' "
        If txtCodigoCliente.Text.Trim <> "" Then
            ' Val keeps the leading number and Str formats it, so a code typed as "12abc" becomes
            ' " 12" and text with no leading digits becomes " 0", keeping the condition numeric.
            strSQL = strSQL & "AND `c`.`id` = " & Str(Val(txtCodigoCliente.Text.Trim)) & " "
        End If

        ' An instalment counts as open at the position date if it is unpaid, or was paid only
        ' after that date, and was created on or before it. For example, one paid the day after
        ' the position date still appears.
        strSQL = strSQL & "AND (`data_pagamento` IS NULL "
        strSQL = strSQL & "OR `data_pagamento` > '" & Format$(dtpPosicao.Value, "yyyy-MM-dd") & "') "
        strSQL = strSQL & "AND `data_criacao` <= '" & Format$(dtpPosicao.Value, "yyyy-MM-dd") & "' "

        If chkVencimento.Checked = True Then
            ' When the box is ticked, only instalments due exactly on the chosen date are kept;
            ' gbPorVencimento is enabled in step with this box.
            strSQL = strSQL & "AND `p`.`data_vencimento` = '" & Format$(dtpDataVencimento.Value, "yyyy-MM-dd") & "' "
        End If

        strSQL = strSQL & "GROUP BY `id` "

        strSQL1 = "SELECT `p`.`id_fatura`, `f`.`id_cliente`, `p`.`id_parcela`, `p`.`valor_parcela`, `p`.`data_vencimento`, `f`.`mes_fatura`, `f`.`ano_fatura` "
        strSQL1 = strSQL1 & "FROM `clientes` `c`, `faturas` `f`, `parcelas` `p` "
        strSQL1 = strSQL1 & "WHERE `f`.`id_fatura` = `p`.`id_fatura` "
        strSQL1 = strSQL1 & "AND `c`.`id` = `f`.`id_cliente` "
        strSQL1 = strSQL1 & "AND `f`.`cancelada` = 'N' "
        If txtCodigoCliente.Text.Trim <> "" Then
            strSQL1 = strSQL1 & "AND `c`.`id` = " & Str(Val(txtCodigoCliente.Text.Trim)) & " "
        End If

        strSQL1 = strSQL1 & "AND (`data_pagamento` IS NULL "
        strSQL1 = strSQL1 & "OR `data_pagamento` > '" & Format$(dtpPosicao.Value, "yyyy-MM-dd") & "') "
        strSQL1 = strSQL1 & "AND `data_criacao` <= '" & Format$(dtpPosicao.Value, "yyyy-MM-dd") & "' "


        If chkVencimento.Checked = True Then
            strSQL1 = strSQL1 & "AND `p`.`data_vencimento` = '" & Format$(dtpDataVencimento.Value, "yyyy-MM-dd") & "' "
        End If

        ' Detail order is by invoice then instalment, or largest value first with invoice and
        ' instalment breaking ties.
        If rbOrdenarPorFaturaParcela.Checked = True Then
            strSQL1 = strSQL1 & "ORDER BY `p`.`id_fatura`, `p`.`id_parcela` "
        Else
            strSQL1 = strSQL1 & "ORDER BY `p`.`valor_parcela` DESC, `p`.`id_fatura`, `p`.`id_parcela` "
        End If

        ' Seleciona as somas dos valores das parcelas
        strSQL2 = "SELECT SUM(`p`.`valor_parcela`) AS `total` "
        strSQL2 = strSQL2 & "FROM `clientes` `c`, `faturas` `f`, `parcelas` `p` "
        strSQL2 = strSQL2 & "WHERE `f`.`id_fatura` = `p`.`id_fatura` "
        strSQL2 = strSQL2 & "AND `c`.`id` = `f`.`id_cliente` "
        strSQL2 = strSQL2 & "AND `f`.`cancelada` = 'N' "
        If txtCodigoCliente.Text.Trim <> "" Then
            strSQL2 = strSQL2 & "AND `c`.`id` = " & Str(Val(txtCodigoCliente.Text.Trim)) & " "
        End If

        strSQL2 = strSQL2 & "AND (`data_pagamento` IS NULL "
        strSQL2 = strSQL2 & "OR `data_pagamento` > '" & Format$(dtpPosicao.Value, "yyyy-MM-dd") & "') "
        strSQL2 = strSQL2 & "AND `data_criacao` <= '" & Format$(dtpPosicao.Value, "yyyy-MM-dd") & "' "

        If chkVencimento.Checked = True Then
            strSQL2 = strSQL2 & "AND `p`.`data_vencimento` = '" & Format$(dtpDataVencimento.Value, "yyyy-MM-dd") & "' "
        End If

        ' VB's And does not short-circuit, so all three queries run even if an earlier one fails;
        ' the report opens only when every Consultar call returns true.
        If Consultar(strSQL, objFaturas) And Consultar(strSQL1, objParcelas) And Consultar(strSQL2, objTotais) Then
            ' The total query is not tested here; an aggregate without GROUP BY yields one row
            ' even when nothing matches.
            If objFaturas.RecordCount > 0 And objParcelas.RecordCount > 0 Then
                Try
                    ' The .rpt file is read from the application folder; if loading fails, the
                    ' user is told and no window opens.
                    objRelatorio.Load(My.Application.Info.DirectoryPath & "\RepFaturasEmAberto.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo .RPT!", vbCritical)
                    Exit Sub
                End Try

                objRelatorio.SetDataSource(objFaturas)
                ' Item looks subreports up by name, so these names must match the ones defined
                ' inside RepFaturasEmAberto.rpt.
                objRelatorio.Subreports.Item("subparcelas").SetDataSource(objParcelas)
                objRelatorio.Subreports.Item("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Listagem de Faturas em Aberto - Posição: " & Format$(dtpPosicao.Value, "dd/MM/yyyy")))
                objRelatorio.Subreports.Item("total").SetDataSource(objTotais)

                Dim objJanelaRelatorio As New frmRelatorio
                objJanelaRelatorio.Text = "Listagem de Faturas em Aberto - Posição " & Format$(dtpPosicao.Value, "dd-MM-yyyy")
                objJanelaRelatorio.cryRpt = objRelatorio
                objJanelaRelatorio.Show(Me)
            Else
                MsgBox("Não foram encontradas faturas de acordo com seus critérios de busca!", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub




    Private Sub botaoImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoImprimir.Click
        ' The wait form is shown before the report is built synchronously and disposed once
        ' imprimir returns.
        frmAguarde.Show()
        imprimir()
        frmAguarde.Dispose()

    End Sub

    Private Sub frmFaturasEmAberto_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Brings the owner window back to the front when this form closes.
        Me.Owner.BringToFront()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub chkVencimento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVencimento.CheckedChanged
        gbPorVencimento.Enabled = chkVencimento.Checked
    End Sub

#Region "Pesquisa de Cliente"

    Private Sub btPesqCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqCliente.Click
        Dim objPesquisa As New frmPesquisa

        ' The search form receives this form and the name of LocalizarCliente as text, through
        ' which the chosen client is reported back.
        objPesquisa.pFormOrigem = Me
        objPesquisa.pTituloJanela = "Pesquisar Clientes"
        objPesquisa.pMetodoOrigem = "LocalizarCliente"

        objPesquisa.SetarDadosPesquisa("clientes", "")

        objPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Fills code and name from the clients table for the given id. An unknown id clears both
    ''' boxes, and a failed query leaves them as they were.
    ''' </summary>
    Public Sub LocalizarCliente(ByVal id As Double)
        Dim objCliente As New ADODB.Recordset
        Dim strSQL As String

        strSQL = "SELECT `id`, `nome` FROM `clientes` "
        strSQL = strSQL & "WHERE `id` = " & id & " "

        If Consultar(strSQL, objCliente) Then
            If objCliente.RecordCount > 0 Then
                txtCodigoCliente.Text = CStr(objCliente.Fields("id").Value)
                txtNomeCliente.Text = CStr(objCliente.Fields("nome").Value)
                ' Selecting the code lets the next keystrokes replace it directly.
                txtCodigoCliente.SelectAll()
            Else
                txtCodigoCliente.Text = ""
                txtNomeCliente.Text = ""
            End If
        End If
    End Sub

    Private Sub btLimpaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimpaCliente.Click
        txtCodigoCliente.Text = ""
        txtNomeCliente.Text = ""
    End Sub

    Private Sub txtCodigoCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoCliente.LostFocus
        If txtCodigoCliente.Text.Trim.Length > 0 Then
            ' The typed code is looked up when the box loses focus, so the name follows the code;
            ' an empty box only clears the name.
            LocalizarCliente(Val(txtCodigoCliente.Text.Trim))
        Else
            txtNomeCliente.Text = ""
        End If
    End Sub

#End Region

    Private Sub frmListagemFaturasEmAberto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.P
                    ' Ctrl+P clicks the print button and Escape clicks the close button;
                    ' SuppressKeyPress keeps the key from reaching the focused control.
                    e.SuppressKeyPress = True
                    botaoImprimir.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmListagemFaturasEmAberto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
