''' <summary>
''' Shows cancelled invoices in a Crystal Reports viewer. imprimir builds a parameterized query over
''' invoices, clients, cancellation records and users, filtered by cancellation date and an optional
''' client code. It then loads the report file, binds the rows and the header subreport, and opens
''' frmRelatorio. The client filter is filled by typing a code, which is resolved when the box loses
''' focus, or through frmPesquisa, which calls LocalizarCliente back by name. Ctrl+P prints and
''' Escape closes.
''' </summary>
Public Class frmListagemFaturasCanceladas

    ' Sub - imprimir
    ' Description - Mostra no visualizador as faturas canceladas no período, com a data, o usuário e o motivo do cancelamento
    Private Sub imprimir()
        Dim sql As String = ""
        Dim valores As New List(Of Object)
        Dim rsFaturas As New Recordset
        Dim rlt As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' O cancelamento da fatura inteira é a linha de `cancelamentos` com `id_parcela` = 0
        sql = "SELECT `f`.`id_fatura`, `f`.`mes_fatura`, `f`.`ano_fatura`, `f`.`data_emissao`, `f`.`valor_total`, `c`.`id`, `c`.`nome`, "
        sql &= "`k`.`data_cancelamento`, `u`.`login` AS `usuario`, `k`.`motivo` "
        sql &= "FROM `faturas` `f` "
        sql &= "INNER JOIN `clientes` `c` ON `c`.`id` = `f`.`id_cliente` "
        sql &= "INNER JOIN `cancelamentos` `k` ON `k`.`id_fatura` = `f`.`id_fatura` AND `k`.`id_parcela` = 0 "
        ' The users table lives in the schema named by strPrefixoTabelas; the left join keeps
        ' cancellations with no matching user, leaving usuario null.
        sql &= "LEFT JOIN `" & strPrefixoTabelas & "`.`usuarios` `u` ON `u`.`id` = `k`.`id_usuario` "
        sql &= "WHERE `f`.`cancelada` = 'S' "
        sql &= "AND `k`.`data_cancelamento` BETWEEN ? AND ? "
        ' Values are added in the order of the ? placeholders, so the optional client filter
        ' appends both its clause and its value after the dates.
        valores.Add(dtpDataIni.Value.Date)
        valores.Add(dtpDataFim.Value.Date)

        If txtCodigoCliente.Text.Trim <> "" Then
            sql &= "AND `c`.`id` = ? "
            ' Val reads the leading number of the code, so text that is not numeric gives 0.
            valores.Add(Val(txtCodigoCliente.Text.Trim))
        End If

        sql &= "ORDER BY `k`.`data_cancelamento`, `f`.`id_fatura` "

        ' A failed query shows nothing further; an empty result shows the not-found message.
        If Consultar(sql, rsFaturas, valores.ToArray()) Then
            If rsFaturas.RecordCount > 0 Then
                Try
                    ' The report file has to sit in the program folder; if it cannot be loaded,
                    ' the method stops with a message.
                    rlt.Load(My.Application.Info.DirectoryPath & "\RepFaturasCanceladas.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo .RPT!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                rlt.SetDataSource(rsFaturas)
                ' The shared header subreport gets its own data source, titled with the period in
                ' dd/MM/yyyy.
                rlt.Subreports.Item("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Listagem de Faturas Canceladas entre " & Format(dtpDataIni.Value, "dd/MM/yyyy") & " e " & Format(dtpDataFim.Value, "dd/MM/yyyy")))

                Dim Rpt As New frmRelatorio
                Rpt.Text = "Listagem de Faturas Canceladas - Período de " & Format(dtpDataIni.Value, "dd-MM-yyyy") & " a " & Format(dtpDataFim.Value, "dd-MM-yyyy")
                Rpt.cryRpt = rlt
                Rpt.Show(Me)
            Else
                MsgBox("Não foram encontradas faturas de acordo com seus critérios de busca!", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        ' The default instance of frmAguarde stays on screen while the query runs on this thread;
        ' disposing it lets the next use create a fresh instance.
        frmAguarde.Show()
        imprimir()
        frmAguarde.Dispose()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmListagemFaturasCanceladas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
    End Sub

    Private Sub frmListagemFaturasCanceladas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' O período começa como o mês corrente inteiro
        dtpDataIni.Value = DateSerial(Now.Year, Now.Month, 1)
        ' The end date is the month's last day, for example 30 for April and 28 or 29 for
        ' February.
        dtpDataFim.Value = DateSerial(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month))
    End Sub

    Private Sub btPesqCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqCliente.Click
        Dim frmP As New frmPesquisa

        frmP.pFormOrigem = Me
        frmP.pTituloJanela = "Pesquisar Clientes"
        ' A pesquisa chama de volta o método com este nome
        frmP.pMetodoOrigem = "LocalizarCliente"
        frmP.SetarDadosPesquisa("clientes", "")

        frmP.Show(Me)
    End Sub

    Private Sub btLimpaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimpaCliente.Click
        txtCodigoCliente.Text = ""
        txtNomeCliente.Text = ""
    End Sub

    ' Sub - LocalizarCliente
    ' Description - Preenche o código e a razão social do cliente; um código que não existe limpa os dois
    Public Sub LocalizarCliente(ByVal id As Double)
        Dim rs As New Recordset
        If Consultar("SELECT `id`, `nome` FROM `clientes` WHERE `id` = ? ", rs, id) Then
            If rs.RecordCount > 0 Then
                txtCodigoCliente.Text = CStr(rs.Fields("id").Value)
                txtNomeCliente.Text = CStr(rs.Fields("nome").Value)
                ' Selecting the code lets the next keystroke replace it.
                txtCodigoCliente.SelectAll()
            Else
                txtCodigoCliente.Text = ""
                txtNomeCliente.Text = ""
            End If
        End If
    End Sub

    Private Sub txtCodigoCliente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoCliente.GotFocus
        txtCodigoCliente.SelectAll()
    End Sub

    Private Sub txtCodigoCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoCliente.LostFocus
        ' Leaving the box looks up the typed code; an empty box only clears the name, so the
        ' client filter is dropped.
        If txtCodigoCliente.Text.Trim.Length > 0 Then
            LocalizarCliente(Val(txtCodigoCliente.Text.Trim))
        Else
            txtNomeCliente.Text = ""
        End If
    End Sub

    Private Sub frmListagemFaturasCanceladas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.P
                    ' Ctrl+P prints and Escape closes, both through the buttons so their handlers
                    ' run.
                    e.SuppressKeyPress = True
                    btImprimir.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub
End Class
