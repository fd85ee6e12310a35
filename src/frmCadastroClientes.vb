''' <summary>
''' Edits rows of the clientes table and links each client to at most one row of contatos. New, save
''' and delete go through button handlers that check usuario.tipoAcesso, and the keyboard shortcuts
''' reach those same handlers through PerformClick, so the check applies there too. SalvarCliente
''' validates fields in a fixed order, resolves municipality and state codes, builds one INSERT or
''' UPDATE statement, runs it through Executar with the contact id as a parameter, logs it via
''' GravaRastreamento and clears the form. Clients are loaded by pressing Enter on an id or on a
''' six-digit CNPJ suffix, or through frmPesquisa, which receives this form and a method name. The
''' text boxes are the only state: an empty txtId means a new client, and an empty txtIdContato
''' means no linked contact.
''' </summary>
Public Class frmCadastroClientes

    Public formQueChamou As String = ""

    Private Sub botaoNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoNovo.Click
        ' Only the exact access type "Administrador" may clear the form for a new entry; any other
        ' value just shows the warning and changes nothing.
        If usuario.tipoAcesso = "Administrador" Then
            LimparCamposCliente()
        Else
            MsgBox("Sua conta é limitada!" & vbCrLf & vbCrLf & "Você não pode efetuar alterações no cadastro de clientes.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub botaoSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoSalvar.Click
        If usuario.tipoAcesso = "Administrador" Then
            SalvarCliente()
        Else
            MsgBox("Sua conta é limitada!" & vbCrLf & vbCrLf & "Você não pode efetuar alterações no cadastro de clientes.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub botaoExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoExcluir.Click
        If usuario.tipoAcesso = "Administrador" Then
            ExcluirCliente()
        Else
            MsgBox("Sua conta é limitada!" & vbCrLf & vbCrLf & "Você não pode efetuar alterações no cadastro de clientes.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub botaoProcurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoProcurar.Click
        ' A new search window is created on each click and shown non-modally with this form as
        ' owner; it receives this form in pFormOrigem and the method name in pMetodoOrigem.
        Dim frm As frmPesquisa = New frmPesquisa
        frm.pFormOrigem = Me
        frm.pTituloJanela = "Pesquisar Clientes"
        frm.pMetodoOrigem = "LocalizarCliente"
        frm.SetarDadosPesquisa("clientes", "")
        frm.Show(Me)
    End Sub

    Private Sub botaoFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Puts the form into the new-client state: the empty txtId makes the next save an INSERT. The
    ''' radio defaults are no retention and the ICMS "não" option, which save writes as 0 and 2. The
    ''' linked contact is cleared too.
    ''' </summary>
    Private Sub LimparCamposCliente()
        txtId.Text = ""
        txtIdCnpj.Text = ""
        txtContrato.Text = ""
        txtRazaoSocial.Text = ""
        txtCnpj.Text = ""
        txtInscricaoEstadual.Text = ""
        txtInscricaoMunicipal.Text = ""
        txtEndereco.Text = ""
        txtNumero.Text = ""
        txtCep.Text = ""
        txtComplemento.Text = ""
        txtBairro.Text = ""
        txtMunicipio.Text = ""
        txtUf.Text = ""
        txtConta.Text = ""
        txtCentroCustoGeracaoPropria.Text = ""
        txtCentroCustoComercializacao.Text = ""
        rbNaoReter.Checked = True
        rbIcmsNao.Checked = True
        LimparCamposContato()

        ' Focus stays in the text box the user was working in; txtId gets focus only when a
        ' non-text control, such as a button, was active.
        If TypeOf (Me.ActiveControl) Is TextBox Then
            Me.ActiveControl.Focus()
        Else
            txtId.Focus()
        End If
    End Sub

    Private Sub LimparCamposContato()
        txtIdContato.Text = ""
        txtNomeContato.Text = ""
        txtEmailContato.Text = ""
        txtTelefoneContato.Text = ""
        txtFaxContato.Text = ""
        txtCelularContato.Text = ""
        txtEnderecoContato.Text = ""
        txtCepContato.Text = ""
        txtCidadeContato.Text = ""
        txtUfContato.Text = ""
        txtEmailAlternativoContato.Text = ""
    End Sub

    ''' <summary>
    ''' Doubles each backslash and each single quote so the text can sit inside the single-quoted
    ''' literals built by SalvarCliente, ExcluirCliente and the WHERE clauses. For example, O'Brien
    ''' becomes O''Brien and a\b becomes a\\b. Each replacement adds only characters that the other
    ''' replacement ignores, so the order of the two calls does not change the result.
    ''' </summary>
    Private Function EscaparSql(ByVal texto As String) As String
        Return Replace(Replace(texto, "\", "\\"), "'", "''")
    End Function

    Private Sub SalvarCliente()
        Dim sql As String
        Dim codMunicipio As String

        ' Each check stops at the first failure, shows a message and focuses the field, so nothing
        ' is written until all checks pass. The CNPJ checksum comes last, after the database
        ' lookups for municipality and state.
        If Trim(txtRazaoSocial.Text) = "" Then
            MsgBox("Por favor, digite o nome do cliente!", MsgBoxStyle.Exclamation)
            txtRazaoSocial.Focus()
            Exit Sub
        End If

        ' The literal is the CNPJ mask with blanks in every digit position, which is the box's
        ' text when no digit was typed. A partly typed CNPJ passes this check and is rejected
        ' later by validaCnpj.
        If txtCnpj.Text = "  .   .   /    -" Then
            MsgBox("Por favor, digite o CNPJ do cliente!", MsgBoxStyle.Exclamation)
            txtCnpj.Focus()
            Exit Sub
        End If

        If Trim(txtEndereco.Text) = "" Then
            MsgBox("Por favor, digite o endereço do cliente!", MsgBoxStyle.Exclamation)
            txtEndereco.Focus()
            Exit Sub
        End If

        If Trim(txtBairro.Text) = "" Then
            MsgBox("Por favor, digite o bairro do cliente!", MsgBoxStyle.Exclamation)
            txtBairro.Focus()
            Exit Sub
        End If

        If Trim(txtMunicipio.Text) = "" Then
            MsgBox("Por favor, digite o município do cliente!", MsgBoxStyle.Exclamation)
            txtMunicipio.Focus()
            Exit Sub
        End If

        If Trim(txtUf.Text) = "" Then
            MsgBox("Por favor, digite o UF do cliente!", MsgBoxStyle.Exclamation)
            txtUf.Focus()
            Exit Sub
        End If

        ' The municipality code is looked up from the typed name and UF together; the result -1
        ' means no match and aborts the save below.
        codMunicipio = getCodMunicipio(txtMunicipio.Text, txtUf.Text)

        If codMunicipio = -1 Then
            MsgBox("O sistema não pode encontrar o código do município digitado." & vbCrLf & vbCrLf & "Por favor, verifique o município e tente novamente.", MsgBoxStyle.Exclamation)
            txtMunicipio.Focus()
            Exit Sub
        End If

        ' The state code is resolved separately from the municipality; -1 again means the typed UF
        ' was not found.
        Dim codUf As String = getCodUf(txtUf.Text)

        If codUf = -1 Then
            MsgBox("O sistema não pode encontrar o código da UF digitada." & vbCrLf & vbCrLf & "Por favor, verifique a UF e tente novamente.", MsgBoxStyle.Exclamation)
            txtUf.Focus()
            Exit Sub
        End If

        ' As with the CNPJ, the literal is the empty account mask, so only a box with no digits
        ' typed is rejected here.
        If txtConta.Text = "   .  . . .  .  ." Then
            MsgBox("Por favor, digite a conta contábil do cliente!", MsgBoxStyle.Exclamation)
            txtConta.Focus()
            Exit Sub
        End If

        If validaCnpj(txtCnpj.Text) = False Then
            MsgBox("O CNPJ digitado é inválido!" & vbCrLf & vbCrLf & "Por favor, digite um CNPJ válido.", MsgBoxStyle.Exclamation)
            txtCnpj.Focus()
            Exit Sub
        End If

        ' The statement uses the INSERT ... SET form, so both branches share the same column list
        ' built below and differ only in the WHERE clause added at the end.
        If Len(Trim(txtId.Text)) = 0 Then
            sql = "INSERT INTO clientes SET "
        Else
            sql = "UPDATE clientes SET "
        End If

        ' Free-text fields are trimmed, some before escaping and some after; the result is the
        ' same either way because escaping does not touch spaces. Masked fields (cnpj, cep,
        ' conta_contabil) are stored with their mask punctuation, which localizarCliente relies on
        ' when it strips hyphens from cnpj.
        sql = sql & "contrato = '" & EscaparSql(Trim(txtContrato.Text)) & "', "
        sql = sql & "nome = '" & Trim(EscaparSql(txtRazaoSocial.Text)) & "', "
        sql = sql & "cnpj = '" & EscaparSql(txtCnpj.Text) & "', "
        sql = sql & "ie = '" & EscaparSql(Trim(txtInscricaoEstadual.Text)) & "', "
        sql = sql & "im = '" & EscaparSql(Trim(txtInscricaoMunicipal.Text)) & "', "
        sql = sql & "endereco = '" & Trim(EscaparSql(txtEndereco.Text)) & "', "
        sql = sql & "numero = '" & EscaparSql(Trim(txtNumero.Text)) & "', "
        sql = sql & "cep = '" & EscaparSql(txtCep.Text) & "', "
        sql = sql & "complemento = '" & EscaparSql(Trim(txtComplemento.Text)) & "', "
        sql = sql & "bairro = '" & Trim(EscaparSql(txtBairro.Text)) & "', "
        ' Both resolved codes are written as quoted strings, like every other column except
        ' retencao and icms.
        sql = sql & "cod_municipio = '" & EscaparSql(codMunicipio) & "', "
        sql = sql & "municipio = '" & Trim(EscaparSql(txtMunicipio.Text)) & "', "
        sql = sql & "cod_uf = '" & EscaparSql(codUf) & "', "
        sql = sql & "uf = '" & EscaparSql(txtUf.Text) & "', "
        sql = sql & "conta_contabil = '" & EscaparSql(txtConta.Text) & "', "
        sql = sql & "centro_custo_geracao = '" & EscaparSql(txtCentroCustoGeracaoPropria.Text) & "', "
        sql = sql & "centro_custo_comercializacao = '" & EscaparSql(txtCentroCustoComercializacao.Text) & "', "

        ' Stores 0 for no retention, 1 for rb585 and 2 for any other choice; localizarCliente
        ' reads 1 back as rb585 and any value above 1 as rb945.
        If rbNaoReter.Checked Then sql = sql & "retencao = 0, " Else If rb585.Checked Then sql = sql & "retencao = 1, " Else sql = sql & "retencao = 2, "

        ' Select Case True takes the first checked option. If none of the three is checked, the
        ' icms column is left out, so an UPDATE keeps the stored value.
        Select Case True
            Case rbIcmsSim.Checked
                sql = sql & "icms = 1, "
            Case rbIcmsNao.Checked
                sql = sql & "icms = 2, "
            Case rbIcmsDiferido.Checked
                sql = sql & "icms = 3, "
        End Select

        ' When no contact is linked, NULL is written, so clearing the contact fields unlinks it on
        ' save. The contact id goes as a parameter of Executar.
        sql = sql & "id_contato = ?, "
        ' The contact id is passed as text, or as DBNull when the contact box is empty.
        Dim idContato As Object = IIf(txtIdContato.Text.Length = 0, DBNull.Value, txtIdContato.Text)
        ' The timestamp comes from the local clock. This is the last assignment and has no
        ' trailing comma, so the optional WHERE clause can follow it directly.
        sql = sql & "data_alteracao = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "

        ' The insert and update paths run the same statement body and differ only in the WHERE
        ' clause and in the text written to the tracking log.
        If Len(Trim(txtId.Text)) <> 0 Then
            sql = sql & "WHERE id = '" & EscaparSql(txtId.Text) & "' "
            Executar(sql, True, idContato)
            GravaRastreamento("Alterou o cadastro do cliente `" & txtRazaoSocial.Text & "`.")
        Else
            Executar(sql, True, idContato)
            GravaRastreamento("Cadastrou o cliente `" & txtRazaoSocial.Text & "`.")
        End If

        ' Clearing after a save returns the form to the new-client state, so a second save without
        ' reloading inserts a new row instead of updating this one.
        LimparCamposCliente()
    End Sub

    ''' <summary>
    ''' Does nothing when no client is loaded. Only the clientes row is deleted; the linked contatos
    ''' row is not touched by this statement.
    ''' </summary>
    Private Sub ExcluirCliente()
        Dim sql As String = ""

        If Len(Trim(txtId.Text)) = 0 Then Exit Sub

        If MsgBox("Tem certeza de que deseja excluir o cliente `" & txtRazaoSocial.Text & "`?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            sql = "DELETE FROM clientes WHERE id = '" & EscaparSql(txtId.Text) & "' "
            Executar(sql, True)
            GravaRastreamento("Excluiu o cliente `" & txtRazaoSocial.Text & "`.")
            LimparCamposCliente()
        End If
    End Sub

    ''' <summary>
    ''' When procurarCnpj is set, id is matched against the last six characters of the stored CNPJ
    ''' after removing hyphens. For example, a stored 11.222.333/0001-81 becomes 11.222.333/000181,
    ''' whose last six characters are 000181; id 181 is formatted as 000181 and matches. Otherwise
    ''' id is compared with the primary key.
    ''' </summary>
    Public Sub localizarCliente(id As Integer, Optional procurarCnpj As Boolean = False)
        Dim sql As String
        Dim rst As ADODB.Recordset = New ADODB.Recordset

        sql = "SELECT * "
        sql = sql & "FROM clientes "

        If procurarCnpj Then
            sql = sql & "WHERE RIGHT(REPLACE(`cnpj`, '-', ''), 6) = '" & Format(id, "000000") & "' "
        Else
            sql = sql & "WHERE `id` = " & id & " "
        End If

        Consultar(sql, rst)

        ' The fields are filled only when exactly one row matches. No match, or several clients
        ' sharing the same CNPJ suffix, clears both the client and contact fields.
        If rst.RecordCount = 1 Then
            txtId.Text = rst("id").Value.ToString
            ' Rebuilds the six-digit suffix from the stored CNPJ in the same way the search
            ' compares it, so the suffix box stays consistent whichever way the client was found.
            txtIdCnpj.Text = Format(CInt(Strings.Right(Replace(CStr(rst("cnpj").Value), "-", ""), 6)), "000000")
            txtContrato.Text = rst("contrato").Value.ToString
            txtRazaoSocial.Text = rst("nome").Value.ToString
            txtCnpj.Text = rst("cnpj").Value.ToString
            txtInscricaoEstadual.Text = rst("ie").Value.ToString
            txtInscricaoMunicipal.Text = rst("im").Value.ToString
            txtEndereco.Text = rst("endereco").Value.ToString
            txtNumero.Text = rst("numero").Value.ToString
            txtCep.Text = rst("cep").Value.ToString
            txtComplemento.Text = rst("complemento").Value.ToString
            txtBairro.Text = rst("bairro").Value.ToString
            txtMunicipio.Text = rst("municipio").Value.ToString
            txtUf.Text = rst("uf").Value.ToString
            txtConta.Text = rst("conta_contabil").Value.ToString
            txtCentroCustoGeracaoPropria.Text = rst("centro_custo_geracao").Value.ToString
            txtCentroCustoComercializacao.Text = rst("centro_custo_comercializacao").Value.ToString
            ' Values above 1 select rb945, and 0 or less selects no retention; this mirrors the 0,
            ' 1 and 2 written by SalvarCliente.
            If rst("retencao").Value > 0 Then
                If rst("retencao").Value = 1 Then
                    rb585.Checked = True
                Else
                    rb945.Checked = True
                End If
            Else
                rbNaoReter.Checked = True
            End If

            ' An icms value other than 1, 2 or 3 matches no case and leaves the ICMS options
            ' exactly as they were before the load.
            Select Case rst("icms").Value
                Case 1
                    rbIcmsSim.Checked = True
                    rbIcmsNao.Checked = False
                    rbIcmsDiferido.Checked = False
                Case 2
                    rbIcmsSim.Checked = False
                    rbIcmsNao.Checked = True
                    rbIcmsDiferido.Checked = False
                Case 3
                    rbIcmsSim.Checked = False
                    rbIcmsNao.Checked = False
                    rbIcmsDiferido.Checked = True
            End Select

            ' The contact fields are cleared first, so a client without a contact does not keep
            ' the contact shown for the previously loaded client.
            LimparCamposContato()
            txtIdContato.Text = IIf(IsDBNull(rst("id_contato").Value), "", rst("id_contato").Value)

            ' A non-empty numeric id is converted to Integer and loaded into the contact fields.
            If txtIdContato.Text.Length > 0 And IsNumeric(txtIdContato.Text) Then LocalizarContato(txtIdContato.Text)
        Else
            LimparCamposCliente()
            LimparCamposContato()
        End If
    End Sub

    ''' <summary>
    ''' Fills the contact fields only when the contatos row exists. If it does not, they stay as
    ''' they were, which after localizarCliente means empty except for the id box. Each NULL column
    ''' becomes an empty string.
    ''' </summary>
    Public Sub LocalizarContato(ByVal id As Integer)
        Dim rst As ADODB.Recordset
        Dim sql As String = ""

        rst = New ADODB.Recordset
        sql = "SELECT * "
        sql = sql & "FROM contatos "
        sql = sql & "WHERE id = " & id & " "
        Consultar(sql, rst)

        If rst.RecordCount > 0 Then
            ' The id box is set from the argument, so a contact picked through frmPesquisa shows
            ' its id and is then saved as the link.
            txtIdContato.Text = id
            txtNomeContato.Text = IIf(IsDBNull(rst("nome").Value), "", rst("nome").Value)
            txtEmailContato.Text = IIf(IsDBNull(rst("email").Value), "", rst("email").Value)
            txtTelefoneContato.Text = IIf(IsDBNull(rst("telefone").Value), "", rst("telefone").Value)
            txtFaxContato.Text = IIf(IsDBNull(rst("fax").Value), "", rst("fax").Value)
            txtCelularContato.Text = IIf(IsDBNull(rst("celular").Value), "", rst("celular").Value)
            txtEnderecoContato.Text = IIf(IsDBNull(rst("endereco").Value), "", rst("endereco").Value)
            txtCepContato.Text = IIf(IsDBNull(rst("cep").Value), "", rst("cep").Value)
            txtCidadeContato.Text = IIf(IsDBNull(rst("cidade").Value), "", rst("cidade").Value)
            txtUfContato.Text = IIf(IsDBNull(rst("uf").Value), "", rst("uf").Value)
            txtEmailAlternativoContato.Text = IIf(IsDBNull(rst("email_alternativo").Value), "", rst("email_alternativo").Value)
            txtIdContato.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Same search window as for clients, but for contatos and without a window title.
    ''' </summary>
    Private Sub btProcurarContato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurarContato.Click
        Dim frm As frmPesquisa = New frmPesquisa
        frm.pFormOrigem = Me
        frm.pMetodoOrigem = "LocalizarContato"
        frm.SetarDadosPesquisa("contatos", "")
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Only the boxes are cleared; the stored link is removed at the next save, when the empty
    ''' contact id is written as NULL.
    ''' </summary>
    Private Sub btRemoverContato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoverContato.Click
        LimparCamposContato()
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets typing replace the whole value; every handler of this kind
    ''' below does the same for its own box.
    ''' </summary>
    Private Sub txtContrato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContrato.GotFocus
        txtContrato.SelectAll()
    End Sub

    Private Sub txtRazaoSocial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRazaoSocial.GotFocus
        txtRazaoSocial.SelectAll()
    End Sub

    Private Sub txtCnpj_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCnpj.GotFocus
        txtCnpj.SelectAll()
    End Sub

    Private Sub txtInscricaoEstadual_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInscricaoEstadual.GotFocus
        txtInscricaoEstadual.SelectAll()
    End Sub

    Private Sub txtInscricaoMunicipal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInscricaoMunicipal.GotFocus
        txtInscricaoMunicipal.SelectAll()
    End Sub

    Private Sub txtEndereco_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndereco.GotFocus
        txtEndereco.SelectAll()
    End Sub

    Private Sub txtCep_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCep.GotFocus
        txtCep.SelectAll()
    End Sub

    Private Sub txtBairro_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBairro.GotFocus
        txtBairro.SelectAll()
    End Sub

    Private Sub txtMunicipio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMunicipio.GotFocus
        txtMunicipio.SelectAll()
    End Sub

    Private Sub txtUf_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUf.GotFocus
        txtUf.SelectAll()
    End Sub

    Private Sub txtNomeContato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeContato.GotFocus
        txtNomeContato.SelectAll()
    End Sub

    Private Sub txtEmailContato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmailContato.GotFocus
        txtEmailContato.SelectAll()
    End Sub

    Private Sub txtTelefoneContato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelefoneContato.GotFocus
        txtTelefoneContato.SelectAll()
    End Sub

    Private Sub txtFaxContato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFaxContato.GotFocus
        txtFaxContato.SelectAll()
    End Sub

    Private Sub txtCelularContato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCelularContato.GotFocus
        txtCelularContato.SelectAll()
    End Sub

    Private Sub txtEnderecoContato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnderecoContato.GotFocus
        txtEnderecoContato.SelectAll()
    End Sub

    Private Sub txtCepContato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCepContato.GotFocus
        txtCepContato.SelectAll()
    End Sub

    Private Sub txtCidadeContato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCidadeContato.GotFocus
        txtCidadeContato.SelectAll()
    End Sub

    Private Sub txtUfContato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUfContato.GotFocus
        txtUfContato.SelectAll()
    End Sub

    Private Sub txtConta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConta.GotFocus
        txtConta.SelectAll()
    End Sub

    Private Sub txtEmailAlternativoContato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmailAlternativoContato.GotFocus
        txtEmailAlternativoContato.SelectAll()
    End Sub

    ''' <summary>
    ''' Assumes the form was shown with an owner; the owner window is brought to the front when this
    ''' form closes.
    ''' </summary>
    Private Sub frmCadastroClientes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
    End Sub

    ''' <summary>
    ''' Under WinForms this fires for keys typed in child controls only when the form's KeyPreview
    ''' is on. Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L go through PerformClick so each runs the same
    ''' access check as the mouse. Escape closes the form and F3 also opens the search.
    ''' SuppressKeyPress stops the key from reaching the focused control.
    ''' </summary>
    Private Sub frmCadastroClientes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    Call botaoNovo.PerformClick()

                Case Keys.S
                    e.SuppressKeyPress = True
                    Call botaoSalvar.PerformClick()

                Case Keys.E
                    e.SuppressKeyPress = True
                    Call botaoExcluir.PerformClick()

                Case Keys.L
                    e.SuppressKeyPress = True
                    Call botaoProcurar.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    Call botaoFechar.PerformClick()

                Case Keys.F3
                    e.SuppressKeyPress = True
                    Call botaoProcurar.PerformClick()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Enter in a non-empty id box loads that client; the text is converted to the Integer
    ''' parameter, and the selection lets the next id replace it.
    ''' </summary>
    Private Sub txtId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtId.KeyDown
        If txtId.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            localizarCliente(txtId.Text, False)
            txtId.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is passed to somenteInteger together with the box.
    ''' </summary>
    Private Sub txtId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtId.KeyPress
        somenteInteger(e.KeyChar, txtId, False)
    End Sub

    Private Sub txtCentroCustoGeracaoPropria_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCentroCustoGeracaoPropria.GotFocus
        txtCentroCustoGeracaoPropria.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter strips the dots before calling FormatCentroCusto, so pressing Enter again on already
    ''' formatted text reformats the same digits.
    ''' </summary>
    Private Sub txtCentroCustoGeracaoPropria_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCentroCustoGeracaoPropria.KeyDown
        If txtCentroCustoGeracaoPropria.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            txtCentroCustoGeracaoPropria.Text = FormatCentroCusto(Replace(txtCentroCustoGeracaoPropria.Text, ".", ""))
            txtCentroCustoGeracaoPropria.SelectAll()
        End If
    End Sub

    Private Sub txtCentroCustoGeracaoPropria_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCentroCustoGeracaoPropria.KeyPress
        somenteInteger(e.KeyChar, txtCentroCustoGeracaoPropria, False)
    End Sub

    Private Sub txtCentroCustoComercializacao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCentroCustoComercializacao.GotFocus
        txtCentroCustoComercializacao.SelectAll()
    End Sub

    Private Sub txtCentroCustoComercializacao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCentroCustoComercializacao.KeyDown
        If txtCentroCustoComercializacao.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            txtCentroCustoComercializacao.Text = FormatCentroCusto(Replace(txtCentroCustoComercializacao.Text, ".", ""))
            txtCentroCustoComercializacao.SelectAll()
        End If
    End Sub

    Private Sub txtCentroCustoComercializacao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCentroCustoComercializacao.KeyPress
        somenteInteger(e.KeyChar, txtCentroCustoComercializacao, False)
    End Sub

    ''' <summary>
    ''' Enter here searches by the six-digit CNPJ suffix instead of the primary key; the
    ''' zero-padding happens inside localizarCliente.
    ''' </summary>
    Private Sub txtIdCnpj_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIdCnpj.KeyDown
        If txtIdCnpj.Text <> "" And e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            localizarCliente(txtIdCnpj.Text, True)
            txtIdCnpj.SelectAll()
        End If
    End Sub

    Private Sub txtIdCnpj_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIdCnpj.KeyPress
        somenteInteger(e.KeyChar, txtIdCnpj, False)
    End Sub

    ''' <summary>
    ''' The load handler is empty; the form starts with whatever initial values the designer sets.
    ''' </summary>
    Private Sub frmCadastroClientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
