''' <summary>
''' Edits rows of the `bancos` table through a form whose text boxes hold one bank record. A number
''' typed in txtNumero, or chosen in frmPesquisa, goes through LocalizarBancosCadastro, which fills
''' the controls when the id exists and clears them otherwise. Saving re-queries the id to choose
''' between UPDATE and INSERT, writes an audit entry with GravaRastreamento, and clears the form
''' afterwards, as deleting does too. When the default-account box is checked, a second statement
''' resets the flag on every other row. Keyboard shortcuts only trigger the buttons, so all work
''' runs through the click handlers.
''' </summary>
Public Class frmCadastroBancos

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Me.Limpar() ' Chama a subrotina para limpar os controles
    End Sub

    '*** Subrotina para limpar os controles do fomulário
    Private Sub Limpar()
        Me.txtNumero.Text = ""
        Me.txtNome.Text = ""
        Me.txtAgencia.Text = ""
        Me.txtConta.Text = ""
        Me.txtDigito.Text = ""
        Me.txtContaContabil.Text = ""
        Me.chkContaPadrao.Checked = False
        Me.txtNumero.Focus()
    End Sub

    '*** Protege os valores de texto inseridos no SQL
    Private Function EscaparTexto(ByVal valor As String) As String
        ' Each Replace touches only its own character, so the order does not matter: a\b's becomes
        ' a\\b''s, which keeps the value inside its single-quoted SQL literal.
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    '*** Subrotina para localizar
    '*** os dados do banco no 'CADASTRO'
    Public Sub LocalizarBancosCadastro(ByVal numero As String)
        Dim Rs As New ADODB.Recordset
        Dim sql As String
        ' The id is compared as text, so "7" does not match a stored "007". The Enter handler pads
        ' the number to three digits before it calls this.
        sql = "SELECT * FROM `bancos` WHERE `id` = '" & EscaparTexto(numero) & "' "
        ' When Consultar returns False, the controls keep whatever they already held.
        If Consultar(sql, Rs) Then
            If Rs.RecordCount > 0 Then
                Me.txtNumero.Text = numero
                Me.txtNome.Text = Rs!nome.Value
                Me.txtAgencia.Text = Rs!agencia.Value
                Me.txtConta.Text = Rs!conta.Value
                Me.txtDigito.Text = Rs!digito.Value
                Me.txtContaContabil.Text = Rs!final_conta_contabil.Value
                ' A NULL flag reads as unchecked. AndAlso skips CBool when the value is DBNull,
                ' because CBool would throw on it.
                Me.chkContaPadrao.Checked = Not IsDBNull(Rs!conta_padrao.Value) AndAlso CBool(Rs!conta_padrao.Value)
            Else
                ' An unknown id clears every field, including the typed number, and returns focus
                ' to it.
                Me.Limpar()
            End If
        End If
    End Sub

    '*** Pesquisa os dados do banco 'PESQUISA'
    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        Dim formPesquisa As New frmPesquisa ' Formulário de pesquisa
        formPesquisa.pFormOrigem = Me ' Passa o formulário origem
        formPesquisa.pTituloJanela = "Pesquisar Bancos" ' Título da janela
        ' This string must match the public method LocalizarBancosCadastro exactly, so renaming
        ' that method also means changing this value.
        formPesquisa.pMetodoOrigem = "LocalizarBancosCadastro" ' Função origem
        formPesquisa.SetarDadosPesquisa("bancos", "") ' Seta os dados da pesquisa
        formPesquisa.Show(Me)  ' Dispara o formulário de pesquisa
    End Sub

    '*** Subrotina para salvar ou incluir os 
    '*** dados do banco no 'CADASTRO'
    Private Sub Salvar()
        ' Verifica se o campo número está preenchido
        If Len(Trim(Me.txtNumero.Text)) < 1 Then
            MsgBox("Campo Número é obrigatório!", MsgBoxStyle.Critical)
            Me.txtNumero.Select()
        Else
            Dim sql As String = ""
            Dim rs As New ADODB.Recordset
            ' Val and Format normalise the id, so "7" becomes "007", "12abc" becomes "012" and
            ' "abc" becomes "000". The padded value is written back, so the queries and audit text
            ' below use it.
            Me.txtNumero.Text = Format(Val(Me.txtNumero.Text), "000")
            sql = "SELECT * "
            sql = sql & "FROM `bancos` "
            ' The id is not escaped here because it now holds only a formatted number.
            sql = sql & "WHERE `id` = '" & Me.txtNumero.Text & "' "
            If Consultar(sql, rs) Then
                ' Verifica se registro já existe
                If rs.RecordCount > 0 Then
                    sql = "UPDATE `bancos` SET "
                    sql = sql & "`nome` = '" & EscaparTexto(Me.txtNome.Text) & "', "
                    sql = sql & "`agencia` = '" & EscaparTexto(Me.txtAgencia.Text) & "', "
                    sql = sql & "`conta` = '" & EscaparTexto(Me.txtConta.Text) & "', "
                    sql = sql & "`digito` = '" & EscaparTexto(Me.txtDigito.Text) & "', "
                    sql = sql & "`final_conta_contabil` = '" & EscaparTexto(Me.txtContaContabil.Text) & "', "
                    ' The Boolean is joined into the statement as the text True or False, which
                    ' the database reads as a boolean literal.
                    sql = sql & "`conta_padrao` = " & Me.chkContaPadrao.Checked & " "
                    sql = sql & "WHERE `id` = '" & Me.txtNumero.Text & "' "
                    ' The audit entry is recorded before the statement runs.
                    GravaRastreamento("Alterado Banco " + Me.txtNumero.Text + " - " + Me.txtNome.Text)
                Else
                    sql = "INSERT INTO `bancos` SET "
                    sql = sql & "`id` = '" & Me.txtNumero.Text & "', "
                    sql = sql & "`nome` = '" & EscaparTexto(Me.txtNome.Text) & "', "
                    sql = sql & "`agencia` = '" & EscaparTexto(Me.txtAgencia.Text) & "', "
                    sql = sql & "`conta` = '" & EscaparTexto(Me.txtConta.Text) & "', "
                    sql = sql & "`digito` = '" & EscaparTexto(Me.txtDigito.Text) & "', "
                    sql = sql & "`final_conta_contabil` = '" & EscaparTexto(Me.txtContaContabil.Text) & "', "
                    sql = sql & "`conta_padrao` = " & Me.chkContaPadrao.Checked & " "
                    GravaRastreamento("Incluído Banco " + Me.txtNumero.Text + " - " + Me.txtNome.Text)
                End If
                ' The update or insert runs first, so the reset below can exclude the row just
                ' saved.
                Executar(sql, True)
                If Me.chkContaPadrao.Checked Then
                    sql = "UPDATE `bancos` SET "
                    sql = sql & "`conta_padrao` = 0 "
                    ' The id is compared unquoted, so '007' equals 7 numerically and only the
                    ' saved row keeps conta_padrao set.
                    sql = sql & "WHERE `id` != " & Me.txtNumero.Text & " "
                    Executar(sql, True)
                End If
            End If
            ' This also runs when Consultar returns False, which discards the typed values without
            ' writing anything.
            Me.Limpar()
        End If
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Me.Salvar()
    End Sub

    '*** Subrotina para excluir os 
    '*** dados do banco no 'CADASTRO'
    Private Sub Excluir()
        ' Verifica se o campo número está preenchido
        If Len(Trim(Me.txtNumero.Text)) < 1 Then
            MsgBox("Campo Número é obrigatório!", MsgBoxStyle.Critical)
            Me.txtNumero.Focus()
        Else
            ' The id is padded here as well, but the text box keeps the raw input, so the audit
            ' line below logs "7" rather than "007".
            Executar( _
                "DELETE FROM `bancos` WHERE `id` = '" _
                & Format(Val(Me.txtNumero.Text), "000") & "' " _
                , True)
            ' The deletion is logged whether or not any row matched.
            GravaRastreamento("Excluído Banco " + Me.txtNumero.Text + " - " + Me.txtNome.Text)
            Me.Limpar()
        End If
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Me.Excluir()
    End Sub

    Private Sub frmCadastroBancos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Owner is dereferenced here, so this form must be shown with an owner form.
        Owner.BringToFront()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroBancos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles Me.KeyDown

        ' PerformClick reuses the button handlers, so a shortcut behaves exactly like a click.
        ' SuppressKeyPress keeps the letter from reaching the focused text box.
        If e.Control Then

            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E
                    e.SuppressKeyPress = True
                    btExcluir.PerformClick()
                Case Keys.L
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
            End Select

        Else

            ' F3 is a second shortcut for the search, beside Ctrl+L.
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
                Case Keys.F3
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
            End Select

        End If

    End Sub

    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles txtNumero.KeyPress

        Select Case e.KeyChar
            ' Enter pads the number ("5" becomes "005") and loads that row. Selecting all the text
            ' lets the next number typed replace it.
            Case ChrW(Keys.Enter)
                Me.txtNumero.Text = Format(Val(Me.txtNumero.Text), "000")
                Me.LocalizarBancosCadastro(Me.txtNumero.Text)
                Me.txtNumero.SelectAll()
        End Select

    End Sub

    Private Sub frmCadastroBancos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
