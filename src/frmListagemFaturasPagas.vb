' Builds and shows a paid-invoices listing from filters on the form: an optional client code, an
' optional bank code, and either a payment-date range or a billing month and year. imprimir
' appends the same conditions to three queries: one row per client, one row per paid installment,
' and one row of sums. It binds them to a Crystal report loaded from the application folder and to
' its subreports. The two lookup routines fill each code box with its description, either from a
' frmPesquisa dialog given their names or when the code box loses focus.
Imports CrystalDecisions.CrystalReports.Engine
Imports ADODB

Public Class frmListagemFaturasPagas

    ''' <summary>
    ''' The three queries must keep identical join and filter conditions, or the totals subreport
    ''' will not match the listed rows. If neither date option is checked, no date or month
    ''' condition is added and every paid installment qualifies.
    ''' </summary>
    Private Sub imprimir()
        Dim sSqlRec As String = ""
        Dim sSqlPar As String = ""
        Dim sSqlTot As String = ""

        ' Consultar fills these recordsets, and imprimir reads their RecordCount once the queries
        ' have run.
        Dim rsRec As Recordset = New Recordset
        Dim rsPar As Recordset = New Recordset
        Dim rsTot As Recordset = New Recordset

        Dim rlt As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument

        'Selecionando as faturas recebidas ou parcialmente recebidas
        sSqlRec = "SELECT c.nome, c.id "
        sSqlRec = sSqlRec & "FROM clientes c, faturas f, parcelas p "
        sSqlRec = sSqlRec & "WHERE c.id = f.id_cliente "
        sSqlRec = sSqlRec & "AND p.id_fatura = f.id_fatura "
        sSqlRec = sSqlRec & "AND f.cancelada = 'N' "
        sSqlRec = sSqlRec & "AND p.valor_pago > 0 "

        If txtCodigoCliente.Text.Trim <> "" Then
            ' Val reads leading digits, so "12a" becomes 12 and text with no leading digits
            ' becomes 0, which filters on client id 0.
            sSqlRec = sSqlRec & "AND c.id = " & Val(txtCodigoCliente.Text.Trim) & " "
        End If

        If txtCodigoBanco.Text.Trim <> "" Then
            ' Doubling single quotes keeps a quote typed in the bank code inside the SQL string
            ' literal.
            sSqlRec = sSqlRec & "AND p.id_banco = '" & txtCodigoBanco.Text.Trim.Replace("'", "''") & "' "
        End If

        If rbPorDataPagamento.Checked = True Then
            ' The yyyy-MM-dd text form is independent of the machine culture, and BETWEEN includes
            ' both the start and end days.
            sSqlRec = sSqlRec & "AND p.data_pagamento BETWEEN '" & Format(dtpDataIni.Value, "yyyy-MM-dd") & "' AND '" & Format(dtpDataFim.Value, "yyyy-MM-dd") & "' "
        End If

        If rbPorCompetencia.Checked = True Then
            ' Billing month and year are compared as plain numbers. A competence of March in some
            ' year adds mes_fatura = 3 and ano_fatura = that year.
            sSqlRec = sSqlRec & " AND f.mes_fatura = " & dtpCompetencia.Value.Month & " "
            sSqlRec = sSqlRec & " AND f.ano_fatura = " & dtpCompetencia.Value.Year & " "
        End If

        ' Grouping collapses the join to one row per client, however many paid installments that
        ' client has.
        sSqlRec = sSqlRec & "GROUP BY c.id "


        'Selecionando as parcelas recebidas ou parcialmente recebidas
        sSqlPar = "SELECT p.id_fatura, p.id_parcela, p.conta_contabil, p.valor_parcela, p.data_pagamento, p.valor_pago, p.data_vencimento, f.mes_fatura, f.ano_fatura, f.id_cliente "
        ' Returns one row per paid installment and carries f.id_cliente, the same key as c.id in
        ' the client query.
        sSqlPar = sSqlPar & "FROM clientes c, faturas f, parcelas p "
        sSqlPar = sSqlPar & "WHERE f.id_fatura = p.id_fatura "
        sSqlPar = sSqlPar & "AND c.id = f.id_cliente "
        sSqlPar = sSqlPar & "AND f.cancelada = 'N' "
        sSqlPar = sSqlPar & "AND p.valor_pago > 0 "

        If txtCodigoCliente.Text.Trim <> "" Then
            sSqlPar = sSqlPar & "AND c.id = " & Val(txtCodigoCliente.Text.Trim) & " "
        End If

        If txtCodigoBanco.Text.Trim <> "" Then
            sSqlPar = sSqlPar & "AND p.id_banco = '" & txtCodigoBanco.Text.Trim.Replace("'", "''") & "' "
        End If

        If rbPorDataPagamento.Checked = True Then
            sSqlPar = sSqlPar & "AND p.data_pagamento BETWEEN '" & Format(dtpDataIni.Value, "yyyy-MM-dd") & "' AND '" & Format(dtpDataFim.Value, "yyyy-MM-dd") & "' "
        End If

        If rbPorCompetencia.Checked = True Then
            sSqlPar = sSqlPar & "AND f.mes_fatura = " & dtpCompetencia.Value.Month & " "
            sSqlPar = sSqlPar & "AND f.ano_fatura = " & dtpCompetencia.Value.Year & " "
        End If


        'Selecionando o total das faturas recebidas ou parcialmente recebidas
        sSqlTot = "SELECT SUM(p.valor_parcela) AS total_fatura, SUM(p.valor_pago) AS total_pago, SUM(p.valor_retido) AS total_retido "
        ' With no GROUP BY, the sums always come back as one row, even when nothing matches. This
        ' is why only the other two recordsets are checked for rows below.
        sSqlTot = sSqlTot & "FROM clientes c, faturas f, parcelas p "
        sSqlTot = sSqlTot & "WHERE f.id_fatura = p.id_fatura "
        sSqlTot = sSqlTot & "AND c.id = f.id_cliente "
        sSqlTot = sSqlTot & "AND f.cancelada = 'N' "
        sSqlTot = sSqlTot & "AND p.valor_pago > 0 "

        If txtCodigoCliente.Text.Trim <> "" Then
            sSqlTot = sSqlTot & "AND c.id = " & Val(txtCodigoCliente.Text.Trim) & " "
        End If

        If txtCodigoBanco.Text.Trim <> "" Then
            sSqlTot = sSqlTot & "AND p.id_banco = '" & txtCodigoBanco.Text.Trim.Replace("'", "''") & "' "
        End If

        If rbPorDataPagamento.Checked = True Then
            sSqlTot = sSqlTot & "AND p.data_pagamento BETWEEN '" & Format(dtpDataIni.Value, "yyyy-MM-dd") & "' AND '" & Format(dtpDataFim.Value, "yyyy-MM-dd") & "' "
        End If

        If rbPorCompetencia.Checked = True Then
            sSqlTot = sSqlTot & "AND f.mes_fatura = " & dtpCompetencia.Value.Month & " "
            sSqlTot = sSqlTot & "AND f.ano_fatura = " & dtpCompetencia.Value.Year & " "
        End If


        'Executando as consultas
        If Consultar(sSqlRec, rsRec) And Consultar(sSqlPar, rsPar) And Consultar(sSqlTot, rsTot) Then
            If rsRec.RecordCount > 0 And rsPar.RecordCount > 0 Then

                'Carregando relatório
                Try
                    ' The .rpt file is looked up next to the executable. If it cannot be loaded,
                    ' the user is told and nothing is shown.
                    rlt.Load(My.Application.Info.DirectoryPath & "\RepFaturasPagas.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo .RPT!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' The client recordset has already been read for RecordCount, so it is rewound
                ' before the report reads it.
                rsRec.MoveFirst()

                rlt.SetDataSource(rsRec)
                ' Subreport names must match those defined inside RepFaturasPagas.rpt.
                rlt.Subreports.Item("subFaturasPagas").SetDataSource(rsPar)
                ' The header and the title name the filter used: the payment dates or the billing month.
                rlt.Subreports.Item("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Listagem de Faturas Pagas" & IIf(rbPorCompetencia.Checked, " - Competência " & Format(dtpCompetencia.Value, "MM/yyyy"), " entre " & Format(dtpDataIni.Value, "dd/MM/yyyy") & " e " & Format(dtpDataFim.Value, "dd/MM/yyyy"))))
                rlt.Subreports.Item("total").SetDataSource(rsTot)

                Dim Rpt As frmRelatorio = New frmRelatorio
                ' The window title uses dashes in dates, while the report header uses slashes.
                Rpt.Text = "Listagem de Faturas Pagas - " & IIf(rbPorCompetencia.Checked, "Competência " & Format(dtpCompetencia.Value, "MM-yyyy"), "Período de " & Format(dtpDataIni.Value, "dd-MM-yyyy") & " a " & Format(dtpDataFim.Value, "dd-MM-yyyy"))

                Rpt.cryRpt = rlt
                ' Shown modeless and owned by this form, so imprimir returns as soon as the report
                ' window opens.
                Rpt.Show(Me)

            Else
                MsgBox("Não foram encontradas faturas de acordo com seus critérios de busca!", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        ' The wait form stays up while imprimir runs the queries and binds the report. It is
        ' disposed once imprimir returns, whether the report was shown or a message appeared.
        frmAguarde.Show()
        imprimir()
        frmAguarde.Dispose()
    End Sub

    Private Sub frmFaturasPagas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Assumes the form was opened with an owner; Owner is used without a check.
        Me.Owner.BringToFront()
    End Sub

    ''' <summary>
    ''' Clearing both options leaves imprimir with no date or month condition.
    ''' </summary>
    Private Sub rbTodas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rbPorDataPagamento.Checked = False
        rbPorCompetencia.Checked = False
    End Sub

    Private Sub rbPorData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rbPorCompetencia.Checked = False
        rbPorDataPagamento.Checked = True
    End Sub

    Private Sub rbPorCompetencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rbPorDataPagamento.Checked = False
        rbPorCompetencia.Checked = True
    End Sub

    Private Sub btPesqCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqCliente.Click
        Dim frmP As New frmPesquisa

        frmP.pFormOrigem = Me
        frmP.pTituloJanela = "Pesquisar Clientes"
        ' The string matches the public method LocalizarCliente below, so that method's name and
        ' signature must stay as they are.
        frmP.pMetodoOrigem = "LocalizarCliente"
        frmP.SetarDadosPesquisa("clientes", "")

        frmP.Show(Me)
    End Sub

    Private Sub btLimpaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimpaCliente.Click
        txtCodigoCliente.Text = ""
        txtNomeCliente.Text = ""
    End Sub

    Private Sub btPesqBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqBanco.Click
        Dim frmP As New frmPesquisa

        frmP.pFormOrigem = Me
        frmP.pTituloJanela = "Pesquisar Bancos"
        frmP.pMetodoOrigem = "LocalizarBanco"
        frmP.SetarDadosPesquisa("bancos", "")

        frmP.Show(Me)
    End Sub

    Private Sub btLimpaBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimpaBanco.Click
        txtCodigoBanco.Text = ""
        txtDadosBanco.Text = ""
    End Sub

    ''' <summary>
    ''' Looks up the client by numeric id. An unknown id clears both boxes, so a stale name never
    ''' sits next to an invalid code.
    ''' </summary>
    Public Sub LocalizarCliente(ByVal id As Double)
        Dim msSQL As String = "SELECT id, nome FROM clientes WHERE id = " & id & " "
        Dim msRec As Recordset = New Recordset
        If Consultar(msSQL, msRec) Then

            If msRec.RecordCount > 0 Then
                txtCodigoCliente.Text = msRec.Fields("id").Value
                txtNomeCliente.Text = msRec.Fields("nome").Value

                ' Selecting the code lets the next keystroke replace it.
                txtCodigoCliente.SelectAll()
            Else
                txtCodigoCliente.Text = ""
                txtNomeCliente.Text = ""
            End If

        End If
    End Sub

    Public Sub LocalizarBanco(ByVal id As String)
        ' Bank ids are text, so the value is quoted with single quotes doubled.
        Dim msSQL As String = "SELECT * FROM bancos WHERE id = '" & id.Replace("'", "''") & "' "
        Dim msRec As Recordset = New Recordset
        If Consultar(msSQL, msRec) Then

            If msRec.RecordCount > 0 Then
                txtCodigoBanco.Text = msRec.Fields("id").Value
                ' The description is composed as agency / account - name :: final ledger account.
                txtDadosBanco.Text = msRec.Fields("agencia").Value & " / " & msRec.Fields("conta").Value & " - "
                txtDadosBanco.Text = txtDadosBanco.Text & msRec.Fields("nome").Value & " :: " & msRec.Fields("final_conta_contabil").Value

                txtCodigoBanco.SelectAll()
            Else
                txtCodigoBanco.Text = ""
                txtDadosBanco.Text = ""
            End If

        End If
    End Sub

    Private Sub txtCodigoCliente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoCliente.GotFocus
        txtCodigoCliente.SelectAll()
    End Sub

    Private Sub txtCodigoCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoCliente.LostFocus
        If txtCodigoCliente.Text.Trim.Length > 0 Then
            ' Leaving the box re-runs the lookup, so a typed code either resolves to a client or
            ' is cleared before printing.
            LocalizarCliente(Val(txtCodigoCliente.Text.Trim))
        Else
            txtNomeCliente.Text = ""
        End If
    End Sub

    Private Sub txtCodigoBanco_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoBanco.GotFocus
        txtCodigoBanco.SelectAll()
    End Sub

    Private Sub txtCodigoBanco_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoBanco.LostFocus
        If txtCodigoBanco.Text.Trim.Length > 0 Then
            ' Same lookup-on-leave behaviour for the bank code, clearing both boxes when no bank
            ' matches.
            LocalizarBanco(txtCodigoBanco.Text.Trim)
        Else
            txtDadosBanco.Text = ""
        End If
    End Sub

    Private Sub frmFaturasPagas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults to the whole current month. DaysInMonth supplies the last day, for example 29
        ' for February in a leap year.
        dtpDataIni.Value = DateSerial(Now.Year, Now.Month, 1)
        dtpDataFim.Value = DateSerial(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month))

        ' Competence defaults to the first day of the current month, and only its month and year
        ' are used.
        dtpCompetencia.Value = DateSerial(Now.Year, Now.Month, 1)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub rbPorDataPagamento_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPorDataPagamento.CheckedChanged
        ' Each filter group is enabled only while its option is selected.
        gbPorDataPagamento.Enabled = rbPorDataPagamento.Checked
    End Sub

    Private Sub rbPorCompetencia_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPorCompetencia.CheckedChanged
        gbPorCompetencia.Enabled = rbPorCompetencia.Checked
    End Sub

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        ' dtpAnterior and dtpAtual hold the previous and current competence values, so the handler
        ' can tell which way the month moved.
        dtpAnterior.Value = dtpAtual.Value
        dtpAtual.Value = dtpCompetencia.Value

        ' Stepping the month past December leaves the year unchanged, so December-to-January moves
        ' to January of the next year. January-to-December moves back a year. The date text, month
        ' then year, is parsed by CDate under the current culture. Setting Value raises this event
        ' again, but then both months are equal, so the adjustment runs once.
        If Month(dtpCompetencia.Value) = 1 And Month(dtpAnterior.Value) = 12 Then
            dtpCompetencia.Value = CDate("01/" & Year(dtpAnterior.Value) + 1)
        ElseIf Month(dtpCompetencia.Value) = 12 And Month(dtpAnterior.Value) = 1 Then
            dtpCompetencia.Value = CDate("12/" & Year(dtpAnterior.Value) - 1)
        End If
    End Sub

    Private Sub frmListagemFaturasPagas_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+P prints and Esc closes. Suppressing the key press keeps the keystroke from also
        ' reaching the focused control.
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.P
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
