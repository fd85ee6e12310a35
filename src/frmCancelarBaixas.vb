' Finds one client's paid installments, optionally narrowed to a bank and a payment-date range,
' and undoes the payments the user ticks. Client and bank codes are resolved by pressing Enter in
' their code boxes or through frmPesquisa, which receives this form and a method name to call
' back. LocalizarFaturas fills the list view with one row per paid installment, looking up each
' row's bank in a second query, and ItemCheck keeps the ticked count and total current.
' CancelarPagtos reads the ticked rows' column texts back to write its statements, so it depends
' on the column order LocalizarFaturas builds.
Imports ADODB

Public Class frmCancelarBaixas

    ''' <summary>
    ''' Holds the row most recently added in LocalizarFaturas so its subitems can be appended to it.
    ''' </summary>
    Private lsFaturas As New ListViewItem

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a '...' SQL literal, e.g.
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function EscaparTexto(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' btPesqBanco_Click passes this method's name to frmPesquisa as text, so a rename must be
    ''' matched there.
    ''' </summary>
    Sub LocalizarBanco(ByVal numero As String)
        Dim rs As Recordset = New Recordset
        Dim strSql As String


        ' Bank ids are compared as quoted text, unlike client ids, which are numeric.
        strSql = "select * from bancos where id='" & EscaparTexto(numero) & "'"

        If modDatabase.Consultar(strSql, rs) Then
            If rs.RecordCount > 0 Then
                txtCodigoBanco.Text = rs.Fields("id").Value
                txtDescricaoBanco.Text = rs.Fields("nome").Value
                ' Selecting the code lets the next typed code replace it.
                txtCodigoBanco.SelectAll()
            Else
                ' On no match, or on a failed query below, both boxes are emptied so a description
                ' is never left beside a code it does not belong to.
                txtCodigoBanco.Text = ""
                txtDescricaoBanco.Text = ""
            End If
        Else
            txtCodigoBanco.Text = ""
            txtDescricaoBanco.Text = ""
        End If


    End Sub

    ' MÉTODO UTILIZADO PARA REALIZAR CONSULTA AO CLIENTE
    Sub LocalizarCliente(ByVal codigo As Double)
        Dim rs As Recordset = New Recordset
        Dim strSql As String

        strSql = "SELECT * "
        strSql &= "FROM `clientes` "
        ' codigo arrives through Val, so text like "12abc" searches for 12 and non-numeric text
        ' for 0.
        strSql &= "WHERE `id` = " & codigo & " "

        If modDatabase.Consultar(strSql, rs) Then
            If rs.RecordCount > 0 Then
                txtCodigoCliente.Text = rs.Fields("id").Value
                txtNomeCliente.Text = rs.Fields("nome").Value
                txtCodigoCliente.SelectAll()
            Else
                txtCodigoCliente.Text = ""
                txtNomeCliente.Text = ""
            End If
        Else
            txtCodigoCliente.Text = ""
            txtNomeCliente.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' Count and total restart as "0" and "0,00" because ItemCheck does arithmetic directly on
    ''' these texts.
    ''' </summary>
    Private Sub Limpa()
        txtCodigoBanco.Text = ""
        txtDescricaoBanco.Text = ""
        txtCodigoCliente.Text = ""
        txtNomeCliente.Text = ""
        txtDataFinal.Text = ""
        txtDataInicial.Text = ""
        txtMotivo.Text = ""
        txtQuantidade.Text = "0"
        txtValorTotal.Text = "0,00"
        listFaturas.Items.Clear()
    End Sub

    Private Sub btLimpaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimpaCliente.Click
        txtCodigoCliente.Text = ""
        txtNomeCliente.Text = ""
    End Sub

    Private Sub btLimpaBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimpaBanco.Click
        txtCodigoBanco.Text = ""
        txtDescricaoBanco.Text = ""
    End Sub

    Private Sub txtCodigoCliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoCliente.KeyPress
        ' Enter is detected by comparing the character code with the numeric value of Keys.Enter,
        ' which is 13.
        If Asc(e.KeyChar) = Keys.Enter Then
            If Len(Trim(txtCodigoCliente.Text)) > 0 Then
                LocalizarCliente(Val(txtCodigoCliente.Text))
                txtCodigoCliente.SelectAll()
            End If
        End If
    End Sub

    Private Sub txtCodigoBanco_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoBanco.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If Len(Trim(txtCodigoBanco.Text)) > 0 Then
                LocalizarBanco(txtCodigoBanco.Text)
                txtCodigoBanco.SelectAll()
            End If
        End If
    End Sub

    Private Sub btPesqCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqCliente.Click
        ' The search form keeps a reference to this form and the name of the method to run with
        ' the chosen code; it is shown modeless with this form as owner.
        Dim f As New frmPesquisa

        f.pFormOrigem = Me
        f.pTituloJanela = "Pesquisar Clientes"
        f.pMetodoOrigem = "LocalizarCliente"
        f.SetarDadosPesquisa("clientes", "")
        f.Show(Me)

    End Sub

    Private Sub btPesqBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqBanco.Click
        Dim f As New frmPesquisa

        f.pFormOrigem = Me
        f.pTituloJanela = "Pesquisar Bancos"
        f.pMetodoOrigem = "LocalizarBanco"
        f.SetarDadosPesquisa("bancos", "")
        f.Show(Me)

    End Sub

    Private Sub btLocalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLocalizar.Click
        LocalizarFaturas()
    End Sub

    Private Sub LocalizarFaturas()
        Dim strSql_faturas As String = ""
        Dim strSql_bancos As String = ""
        Dim rs_faturas As Recordset = New Recordset
        Dim rs_bancos As Recordset = New Recordset

        Dim strBanco As String

        ' A client is required; bank and dates are optional filters.
        If Len(Trim(txtCodigoCliente.Text)) < 1 Then
            MsgBox("É necessário preencher o campo Código do cliente!", MsgBoxStyle.Critical)
            txtCodigoCliente.Focus()
            Exit Sub
        End If

        ' Clearing the list also discards any ticks, so the count and total are reset to match.
        listFaturas.Items.Clear()
        txtQuantidade.Text = "0"
        txtValorTotal.Text = "0,00"

        strSql_faturas = "SELECT * "
        ' Joins each invoice to its installments; the NOT ISNULL condition keeps only installments
        ' that have a payment date.
        strSql_faturas &= "FROM `faturas`, `parcelas` "
        strSql_faturas &= "WHERE `faturas`.`id_fatura` = `parcelas`.`id_fatura` "
        strSql_faturas &= "AND `id_cliente` = " & Val(txtCodigoCliente.Text) & " "
        strSql_faturas &= "AND NOT ISNULL(`data_pagamento`) "

        If Len(Trim(txtCodigoBanco.Text)) > 0 Then
            strSql_faturas &= "AND `id_banco` = '" & EscaparTexto(txtCodigoBanco.Text) & "' "
        End If

        ' Both dates valid gives an inclusive BETWEEN, only the final date gives <=, only the
        ' initial date gives >=, and neither valid adds no date filter.
        If IsDate(txtDataInicial.Text) And IsDate(txtDataFinal.Text) Then
            strSql_faturas &= "AND `data_pagamento` BETWEEN '" & Format(CDate(txtDataInicial.Text), "yyyy-MM-dd") & "' AND '" & Format(CDate(txtDataFinal.Text), "yyyy-MM-dd") & "' "
        ElseIf Not IsDate(txtDataInicial.Text) And IsDate(txtDataFinal.Text) Then
            strSql_faturas &= "AND `data_pagamento` <= '" & Format(CDate(txtDataFinal.Text), "yyyy-MM-dd") & "' "
        ElseIf IsDate(txtDataInicial.Text) And Not IsDate(txtDataFinal.Text) Then
            strSql_faturas &= "AND `data_pagamento` >= '" & Format(CDate(txtDataInicial.Text), "yyyy-MM-dd") & "' "
        End If

        strSql_faturas &= "ORDER BY `data_vencimento` "

        strBanco = ""

        If modDatabase.Consultar(strSql_faturas, rs_faturas) Then
            If rs_faturas.RecordCount > 0 Then
                Do While Not rs_faturas.EOF
                    ' Column layout relied on by the rest of the form: 0 invoice, 1 installment, 2
                    ' month/year, 3 due date, 4 payment date, 5 bank text, 6 installment value, 7
                    ' withheld, 8 paid, 9 bank id.
                    lsFaturas = listFaturas.Items.Add(rs_faturas.Fields("id_fatura").Value)
                    lsFaturas.SubItems.Add(rs_faturas.Fields("id_parcela").Value)
                    ' The month is padded to two digits, so month 3 shows as "03/" followed by the
                    ' year.
                    lsFaturas.SubItems.Add(Format(rs_faturas.Fields("mes_fatura").Value, "00") & "/" & rs_faturas.Fields("ano_fatura").Value)
                    lsFaturas.SubItems.Add(Format(rs_faturas.Fields("data_vencimento").Value, "dd/MM/yyyy"))
                    lsFaturas.SubItems.Add(Format(rs_faturas.Fields("data_pagamento").Value, "dd/MM/yyyy"))

                    strSql_bancos = "SELECT * "
                    strSql_bancos &= "FROM `bancos` "
                    ' Appending "" turns a null id_banco into empty text before escaping.
                    strSql_bancos &= "WHERE `id` = '" & EscaparTexto(rs_faturas.Fields("id_banco").Value & "") & "' "

                    ' Columns 5 to 9 are added only when the bank query runs successfully.
                    If modDatabase.Consultar(strSql_bancos, rs_bancos) Then
                        If rs_bancos.RecordCount > 0 Then
                            strBanco = rs_bancos.Fields("id").Value
                            lsFaturas.SubItems.Add(rs_bancos.Fields("id").Value & " :: " & rs_bancos.Fields("agencia").Value & " :: " & rs_bancos.Fields("conta").Value)
                        Else
                            ' strBanco is reset per row so column 9 never carries the previous
                            ' row's bank.
                            strBanco = ""
                            lsFaturas.SubItems.Add("-")
                        End If

                        lsFaturas.SubItems.Add(Format(rs_faturas.Fields("valor_parcela").Value, "Standard"))
                        lsFaturas.SubItems.Add(Format(rs_faturas.Fields("valor_retido").Value, "Standard"))
                        lsFaturas.SubItems.Add(Format(rs_faturas.Fields("valor_pago").Value, "Standard"))

                        lsFaturas.SubItems.Add(strBanco)

                        ' Shading the row whenever the count is even colours every second row.
                        If (listFaturas.Items.Count Mod 2) = 0 Then
                            listFaturas.Items(listFaturas.Items.Count - 1).BackColor = Color.WhiteSmoke
                        End If

                        ' The bank recordset is closed so the same object can be reused by
                        ' Consultar on the next row.
                        rs_bancos.Close()
                    End If
                    rs_faturas.MoveNext()
                Loop
                rs_faturas.Close()
                btCancelarBaixar.Enabled = True
            End If
            ' The cancel button is enabled whenever the query succeeds, even when it returns no
            ' rows.
            btCancelarBaixar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' For each ticked row, runs three statements in order: clear the installment's payment fields,
    ''' delete its taxes, and record a cancellation. The cancellation values come from the list
    ''' texts because the installment row has already been cleared by then.
    ''' </summary>
    Private Sub CancelarPagtos()
        Dim strSql As String = ""
        Dim i As Integer

        ' Without ticked rows nothing is written and the form keeps its contents.
        If listFaturas.CheckedItems.Count < 1 Then
            MsgBox("Não existem parcelas selecionadas para cancelamento.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        For i = 0 To listFaturas.Items.Count - 1
            If listFaturas.Items(i).Checked Then

                strSql = "UPDATE `parcelas` SET "
                strSql &= "`data_pagamento` = NULL, "
                strSql &= "`valor_pago` = 0, "
                strSql &= "`id_banco` = NULL, "
                strSql &= "`conta_contabil` = NULL, "
                strSql &= "`valor_retido` = 0 "
                ' Invoice and installment ids are taken from columns 0 and 1 and written unquoted
                ' as numbers.
                strSql &= "WHERE `id_fatura` = " & listFaturas.Items(i).SubItems(0).Text & " "
                strSql &= "AND `id_parcela` = " & listFaturas.Items(i).SubItems(1).Text & " "

                modDatabase.Executar(strSql, True)

                strSql = "DELETE FROM `impostos` "
                strSql &= "WHERE `id_fatura` = " & listFaturas.Items(i).SubItems(0).Text & " "
                strSql &= "AND `id_parcela` = " & listFaturas.Items(i).SubItems(1).Text & " "

                modDatabase.Executar(strSql, True)

                strSql = "INSERT INTO `cancelamentos` SET "
                strSql &= "`id_fatura` = " & listFaturas.Items(i).SubItems(0).Text & ", "
                strSql &= "`id_parcela` = " & listFaturas.Items(i).SubItems(1).Text & ", "
                strSql &= "`id_cliente` = " & Val(txtCodigoCliente.Text) & ", "
                ' The bank id comes from column 9, which is empty when no bank matched the row.
                strSql &= "`id_banco` = '" & EscaparTexto(listFaturas.Items(i).SubItems(9).Text) & "',"
                strSql &= "`id_usuario` = " & usuario.id & ", "
                strSql &= "`data_cancelamento` = '" & Format(Today, "yyyy-MM-dd") & "', "
                ' CDate reads back the dd/MM/yyyy text written by LocalizarFaturas and it is
                ' stored as yyyy-MM-dd.
                strSql &= "`data_pagamento` = '" & Format(CDate(listFaturas.Items(i).SubItems(4).Text), "yyyy-MM-dd") & "', "
                ' Amounts come back from the displayed "Standard" text, read as a number in the
                ' same culture and written with a "." decimal point, e.g. "1.234,56" becomes 1234.56.
                strSql &= "`valor_parcela` = " & SetDoubleMySql(CDbl(listFaturas.Items(i).SubItems(6).Text)) & ", "
                strSql &= "`valor_retido` = " & SetDoubleMySql(CDbl(listFaturas.Items(i).SubItems(7).Text)) & ", "
                strSql &= "`valor_pago` = " & SetDoubleMySql(CDbl(listFaturas.Items(i).SubItems(8).Text)) & ", "
                strSql &= "`motivo` = '" & EscaparTexto(txtMotivo.Text) & "' "

                modDatabase.Executar(strSql, True)

                ' GRAVANDO LOG DE RASTREAMENTO
                modPrincipal.GravaRastreamento("Cancelamento de pagamento - Fatura/Parcela: " & listFaturas.Items(i).SubItems(0).Text & "/" & listFaturas.Items(i).SubItems(1).Text & ", Valor Pago: " & Format(listFaturas.Items(i).SubItems(8).Text, "Standard"))

            End If
        Next i

        ' After cancelling, the button is disabled and the form cleared, so a new search is needed
        ' before another cancellation.
        btCancelarBaixar.Enabled = False
        Limpa()
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the state changes, so e.CurrentValue is the old state: an old Checked
    ''' means the row is being unticked and its paid value is subtracted. The texts are converted
    ''' implicitly in the current culture; e.g. a total of "100,00" plus a ticked paid value of
    ''' "25,50" shows "125,50".
    ''' </summary>
    Private Sub listFaturas_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles listFaturas.ItemCheck
        Dim valor_item As Double
        Dim valor_total As Double

        If e.CurrentValue = CheckState.Checked Then
            txtQuantidade.Text -= 1
            valor_item = listFaturas.Items(e.Index).SubItems(8).Text
            valor_total = txtValorTotal.Text
            valor_total -= valor_item
            txtValorTotal.Text = Format(valor_total, "Standard")
        ElseIf e.CurrentValue = CheckState.Unchecked Then
            txtQuantidade.Text += 1
            valor_item = listFaturas.Items(e.Index).SubItems(8).Text
            valor_total = txtValorTotal.Text
            valor_total += valor_item
            txtValorTotal.Text = Format(valor_total, "Standard")
        End If
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btCancelarBaixar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelarBaixar.Click
        CancelarPagtos()
    End Sub

    Private Sub frmCancelarBaixas_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Assumes the form was shown with an owner; on close that owner is brought back to the
        ' front.
        Owner.BringToFront()
    End Sub

    Private Sub frmCancelarBaixas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
            End Select
        Else
            Select Case e.KeyCode
                ' Escape closes the form through the Close button's handler; e.SuppressKeyPress
                ' stops the key from also reaching the focused control.
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub


    Private Sub frmCancelarBaixas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the Windows Explorer visual style to the list view.
        SetWindowTheme(listFaturas.Handle, "explorer", Nothing)
    End Sub

End Class
