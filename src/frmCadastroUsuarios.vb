Imports ADODB

''' <summary>
''' Edits user accounts in the `usuarios` table of the schema named by strPrefixoTabelas, along with
''' each user's per-company permission rows in `usuarios_empresas`. Buttons and keyboard shortcuts
''' first check the session's usuario.tipoAcesso, then run LimparCampos, SalvarUsuario or
''' ExcluirUsuario. The search form is set up to call back into LocalizarUsuario, which loads a
''' record. Whether txtId is empty is the shared state that makes SalvarUsuario insert instead of
''' update, and makes ExcluirUsuario do nothing. ListarEmpresas rebuilds the company list from
''' schema names whenever the fields are cleared or a user is loaded, and GravarPermissoes writes
''' its checkboxes back.
''' </summary>
Public Class frmCadastroUsuarios

    Private Sub botaoNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoNovo.Click

        If usuario.tipoAcesso = "Administrador" Then

            LimparCampos()

        Else

            MsgBox("Sua conta é limitada!" & vbCrLf & vbCrLf & "Você não pode efetuar alterações no cadastro de usuários.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

        End If

    End Sub

    ''' <summary>
    ''' A non-administrator may save only when the login field holds their own login, so a limited
    ''' user can edit their own name, password and menu profile. SalvarUsuario then keeps them from
    ''' making themselves administrators.
    ''' </summary>
    Private Sub botaoSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoSalvar.Click

        If usuario.tipoAcesso = "Administrador" Or usuario.login = txtLogin.Text Then

            SalvarUsuario()

        Else

            MsgBox("Sua conta é limitada!" & vbCrLf & vbCrLf & "Você não pode efetuar alterações no cadastro de usuários.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

        End If

    End Sub

    Private Sub botaoExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoExcluir.Click

        If usuario.tipoAcesso = "Administrador" Then

            ExcluirUsuario()

        Else

            MsgBox("Sua conta é limitada!" & vbCrLf & vbCrLf & "Você não pode efetuar alterações no cadastro de usuários.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

        End If

    End Sub

    Private Sub botaoProcurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoProcurar.Click

        ' The search form gets this form and the name of LocalizarUsuario as its origin, and is
        ' shown owned by this form.
        Dim pesquisa As New frmPesquisa

        pesquisa.pFormOrigem = Me
        pesquisa.pTituloJanela = "Pesquisar Contas de Usuário"
        pesquisa.pMetodoOrigem = "LocalizarUsuario"

        pesquisa.SetarDadosPesquisa(strPrefixoTabelas & ".usuarios", "")

        pesquisa.Show(Me)

    End Sub

    Private Sub botaoFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoFechar.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Clearing txtId puts the form back in new-record mode, and re-enabling txtLogin undoes the
    ''' lock set by LocalizarUsuario. The company list is reloaded, so every checkbox starts
    ''' unchecked.
    ''' </summary>
    Private Sub LimparCampos()

        txtId.Text = ""
        txtNomeCompleto.Text = ""
        txtLogin.Text = ""
        txtSenha.Text = ""
        txtConfirmacaoSenha.Text = ""
        cbPerfilMenu.SelectedIndex = -1
        txtUltimoAcesso.Text = ""
        rbAdministrador.Checked = False
        rbLimitado.Checked = False
        txtLogin.Enabled = True

        ListarEmpresas()

        txtNomeCompleto.Focus()

    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the text can sit inside a single-quoted MySQL
    ''' literal; for example O'Brien\x becomes O''Brien\\x.
    ''' </summary>
    Private Function EscaparTexto(ByVal texto As String) As String

        Return Replace(Replace(texto, "\", "\\"), "'", "''")

    End Function

    ''' <summary>
    ''' Checks run in order and stop at the first failure, focusing the control at fault. The two
    ''' password boxes are compared exactly, not trimmed, and both are cleared on a mismatch.
    ''' </summary>
    Private Sub SalvarUsuario()

        Dim sql As String = ""

        If Trim(txtNomeCompleto.Text) = "" Then

            MsgBox("Por favor, digite o nome do usuário!", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

            txtNomeCompleto.Focus()

            Exit Sub

        End If

        If Trim(txtLogin.Text) = "" Then

            MsgBox("Por favor, digite o login do usuário!", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

            txtLogin.Focus()

            Exit Sub

        End If

        If Trim(txtSenha.Text) = "" Then

            MsgBox("Por favor, digite a senha do usuário!", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

            txtSenha.Focus()

            Exit Sub

        End If

        If Trim(txtConfirmacaoSenha.Text) = "" Then

            MsgBox("Por favor, digite a confirmação de senha do usuário!", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

            txtConfirmacaoSenha.Focus()

            Exit Sub

        End If

        If rbAdministrador.Checked = False And rbLimitado.Checked = False Then

            MsgBox("Por favor, selecione o tipo da conta!", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

            rbAdministrador.Focus()

            Exit Sub

        End If

        If txtSenha.Text <> txtConfirmacaoSenha.Text Then

            MsgBox("A senha digitada é diferente da confirmação de senha." & vbCrLf & vbCrLf & "Por favor, tente novamente.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

            txtSenha.Text = ""
            txtConfirmacaoSenha.Text = ""

            txtSenha.Focus()

            Exit Sub

        End If

        If cbPerfilMenu.SelectedIndex = -1 Then

            MsgBox("Por favor, selecione o perfil de acesso aos menus do sistema!", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

            cbPerfilMenu.Focus()

            Exit Sub

        End If

        ' Instead of aborting, a limited user who chose Administrador gets a notice and the choice
        ' is switched back to Limitado, so the save goes on with the lower type.
        If usuario.tipoAcesso = "Limitado" And rbAdministrador.Checked = True Then

            MsgBox("Você não possui privilégios para alterar seu tipo de conta." & vbCrLf & vbCrLf & "O tipo de conta não será alterado.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

            rbAdministrador.Checked = False
            rbLimitado.Checked = True

        End If

        If Len(Trim(txtId.Text)) = 0 Then

            Dim rsConsultaLogin As Recordset = New Recordset

            sql = "SELECT * "
            sql = sql & "FROM `" & strPrefixoTabelas & "`.`usuarios` "
            sql = sql & "WHERE `login` = '" & EscaparTexto(txtLogin.Text) & "' "

            ' Login uniqueness is checked only for new records; the update path never writes
            ' `login`, and the field is locked after loading.
            Consultar(sql, rsConsultaLogin)

            If rsConsultaLogin.RecordCount > 0 Then

                MsgBox("O login digitado já existe." & vbCrLf & vbCrLf & "Por favor, selecione um login diferente.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

                txtLogin.SelectAll()

                Exit Sub

            End If

            sql = "INSERT INTO `" & strPrefixoTabelas & "`.`usuarios` SET "
            sql = sql & "`nome`  = '" & EscaparTexto(txtNomeCompleto.Text) & "', "
            sql = sql & "`login` = '" & EscaparTexto(txtLogin.Text) & "', "
            sql = sql & "`senha` = '" & Crypt(txtSenha.Text) & "', "
            ' Profile items read like "07. Descrição" (see ListarPerfis), so taking the first two
            ' characters gives "07", which MySQL reads as the number 7.
            sql = sql & "`perfil_menu` = " & Microsoft.VisualBasic.Left(cbPerfilMenu.Text, 2) & ", "
            ' A Boolean concatenates as True or False, which MySQL takes as 1 or 0; the update
            ' path writes 1 or 0 explicitly.
            sql = sql & "`administrador` = " & rbAdministrador.Checked & " "

            Executar(sql, True)

            Dim rsDadosUsuario As Recordset = New Recordset

            ' Reads the id generated by the insert so the permission rows can point to it; if no
            ' row comes back, no permission rows are written.
            sql = "SELECT LAST_INSERT_ID() AS `ultimoId` "

            Consultar(sql, rsDadosUsuario)

            If (rsDadosUsuario.RecordCount > 0) Then

                GravarPermissoes(CInt(rsDadosUsuario.Fields("ultimoId").Value))

            End If

            GravaRastreamento("Criou o usuário `" & txtLogin.Text & "`.")

        Else

            sql = "UPDATE `" & strPrefixoTabelas & "`.`usuarios` SET "
            sql = sql & "`nome` = '" & EscaparTexto(txtNomeCompleto.Text) & "', "
            sql = sql & "`senha` = '" & Crypt(txtSenha.Text) & "', "
            sql = sql & "`perfil_menu` = " & Microsoft.VisualBasic.Left(cbPerfilMenu.Text, 2) & ", "
            sql = sql & "`administrador` = " & IIf(rbAdministrador.Checked = True, 1, 0) & " "
            sql = sql & "WHERE `id` = " & txtId.Text & " "

            Executar(sql, True)

            ' When the user edits their own account, the session's access type is updated so later
            ' checks in this form use the new value.
            If usuario.login = txtLogin.Text Then

                usuario.tipoAcesso = IIf(rbAdministrador.Checked = True, "Administrador", "Limitado")

            End If

            GravarPermissoes(CInt(txtId.Text))

            GravaRastreamento("Alterou o cadastro do usuário `" & txtLogin.Text & "`.")

        End If

        ' Both paths end by clearing the form, so a saved user must be found again through the
        ' search to be shown.
        LimparCampos()

    End Sub

    Private Sub ExcluirUsuario()

        Dim sql As String = ""

        ' With no record loaded there is nothing to delete, and no message is shown.
        If Len(Trim(txtId.Text)) = 0 Then

            Exit Sub

        End If

        If MsgBox("Tem certeza de que deseja excluir o usuário `" & txtLogin.Text & "`?", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            sql = "DELETE FROM `" & strPrefixoTabelas & "`.`usuarios` WHERE `id` = " & txtId.Text & " "

            Executar(sql, True)

            GravaRastreamento("Excluiu o usuário `" & txtLogin.Text & "`.")

            LimparCampos()

        End If

    End Sub

    ''' <summary>
    ''' Public because botaoProcurar_Click names it as the search form's callback. Fills every field
    ''' from the `usuarios` row whose id is codigo; if no row is found, the fields keep their
    ''' current contents.
    ''' </summary>
    Public Sub LocalizarUsuario(ByVal codigo As Integer)

        Dim rsDados As New Recordset
        Dim rsPermissao As New Recordset

        Dim sql As String = ""

        sql = "SELECT * "
        sql = sql & "FROM `" & strPrefixoTabelas & "`.`usuarios` "
        sql = sql & "WHERE `id` = " & codigo & " "

        Consultar(sql, rsDados)

        If rsDados.RecordCount > 0 Then

            txtId.Text = rsDados.Fields("id").Value
            txtNomeCompleto.Text = CStr(rsDados.Fields("nome").Value)
            txtLogin.Text = CStr(rsDados.Fields("login").Value)
            ' The stored password goes through Crypt to fill both boxes. Saving an unchanged
            ' record writes Crypt of that text, so the stored value stays the same only if
            ' applying Crypt twice gives back the original.
            txtSenha.Text = Crypt(CStr(rsDados.Fields("senha").Value))
            txtConfirmacaoSenha.Text = Crypt(CStr(rsDados.Fields("senha").Value))
            If IsDBNull(rsDados.Fields("perfil_menu").Value) Then
                cbPerfilMenu.SelectedIndex = -1
            Else
                ' The id is formatted with two digits to find the item whose text starts with it,
                ' e.g. 7 becomes "07" and matches "07. ..."; if nothing matches, FindString
                ' returns -1 and nothing is selected.
                cbPerfilMenu.SelectedIndex = cbPerfilMenu.FindString(Format(CInt(rsDados.Fields("perfil_menu").Value), "00"))
            End If
            txtUltimoAcesso.Text = rsDados.Fields("ultimo_acesso").Value.ToString
            rbAdministrador.Checked = CBool(rsDados.Fields("administrador").Value)
            ' The IIf result of 0 or 1 converts to Boolean, so when `administrador` is 0 or 1
            ' exactly one radio button ends up checked.
            rbLimitado.Checked = IIf(rsDados.Fields("administrador").Value = 1, 0, 1)
            txtLogin.Enabled = False

            ' The list is rebuilt with every box unchecked before saved rows are applied.
            ' Companies without a row stay unchecked, and rows whose `empresa` matches no item are
            ' ignored.
            ListarEmpresas()

            sql = "SELECT `empresa`, `permissao` "
            sql &= "FROM `" & strPrefixoTabelas & "`.`usuarios_empresas` "
            sql &= "WHERE `id_usuario` = " & rsDados.Fields("id").Value & " "
            sql &= "ORDER BY `empresa` "

            Consultar(sql, rsPermissao)

            If rsPermissao.RecordCount > 0 Then

                rsPermissao.MoveLast()
                rsPermissao.MoveFirst()

                While Not rsPermissao.EOF

                    For i As Integer = 0 To lvEmpresas.Items.Count - 1

                        ' Matches on exact item text, which is the same text GravarPermissoes
                        ' stores in `empresa`.
                        If lvEmpresas.Items(i).Text = rsPermissao.Fields("empresa").Value Then

                            lvEmpresas.Items(i).Checked = CBool(rsPermissao.Fields("permissao").Value)

                        End If

                    Next

                    rsPermissao.MoveNext()

                End While

            End If

        End If

    End Sub

    Private Sub ListarEmpresas()

        Dim rsEmpresas As Recordset
        Dim sql As String = ""

        ' Keeps schemas whose names start with the prefix plus an underscore; with prefix "erp",
        ' the schema "erp_loja1" passes and is listed below as "LOJA1" once the first Len+1
        ' characters are skipped.
        sql = "SELECT `schema_name` FROM `information_schema`.`SCHEMATA` WHERE LEFT(`SCHEMA_NAME`, " & Len(strPrefixoTabelas) + 1 & ") = '" & strPrefixoTabelas & "_' ORDER BY `SCHEMA_NAME` "

        rsEmpresas = New Recordset

        lvEmpresas.Items.Clear()

        Consultar(sql, rsEmpresas)

        If rsEmpresas.RecordCount > 0 Then

            rsEmpresas.MoveLast()
            rsEmpresas.MoveFirst()

            While Not rsEmpresas.EOF

                lvEmpresas.Items.Add(UCase(Mid(CStr(rsEmpresas.Fields("schema_name").Value), Len(strPrefixoTabelas) + 2)))

                rsEmpresas.MoveNext()

            End While

        End If

        ' Limited users see the checkboxes but cannot change them; GravarPermissoes still writes
        ' back whatever is shown.
        If usuario.tipoAcesso = "Limitado" Then

            lvEmpresas.Enabled = False

        Else

            lvEmpresas.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Replaces the user's rows rather than merging them: it deletes all of them, then inserts one
    ''' per list item, so both checked and unchecked companies are stored. For id 5 with three
    ''' companies that is one DELETE and three INSERTs, with `permissao` written as True or False.
    ''' </summary>
    Private Sub GravarPermissoes(ByVal id_usuario As Integer)

        Dim sql As String = ""

        sql = "DELETE FROM `" & strPrefixoTabelas & "`.`usuarios_empresas` WHERE `id_usuario` = " & id_usuario & " "

        Executar(sql, True)

        For i As Integer = 0 To lvEmpresas.Items.Count - 1

            sql = "INSERT INTO `" & strPrefixoTabelas & "`.`usuarios_empresas` SET `id_usuario` = " & id_usuario & ", `empresa` = '" & lvEmpresas.Items(i).Text & "', `permissao` = " & lvEmpresas.Items(i).Checked & " "

            Executar(sql, True)

        Next

    End Sub

    ''' <summary>
    ''' Selecting all on focus lets typing replace the whole value; the other text boxes below do
    ''' the same.
    ''' </summary>
    Private Sub txtNomeCompleto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeCompleto.GotFocus

        txtNomeCompleto.SelectAll()

    End Sub

    Private Sub txtLogin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLogin.GotFocus

        txtLogin.SelectAll()

    End Sub

    Private Sub txtSenha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSenha.GotFocus

        txtSenha.SelectAll()

    End Sub

    Private Sub txtConfirmacaoSenha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfirmacaoSenha.GotFocus

        txtConfirmacaoSenha.SelectAll()

    End Sub

    Private Sub txtUltimoAcesso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUltimoAcesso.GotFocus

        txtUltimoAcesso.SelectAll()

    End Sub

    Private Sub frmCadastroUsuarios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Relies on the form having been shown with an owner, which is brought back to the front
        ' when this form closes.
        Me.Owner.BringToFront()

    End Sub

    Private Sub frmCadastroUsuarios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Ctrl+N, S, E and L stand for new, save, delete and search; Escape closes and F3
        ' searches. Suppressing the key keeps it from reaching the focused control, and going
        ' through PerformClick means shortcuts pass the same permission checks as the buttons.
        If e.Control Then

            Select Case e.KeyCode

                Case Keys.N

                    e.SuppressKeyPress = True

                    botaoNovo.PerformClick()

                Case Keys.S

                    e.SuppressKeyPress = True

                    botaoSalvar.PerformClick()

                Case Keys.E

                    e.SuppressKeyPress = True

                    botaoExcluir.PerformClick()

                Case Keys.L

                    e.SuppressKeyPress = True

                    botaoProcurar.PerformClick()

            End Select

        Else

            Select Case e.KeyCode

                Case Keys.Escape

                    e.SuppressKeyPress = True

                    botaoFechar.PerformClick()

                Case Keys.F3

                    e.SuppressKeyPress = True

                    botaoProcurar.PerformClick()

            End Select

        End If

    End Sub

    Private Sub frmCadastroUsuarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Gives the list view the Explorer visual style through the native theme call.
        SetWindowTheme(lvEmpresas.Handle, "explorer", Nothing)

        ListarEmpresas()

        ' Profiles are loaded only here, because ListarPerfis appends without clearing and a
        ' second call would duplicate the items.
        ListarPerfis()

    End Sub

    Private Sub ListarPerfis()

        Dim sql As String = ""
        Dim rsDados As New Recordset

        sql = "SELECT * FROM `" & strPrefixoTabelas & "`.`permissao_menu` ORDER BY `id_permissao` "

        ' Rows are read only when Consultar reports success; otherwise the combo box stays empty.
        If Consultar(sql, rsDados) Then

            If rsDados.RecordCount > 0 Then

                While Not rsDados.EOF

                    cbPerfilMenu.Items.Add(Format(rsDados.Fields("id_permissao").Value, "00") & ". " & rsDados.Fields("descricao").Value)

                    rsDados.MoveNext()

                End While

            End If

        End If

    End Sub

End Class
