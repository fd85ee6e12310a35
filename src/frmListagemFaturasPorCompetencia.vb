' Builds and shows a Crystal Reports listing of the non-cancelled invoice installments for one
' month and year, with an optional filter for a single client. imprimir runs three ADODB queries
' that share the same filters. The first gives one row per client for the main table, the second
' gives installment details for a subreport, and the third gives their sum for a total subreport.
' A client code is either typed in and resolved on LostFocus, or chosen through frmPesquisa, which
' is handed this form and the method name LocalizarCliente. dtpAnterior and dtpAtual hold the
' previous and current picker values so that month changes can carry into the year.
Imports GemBox.Spreadsheet
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmListagemFaturasPorCompetencia

    Private Sub imprimir()
        Dim sql As String = ""
        Dim sqlDet As String = ""
        Dim sqlTot As String = ""
        Dim rs As Recordset = New Recordset
        Dim rsDet As Recordset = New Recordset
        Dim rsTot As Recordset = New Recordset
        Dim iForm As frmRelatorio
        Dim cryRpt As New ReportDocument

        'Consulta principal
        sql = "SELECT c.nome, c.id "
        ' The comma joins link each client to its invoices and to their installments, so before
        ' grouping there is one row per installment.
        sql = sql & "FROM clientes c, faturas f, parcelas p "
        sql = sql & "WHERE c.id = f.id_cliente "
        sql = sql & "AND f.id_fatura = p.id_fatura "
        sql = sql & "AND f.cancelada = 'N' "

        ' The filter is added only when the code box has text. Val reads the leading number, so
        ' "12abc" filters on 12 and non-numeric text filters on 0.
        If txtCodigoCliente.Text.Trim <> "" Then
            sql = sql & "AND c.id = " & Val(Me.txtCodigoCliente.Text.Trim) & " "
        End If
        ' Only the month and year of the picker are used and the day is ignored. Any day in March
        ' gives mes_fatura = 3.
        sql = sql & "AND f.mes_fatura = " & dtpCompetencia.Value.Month & " "
        sql = sql & "AND f.ano_fatura = " & dtpCompetencia.Value.Year & " "

        ' Grouping by c.id leaves one row per client with at least one matching installment, and
        ' this is the main table the subreport hangs from.
        sql = sql & "GROUP BY c.id "


        'Consulta para o detalhes (subrelatório)
        sqlDet = "SELECT p.id_fatura, f.id_cliente, p.id_parcela, p.valor_parcela, p.data_vencimento, f.mes_fatura, f.ano_fatura "
        sqlDet = sqlDet & "FROM clientes c, faturas f, parcelas p "
        sqlDet = sqlDet & "WHERE f.id_fatura = p.id_fatura "
        sqlDet = sqlDet & "AND c.id = f.id_cliente "
        sqlDet = sqlDet & "AND f.cancelada = 'N' "
        If txtCodigoCliente.Text.Trim <> "" Then
            sqlDet = sqlDet & "AND c.id = " & Val(Me.txtCodigoCliente.Text.Trim) & " "
        End If
        sqlDet = sqlDet & "AND f.mes_fatura = " & dtpCompetencia.Value.Month & " "
        sqlDet = sqlDet & "AND f.ano_fatura = " & dtpCompetencia.Value.Year & " "
        ' The radio button picks the detail order: by invoice and then installment, or by the
        ' largest installment value first.
        If rbOrdenarPorFaturaParcela.Checked = True Then
            sqlDet = sqlDet & "ORDER BY p.id_fatura, p.id_parcela "
        Else
            sqlDet = sqlDet & "ORDER BY p.valor_parcela DESC, p.id_fatura, p.id_parcela "
        End If

        'Consulta para o total (subrelatório)
        sqlTot = "SELECT SUM(p.valor_parcela) AS total "
        sqlTot = sqlTot & "FROM clientes c, faturas f, parcelas p "
        sqlTot = sqlTot & "WHERE f.id_fatura = p.id_fatura "
        sqlTot = sqlTot & "AND c.id = f.id_cliente "
        sqlTot = sqlTot & "AND f.cancelada = 'N' "
        If txtCodigoCliente.Text.Trim <> "" Then
            sqlTot = sqlTot & "AND c.id = " & Val(Me.txtCodigoCliente.Text.Trim) & " "
        End If
        sqlTot = sqlTot & "AND f.mes_fatura = " & dtpCompetencia.Value.Month & " "
        sqlTot = sqlTot & "AND f.ano_fatura = " & dtpCompetencia.Value.Year & " "

        ' VB's And does not short-circuit, so all three queries run even when an earlier one
        ' fails. The report is built only if all three succeed.
        If Consultar(sql, rs) And Consultar(sqlDet, rsDet) And Consultar(sqlTot, rsTot) Then
            ' rsTot is not counted here because a SUM query returns a single row even when nothing
            ' matches.
            If rs.RecordCount > 0 And rsDet.RecordCount > 0 Then
                Try
                    ' The .rpt file is loaded from the application folder. If loading fails, a
                    ' message is shown and nothing else happens.
                    cryRpt.Load(My.Application.Info.DirectoryPath & "\RepFaturasPorCompetencia.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo .RPT!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try
                cryRpt.SetDataSource(rs)                                    'Tabela principal
                ' These subreport names must match the ones defined inside the .rpt file.
                cryRpt.Subreports("subparcelas").SetDataSource(rsDet)       'Subrelatório
                cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Listagem de Faturas por Competência - " & Me.dtpCompetencia.Text))           'Cabeçalho
                cryRpt.Subreports("total").SetDataSource(rsTot)

                iForm = New frmRelatorio
                iForm.Text = "Listagem de Faturas - Competência " & Format(dtpCompetencia.Value, "MM-yyyy")
                iForm.cryRpt = cryRpt
                ' The report window is shown without blocking and is owned by this form.
                iForm.Show(Me)
            Else 'Se não possuir resultado na pesquisa
                MsgBox("Não foram encontradas faturas de acordo com seus critérios de busca!", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    Private Sub botaoImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoImprimir.Click
        ' The wait form stays visible while imprimir builds the report and is disposed when
        ' imprimir returns.
        frmAguarde.Show()
        Me.imprimir()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmListagemFaturasPorCompetencia_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form relies on having an Owner, so it must be opened with Show(owner).
        Me.Owner.BringToFront()
    End Sub
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub


    '----------------------------------------------
    '-------- ÁREA DE PESQUISA DOS CLIENTES --------
    '----------------------------------------------
    Private Sub btPesqCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqCliente.Click
        Dim iForm As New frmPesquisa

        'Parametros obrigatorios
        iForm.pFormOrigem = Me
        iForm.pTituloJanela = "Pesquisar Clientes"
        iForm.pMetodoOrigem = "LocalizarCliente"
        iForm.SetarDadosPesquisa("clientes", "")

        iForm.Show(Me)

    End Sub

    ''' <summary>
    ''' On a match, both the code and name boxes are filled. If no client is found, both are
    ''' cleared. If the query itself fails, both boxes are left unchanged.
    ''' </summary>
    Public Sub LocalizarCliente(ByVal id As Double)
        Dim sql As String = "SELECT id, nome FROM clientes WHERE id = " & id & " "
        Dim rs As Recordset = New Recordset

        If Consultar(sql, rs) Then
            If rs.RecordCount > 0 Then
                txtCodigoCliente.Text = rs.Fields("id").Value
                txtNomeCliente.Text = rs.Fields("nome").Value

                Me.txtCodigoCliente.SelectAll()
            Else
                txtCodigoCliente.Text = ""
                txtNomeCliente.Text = ""
            End If
        End If
    End Sub

    Private Sub txtCodigoCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoCliente.LostFocus
        ' A typed code is checked against the database when the box loses focus, and an empty box
        ' clears the name.
        If txtCodigoCliente.Text.Trim.Length > 0 Then
            LocalizarCliente(Val(txtCodigoCliente.Text.Trim))
        Else
            txtNomeCliente.Text = ""
        End If
    End Sub

    Private Sub btLimpaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimpaCliente.Click
        txtCodigoCliente.Text = ""
        txtNomeCliente.Text = ""
    End Sub

    Private Sub frmListagemFaturasPorCompetencia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+P and Esc click the buttons, so the keyboard follows the same path as the mouse.
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.P     'CTRL+P
                    e.SuppressKeyPress = True
                    botaoImprimir.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape    'ESC
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmListagemFaturasPorCompetencia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form opens on the first day of the current month.
        dtpCompetencia.Value = VB.DateSerial(VB.Year(Now), VB.Month(Now), 1)
    End Sub

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        dtpAnterior.Value = dtpAtual.Value
        dtpAtual.Value = dtpCompetencia.Value

        ' Suppose dtpAnterior is December of year Y and the user steps the month to January. The
        ' value is then set to January of Y+1, and going from January back to December lowers the
        ' year. Setting the value raises this event again, but the month pair no longer matches,
        ' so it stops there.
        If VB.Month(dtpCompetencia.Value) = 1 And VB.Month(dtpAnterior.Value) = 12 Then
            dtpCompetencia.Value = CDate("01/" & VB.Year(dtpAnterior.Value) + 1)
        ElseIf VB.Month(dtpCompetencia.Value) = 12 And VB.Month(dtpAnterior.Value) = 1 Then
            dtpCompetencia.Value = CDate("12/" & VB.Year(dtpAnterior.Value) - 1)
        End If
    End Sub
End Class
