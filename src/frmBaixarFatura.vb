''' <summary>
''' Records payment for a client's open invoice installments against a chosen bank. The user first
''' picks a bank and a client, either through the search form, which calls back LocalizarBanco or
''' LocalizarCliente, or by typing a code and pressing Enter. Analisar then lists the client's
''' unpaid, non-cancelled installments. Ticking rows keeps a running count, a gross total and a
''' retention preview in text boxes. Baixar marks each ticked installment as paid and, when
''' retention applies, writes one tax row per tax before clearing the form. Two fields carry state
''' between steps: Conta_Contabil, set by the bank lookup, and id_retencao, set by the client
''' lookup.
''' </summary>
Public Class frmBaixarFatura

    Private Sub btLimpaBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimpaBanco.Click
        ' Clears only the visible boxes; Conta_Contabil keeps its value until the next bank lookup
        ' or Limpar.
        txtCodigoBanco.Text = ""
        txtDadosBanco.Text = ""
    End Sub

    Private Sub btLimpaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtCodigoCliente.Text = ""
        txtNomeCliente.Text = ""
        chkRetencao.Checked = False
    End Sub

    Private Sub btPesqBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqBanco.Click
        ' The search form is given this form and the name of the method that receives the chosen
        ' value, so renaming LocalizarBanco also means changing the string below.
        Dim frmPesquisar As New frmPesquisa()
        frmPesquisar.pFormOrigem = Me
        frmPesquisar.pTituloJanela = "Pesquisar Bancos"
        ' informe aqui o nome do método que receberá os dados
        frmPesquisar.pMetodoOrigem = "LocalizarBanco"
        ' informe aqui qual a tabela será consultada e quais as colunas que aparecerão na primeira aba e na segunda aba da grid (respectivamente)
        frmPesquisar.SetarDadosPesquisa("bancos", "")
        frmPesquisar.Show(Me)
    End Sub

    ''' <summary>
    ''' Fills the bank boxes and Conta_Contabil from the bank whose id matches the given text. When
    ''' no row is found or the query fails, all three are blanked, so no ledger account from an
    ''' earlier bank survives.
    ''' </summary>
    Public Sub LocalizarBanco(ByVal numero As String)
        Dim rs As New ADODB.Recordset
        Dim strSql As String
        ' Backslashes are doubled before quotes, so the value stays inside one MySQL string
        ' literal; for example, O'B becomes O''B.
        strSql = "SELECT * FROM `bancos` WHERE `id` = '" & Replace(Replace(numero, "\", "\\"), "'", "''") & "' "
        If Consultar(strSql, rs) Then
            If rs.RecordCount > 0 Then
                txtCodigoBanco.Text = numero
                ' The details read as agencia :: conta-digito :: nome :: ledger suffix.
                txtDadosBanco.Text = rs.Fields("agencia").Value & " :: " & rs.Fields("conta").Value & "-" & rs.Fields("digito").Value & " :: " & rs.Fields("nome").Value & " :: " & rs.Fields("final_conta_contabil").Value
                ' This suffix is written into parcelas.conta_contabil for every installment
                ' settled by GravarPagamento.
                Conta_Contabil = rs.Fields("final_conta_contabil").Value
                txtCodigoBanco.SelectAll()
            Else
                txtCodigoBanco.Text = ""
                txtDadosBanco.Text = ""
                Conta_Contabil = ""
            End If
        Else
            txtCodigoBanco.Text = ""
            txtDadosBanco.Text = ""
            Conta_Contabil = ""
        End If
    End Sub
    ''' <summary>
    ''' A null retencao counts as no retention, as 0 does.
    ''' </summary>
    Public Sub LocalizarCliente(ByVal id As Double)
        Dim rs As New ADODB.Recordset
        Dim strSql As String
        strSql = "SELECT * FROM `clientes` WHERE `id` = " & id & " "
        Call Consultar(strSql, rs)
        If rs.RecordCount > 0 Then
            ' The box is refilled from the stored id rather than kept as typed, so it shows the id
            ' the database actually returned.
            txtCodigoCliente.Text = rs.Fields("id").Value
            txtNomeCliente.Text = rs.Fields("nome").Value
            If Not IsDBNull(rs.Fields("retencao").Value) Then
                If rs.Fields("retencao").Value > 0 Then
                    chkRetencao.Checked = True
                    ' id_retencao decides which IRRF rate is shown (1 or any other) and whether
                    ' ticking recalculates taxes.
                    id_retencao = CInt(rs.Fields("retencao").Value)
                Else
                    chkRetencao.Checked = False
                    id_retencao = 0
                End If
            Else
                chkRetencao.Checked = False
                id_retencao = 0
            End If
            ' Selecting the text lets the next code typed replace it at once.
            txtCodigoCliente.SelectAll()
        Else
            txtCodigoCliente.Text = ""
            txtNomeCliente.Text = ""
            chkRetencao.Checked = False
            id_retencao = 0
        End If
    End Sub
    ''' <summary>
    ''' Returns the form to its starting state, including both shared fields. It runs for Novo and
    ''' after a completed write.
    ''' </summary>
    Private Sub Limpar()
        dtpDataBaixa.Value = Now
        txtCodigoBanco.Text = ""
        txtCodigoCliente.Text = ""
        txtNomeCliente.Text = ""
        chkRetencao.Checked = False
        id_retencao = 0
        listFaturas.Items.Clear()
        listRetencao.Items.Clear()
        ' The running totals exist only as text in these boxes. The ItemCheck handler and
        ' CalcularImpostos read them back with CDbl, so each box must always hold a parseable
        ' number.
        txtQuantidadeFaturas.Text = "0"
        txtValorTotal.Text = "0,00"
        txtTotalRetencao.Text = "0,00"
        btBaixar.Enabled = False
        Conta_Contabil = ""
        txtDadosBanco.Text = ""
        txtTotalLiquido.Text = "0,00"
    End Sub
    ''' <summary>
    ''' Besides enabling or disabling the inputs, this blanks Conta_Contabil. A bank lookup is
    ''' therefore needed again before writing, and GravarPagamento performs one itself.
    ''' </summary>
    Private Sub Habilitar(ByVal estado As Boolean)
        dtpDataBaixa.Enabled = estado
        txtCodigoBanco.Enabled = estado
        txtCodigoCliente.Enabled = estado
        txtNomeCliente.Enabled = estado
        chkRetencao.Enabled = estado
        listFaturas.Enabled = estado
        listRetencao.Enabled = estado
        txtQuantidadeFaturas.Enabled = estado
        txtValorTotal.Enabled = estado
        txtTotalRetencao.Enabled = estado
        btBaixar.Enabled = estado
        Conta_Contabil = ""
        txtDadosBanco.Enabled = estado
        txtTotalLiquido.Enabled = estado
    End Sub

    ''' <summary>
    ''' Holds whichever list item was added last; the initial instance is replaced on the first Add.
    ''' </summary>
    Private lsFaturas As New ListViewItem
    Private lsRetencoes As New ListViewItem
    ''' <summary>
    ''' Ledger account suffix of the selected bank; empty when no bank is resolved.
    ''' </summary>
    Private Conta_Contabil As String
    ''' <summary>
    ''' Retention type copied from the client; 0 means no retention.
    ''' </summary>
    Private id_retencao As Integer

    Private Sub btPesqCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqCliente.Click
        Dim frmPesquisar As New frmPesquisa()
        frmPesquisar.pFormOrigem = Me
        frmPesquisar.pTituloJanela = "Pesquisar Clientes"
        ' informe aqui o nome do método que receberá os dados
        frmPesquisar.pMetodoOrigem = "LocalizarCliente"
        ' informe aqui qual a tabela será consultada e quais as colunas que aparecerão na primeira aba e na segunda aba da grid (respectivamente)
        frmPesquisar.SetarDadosPesquisa("clientes", "")
        frmPesquisar.Show(Me)
    End Sub

    Private Sub btAnalisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnalisar.Click
        LocalizarFaturas()
    End Sub
    ''' <summary>
    ''' Reloads the installment list for the client code in the box and resets every total. The
    ''' totals grow again only as rows are ticked.
    ''' </summary>
    Private Sub LocalizarFaturas()
        ' Without a client code the query would have no filter value, so the method stops here.
        If Len(Trim(txtCodigoCliente.Text)) < 1 Then
            MsgBox("Campo Código Cliente é obrigatório!", MsgBoxStyle.Critical)
            txtCodigoCliente.Focus()
            Exit Sub
        End If
        Dim rs As New ADODB.Recordset
        Dim strSql As String = ""
        listFaturas.Items.Clear()
        listRetencao.Items.Clear()
        txtTotalRetencao.Text = "0,00"
        txtValorTotal.Text = "0,00"
        txtTotalLiquido.Text = "0,00"
        ' The quantity box is reset here. The ItemCheck handler adds or subtracts 1 on each tick.
        txtQuantidadeFaturas.Text = "0,00"
        strSql = "SELECT * "
        strSql = strSql & "FROM `faturas` `f`, `parcelas` `p` "
        strSql = strSql & "WHERE `f`.`id_fatura` = `p`.`id_fatura` "
        ' Only installments with no payment date count as open. GravarPagamento sets that date, so
        ' a settled installment drops out of the next analysis.
        strSql = strSql & "AND ISNULL(`data_pagamento`) "
        strSql = strSql & "AND cancelada = 'N' "
        strSql = strSql & "AND `id_cliente` = '" & Replace(Replace(txtCodigoCliente.Text, "\", "\\"), "'", "''") & "' "
        strSql = strSql & "ORDER BY `p`.`id_fatura`, `p`.`id_parcela`, `p`.`id_sub_parcela` "
        If Consultar(strSql, rs) = True Then
            If rs.RecordCount > 0 Then
                While rs.EOF = False
                    ' The column order is fixed: 0 invoice id, 1 month/year, 2 installment id, 3
                    ' due date, 4 amount. GravarPagamento and the ItemCheck handler read columns
                    ' 0, 2 and 4 by these indexes.
                    lsFaturas = listFaturas.Items.Add(rs.Fields("id_fatura").Value)
                    ' The month is padded to two digits, so month 3 shows as 03 before the slash
                    ' and year.
                    lsFaturas.SubItems.Add(Format(rs.Fields("mes_fatura").Value, "00") & "/" & rs.Fields("ano_fatura").Value)
                    lsFaturas.SubItems.Add(rs.Fields("id_parcela").Value)
                    lsFaturas.SubItems.Add(rs.Fields("data_vencimento").Value)
                    lsFaturas.SubItems.Add(Format(rs.Fields("valor_parcela").Value, "Standard"))
                    rs.MoveNext()
                    ' The count is taken after the Add, so the 2nd, 4th and 6th rows get the
                    ' shaded background.
                    If listFaturas.Items.Count Mod 2 = 0 Then
                        listFaturas.Items(listFaturas.Items.Count - 1).BackColor = Color.WhiteSmoke
                    End If
                End While
                btBaixar.Enabled = True
            End If
        Else
            btBaixar.Enabled = False
        End If
        ' Nothing is ticked yet, so a base of 0 fills the retention list with its four labels and
        ' zero amounts and sets the net total to 0.
        CalcularImpostos(0)
    End Sub


    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar()
    End Sub

    ''' <summary>
    ''' For each ticked installment this updates its parcelas row with the payment date, net paid,
    ''' retained amount, bank and ledger account. It adds tax rows when retention is on and logs the
    ''' action. If no row is ticked, nothing is written, but the form still reports completion and
    ''' clears.
    ''' </summary>
    Private Sub GravarPagamento()
        Dim strSql As String = ""
        Dim pis, cofins, csll, irrf, valor_total As Double
        pis = 0
        cofins = 0
        csll = 0
        irrf = 0
        valor_total = 0
        ' A code typed without Enter is looked up here too, so the bank id and its ledger account
        ' written below belong to an existing bank.
        LocalizarBanco(txtCodigoBanco.Text)
        ' LocalizarBanco blanks the code when no bank matches, so this check catches both an empty
        ' code and an unknown one.
        If Len(Trim(txtCodigoBanco.Text)) = 0 Then
            MsgBox("Campo Código Banco é obrigatório!", MsgBoxStyle.Critical)
            txtCodigoBanco.Focus()
            Exit Sub
        End If

        For I As Integer = 0 To listFaturas.Items.Count - 1
            If listFaturas.Items(I).Checked = True Then
                ' The four amounts are computed only with retention ticked; otherwise they keep
                ' their initial 0 and the full amount is recorded as paid.
                If chkRetencao.Checked = True Then
                    cofins = calculaRetencaoCofins(CDbl(listFaturas.Items(I).SubItems(4).Text))
                    csll = calculaRetencaoCsll(CDbl(listFaturas.Items(I).SubItems(4).Text))
                    irrf = calculaRetencaoIrrf(CDbl(listFaturas.Items(I).SubItems(4).Text), id_retencao)
                    pis = calculaRetencaoPis(CDbl(listFaturas.Items(I).SubItems(4).Text))
                End If
                ' Net paid is the installment amount minus the four retentions. For example,
                ' 1000,00 with retentions summing to 61,50 gives valor_pago 938,50 and
                ' valor_retido 61,50.
                valor_total = CDbl(listFaturas.Items(I).SubItems(4).Text)
                valor_total -= cofins + csll + irrf + pis
                strSql = "UPDATE `parcelas` SET "
                strSql = strSql & "`data_pagamento` = '" & Format(dtpDataBaixa.Value, "yyyy-MM-dd") & "', "
                ' SetDoubleMySql writes the Double with a "." decimal point whatever the culture,
                ' e.g. 1234,5 becomes "1234.5".
                strSql = strSql & "`valor_pago` = " & SetDoubleMySql(valor_total) & ", "
                strSql = strSql & "`valor_retido` = " & SetDoubleMySql(cofins + csll + irrf + pis) & ", "
                ' Val reads the leading digits and "000" pads them, so a code of 7 is stored as
                ' 007.
                strSql = strSql & "`id_banco` = '" & Format(Val(txtCodigoBanco.Text), "000") & "', "
                strSql = strSql & "`conta_contabil` = '" & Conta_Contabil & "' "
                ' The row is found by the installment id and invoice id held in list columns 2 and
                ' 0.
                strSql = strSql & "WHERE `id_parcela` = " & listFaturas.Items(I).SubItems(2).Text & " "
                strSql = strSql & "AND `id_fatura` = " & listFaturas.Items(I).SubItems(0).Text & " "
                Call Executar(strSql, True)

                ' Tax rows only when the retention was deducted above (chkRetencao).
                If chkRetencao.Checked = True Then
                    Call GravarImpostos(CDbl(listFaturas.Items(I).SubItems(0).Text), CDbl(listFaturas.Items(I).SubItems(2).Text), CDbl(listFaturas.Items(I).SubItems(4).Text), id_retencao)
                End If

                ' The log entry names the invoice and installment, for example "Baixa da fatura
                ' 15-2".
                GravaRastreamento("Baixa da fatura " & listFaturas.Items(I).SubItems(0).Text & "-" & listFaturas.Items(I).SubItems(2).Text)
            End If
        Next I

        btBaixar.Enabled = False
        MsgBox("Processo concluído!", MsgBoxStyle.Information)
        Limpar()
    End Sub

    Private Sub btBaixar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBaixar.Click
        GravarPagamento()
    End Sub
    ''' <summary>
    ''' Rebuilds the four-line retention list for the given base and sets the retention and net
    ''' totals. The rates read here are used only for the labels; the amounts come from the
    ''' calculaRetencao functions.
    ''' </summary>
    Private Sub CalcularImpostos(ByVal valor_total As Double)
        listRetencao.Items.Clear()
        Dim cofins, csll, irrf, pis As Double
        Dim percentualPis, percentualCofins, percentualCsll, percentualIrrf As Double
        percentualPis = getConfig("impostos.percentual.pis")
        percentualCofins = getConfig("impostos.percentual.cofins")
        percentualCsll = getConfig("impostos.percentual.csll")
        ' Retention type 1 labels IRRF with the irrf rate; every other value, including 0, uses
        ' irrf_uniao.
        Select Case id_retencao
            Case 1 ' PF e PJ
                percentualIrrf = getConfig("impostos.percentual.irrf")
            Case Else ' Órgãos da União
                percentualIrrf = getConfig("impostos.percentual.irrf_uniao")
        End Select

        pis = calculaRetencaoPis(valor_total)
        cofins = calculaRetencaoCofins(valor_total)
        csll = calculaRetencaoCsll(valor_total)
        irrf = calculaRetencaoIrrf(valor_total, id_retencao)

        txtTotalRetencao.Text = Format(pis + cofins + csll + irrf, "Standard")

        lsRetencoes = listRetencao.Items.Add("PIS (" & percentualPis & "%)")
        lsRetencoes.SubItems.Add(Format(pis, "Standard"))
        lsRetencoes = listRetencao.Items.Add("COFINS (" & percentualCofins & "%)")
        lsRetencoes.SubItems.Add(Format(cofins, "Standard"))
        lsRetencoes = listRetencao.Items.Add("CSLL (" & percentualCsll & "%)")
        lsRetencoes.SubItems.Add(Format(csll, "Standard"))
        lsRetencoes = listRetencao.Items.Add("IRRF (" & percentualIrrf & "%)")
        lsRetencoes.SubItems.Add(Format(irrf, "Standard"))

        ' Net is recomputed from the two formatted boxes. For example, gross 1.500,00 with
        ' retention 70,50 shows 1.429,50.
        txtTotalLiquido.Text = Format(CDbl(txtValorTotal.Text) - CDbl(txtTotalRetencao.Text), "Standard")
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the tick changes, so e.CurrentValue is the old state. A row that was
    ''' Checked is being cleared and its amount is subtracted. For example, a 300,00 total with a
    ''' 120,00 row cleared becomes 180,00.
    ''' </summary>
    Private Sub listFaturas_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles listFaturas.ItemCheck
        Dim valor As Double
        Dim total_bruto As Double
        If e.CurrentValue = CheckState.Checked Then
            txtQuantidadeFaturas.Text = CDbl(txtQuantidadeFaturas.Text) - 1
            valor = CDbl(listFaturas.Items(e.Index).SubItems(4).Text)
            total_bruto = CDbl(txtValorTotal.Text)
            total_bruto = total_bruto - valor
            txtValorTotal.Text = Format(total_bruto, "Standard")
        ElseIf e.CurrentValue = CheckState.Unchecked Then
            txtQuantidadeFaturas.Text = CDbl(txtQuantidadeFaturas.Text) + 1
            valor = CDbl(listFaturas.Items(e.Index).SubItems(4).Text)
            total_bruto = CDbl(txtValorTotal.Text)
            total_bruto = total_bruto + valor
            txtValorTotal.Text = Format(total_bruto, "Standard")
        End If
        If id_retencao > 0 Then
            CalcularImpostos(CDbl(txtValorTotal.Text))
        Else
            ' Without retention the net equals the gross total, and the retention list keeps
            ' whatever it last showed.
            txtTotalLiquido.Text = txtValorTotal.Text
        End If
    End Sub
    ''' <summary>
    ''' Inserts one impostos row per tax for a settled installment, in the order COFINS, CSLL, IRRF,
    ''' PIS. Each row carries the rate, the amount, the tax's ledger suffix, the base and the
    ''' payment date.
    ''' </summary>
    Private Sub GravarImpostos(ByVal id_fatura As Double, ByVal id_parcela As Double, ByVal valor_fatura As Double, ByVal pIdRetencao As Integer)
        Dim strSql As String
        For I As Integer = 1 To 4 ' iteração dos impostos
            strSql = "INSERT INTO impostos SET "
            strSql = strSql & "id_fatura            = " & id_fatura & ", "
            strSql = strSql & "id_parcela           = " & id_parcela & ", "
            strSql = strSql & "id_cliente           = " & Val(txtCodigoCliente.Text) & ", "
            Select Case I
                Case 1 ' COFINS
                    strSql = strSql & "descricao            = 'COFINS', "
                    ' The configured rate is turned into a SQL number by dropping "." and then
                    ' changing "," to ".", so 1,5 becomes 1.5 and 1.234,5 becomes 1234.5.
                    strSql = strSql & "percentual           = " & Replace(Replace(getConfig("impostos.percentual.cofins"), ".", ""), ",", ".") & ", "
                    strSql = strSql & "valor                = " & SetDoubleMySql(calculaRetencaoCofins(valor_fatura)) & ", "
                    strSql = strSql & "final_conta_contabil = '" & getConfig("impostos.conta.cofins") & "', "
                Case 2 ' CSLL
                    strSql = strSql & "descricao            = 'CSLL', "
                    strSql = strSql & "percentual           = " & Replace(Replace(getConfig("impostos.percentual.csll"), ".", ""), ",", ".") & ", "
                    strSql = strSql & "valor                = " & SetDoubleMySql(calculaRetencaoCsll(valor_fatura)) & ", "
                    strSql = strSql & "final_conta_contabil = '" & getConfig("impostos.conta.csll") & "', "
                Case 3 ' IRRF
                    strSql = strSql & "descricao            = 'IRRF', "
                    ' The IRRF rate key follows the same rule as CalcularImpostos: irrf for type
                    ' 1, irrf_uniao otherwise.
                    strSql = strSql & "percentual           = " & Replace(Replace(getConfig(IIf(pIdRetencao = 1, "impostos.percentual.irrf", "impostos.percentual.irrf_uniao")), ".", ""), ",", ".") & ", "
                    strSql = strSql & "valor                = " & SetDoubleMySql(calculaRetencaoIrrf(valor_fatura, id_retencao)) & ", "
                    strSql = strSql & "final_conta_contabil = '" & getConfig("impostos.conta.irrf") & "', "
                Case 4 ' PIS
                    strSql = strSql & "descricao            = 'PIS', "
                    strSql = strSql & "percentual           = " & Replace(Replace(getConfig("impostos.percentual.pis"), ".", ""), ",", ".") & ", "
                    strSql = strSql & "valor                = " & SetDoubleMySql(calculaRetencaoPis(valor_fatura)) & ", "
                    strSql = strSql & "final_conta_contabil = '" & getConfig("impostos.conta.pis") & "', "
            End Select
            ' The base is the installment's full amount before retention.
            strSql = strSql & "base_calculo         = " & SetDoubleMySql(valor_fatura) & ", "
            strSql = strSql & "data_pagamento       = '" & Format(dtpDataBaixa.Value, "yyyy-MM-dd") & "' "
            Call Executar(strSql, True)
        Next I

    End Sub

    Private Sub txtCodigoBanco_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoBanco.KeyPress
        ' Enter runs the lookup, only when the box is not blank.
        If e.KeyChar = ChrW(Keys.Enter) Then
            If Len(Trim(txtCodigoBanco.Text)) > 0 Then
                Call LocalizarBanco(txtCodigoBanco.Text)
            End If
        End If
    End Sub

    Private Sub txtCodigoCliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoCliente.KeyDown
        ' Enter triggers the client lookup only when the box is not empty. The text is converted
        ' to a Double when it is passed to LocalizarCliente.
        If (txtCodigoCliente.Text <> "") And (e.KeyCode = Keys.Enter) Then
            Call LocalizarCliente(txtCodigoCliente.Text)
            txtCodigoCliente.SelectAll()
        End If
    End Sub
    Private Sub txtCodigoCliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoCliente.KeyPress
        somenteInteger(e.KeyChar, txtCodigoCliente, False)
    End Sub

    Private Sub frmBaixarFatura_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This expects the form to have been shown with an owner; with none, Owner is Nothing and
        ' this line throws.
        Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Key presses made inside child controls reach this form-level handler only when the form's
    ''' KeyPreview is on.
    ''' </summary>
    Private Sub frmBaixarFatura_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True ' habilite esta linha para prevenir que o windows toque um alerta
                    ' Escape goes through the Fechar button, so closing always follows the same
                    ' path as a click.
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmBaixarFatura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The list views are given the Explorer visual style through the Windows theme API.
        SetWindowTheme(listFaturas.Handle, "explorer", Nothing)
        SetWindowTheme(listRetencao.Handle, "explorer", Nothing)

        ' The payment date defaults to the current date and time.
        dtpDataBaixa.Value = Now()
    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
