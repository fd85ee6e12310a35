Imports ADODB

Public Class frmCadastroUsuarios

    Private Sub botaoNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoNovo.Click

        If usuario.tipoAcesso = "Administrador" Then

            LimparCampos()

        Else

            MsgBox("Sua conta é limitada!" & vbCrLf & vbCrLf & "Você não pode efetuar alterações no cadastro de usuários.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

        End If

    End Sub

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

    Private Function EscaparTexto(ByVal texto As String) As String

        Return Replace(Replace(texto, "\", "\\"), "'", "''")

    End Function

    Private Sub SalvarUsuario()

        Dim ini_sql As String = ""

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

        If usuario.tipoAcesso = "Limitado" And rbAdministrador.Checked = True Then

            MsgBox("Você não possui privilégios para alterar seu tipo de conta." & vbCrLf & vbCrLf & "O tipo de conta não será alterado.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

            rbAdministrador.Checked = False
            rbLimitado.Checked = True

        End If

        If Len(Trim(txtId.Text)) = 0 Then

            Dim rub_ConsultaLogin As Recordset = New Recordset

            ini_sql = "SELECT * "
            ini_sql = ini_sql & "FROM `" & strPrefixoTabelas & "`.`usuarios` "
            ini_sql = ini_sql & "WHERE `login` = '" & EscaparTexto(txtLogin.Text) & "' "

            Consultar(ini_sql, rub_ConsultaLogin)

            If rub_ConsultaLogin.RecordCount > 0 Then

                MsgBox("O login digitado já existe." & vbCrLf & vbCrLf & "Por favor, selecione um login diferente.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation)

                txtLogin.SelectAll()

                Exit Sub

            End If

            ini_sql = "INSERT INTO `" & strPrefixoTabelas & "`.`usuarios` SET "
            ini_sql = ini_sql & "`nome`  = '" & EscaparTexto(txtNomeCompleto.Text) & "', "
            ini_sql = ini_sql & "`login` = '" & EscaparTexto(txtLogin.Text) & "', "
            ini_sql = ini_sql & "`senha` = '" & Crypt(txtSenha.Text) & "', "
            ini_sql = ini_sql & "`perfil_menu` = " & Microsoft.VisualBasic.Left(cbPerfilMenu.Text, 2) & ", "
            ini_sql = ini_sql & "`administrador` = " & rbAdministrador.Checked & " "

            Executar(ini_sql, True)

            Dim rub_DadosUsuario As Recordset = New Recordset

            ini_sql = "SELECT LAST_INSERT_ID() AS `ultimoId` "

            Consultar(ini_sql, rub_DadosUsuario)

            If (rub_DadosUsuario.RecordCount > 0) Then

                GravarPermissoes(CInt(rub_DadosUsuario.Fields("ultimoId").Value))

            End If

            GravaRastreamento("Criou o usuário `" & txtLogin.Text & "`.")

        Else

            ini_sql = "UPDATE `" & strPrefixoTabelas & "`.`usuarios` SET "
            ini_sql = ini_sql & "`nome` = '" & EscaparTexto(txtNomeCompleto.Text) & "', "
            ini_sql = ini_sql & "`senha` = '" & Crypt(txtSenha.Text) & "', "
            ini_sql = ini_sql & "`perfil_menu` = " & Microsoft.VisualBasic.Left(cbPerfilMenu.Text, 2) & ", "
            ini_sql = ini_sql & "`administrador` = " & IIf(rbAdministrador.Checked = True, 1, 0) & " "
            ini_sql = ini_sql & "WHERE `id` = " & txtId.Text & " "

            Executar(ini_sql, True)

            If usuario.login = txtLogin.Text Then

                usuario.tipoAcesso = IIf(rbAdministrador.Checked = True, "Administrador", "Limitado")

            End If

            GravarPermissoes(CInt(txtId.Text))

            GravaRastreamento("Alterou o cadastro do usuário `" & txtLogin.Text & "`.")

        End If

        LimparCampos()

    End Sub

    Private Sub ExcluirUsuario()

        Dim ini_sql As String = ""

        If Len(Trim(txtId.Text)) = 0 Then

            Exit Sub

        End If

        If MsgBox("Tem certeza de que deseja excluir o usuário `" & txtLogin.Text & "`?", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            ini_sql = "DELETE FROM `" & strPrefixoTabelas & "`.`usuarios` WHERE `id` = " & txtId.Text & " "

            Executar(ini_sql, True)

            GravaRastreamento("Excluiu o usuário `" & txtLogin.Text & "`.")

            LimparCampos()

        End If

    End Sub

    Public Sub LocalizarUsuario(ByVal codigo As Integer)

        Dim rubDados As New Recordset
        Dim rubPermissao As New Recordset

        Dim sql As String = ""

        sql = "SELECT * "
        sql = sql & "FROM `" & strPrefixoTabelas & "`.`usuarios` "
        sql = sql & "WHERE `id` = " & codigo & " "

        Consultar(sql, rubDados)

        If rubDados.RecordCount > 0 Then

            txtId.Text = rubDados.Fields("id").Value
            txtNomeCompleto.Text = CStr(rubDados.Fields("nome").Value)
            txtLogin.Text = CStr(rubDados.Fields("login").Value)
            txtSenha.Text = Crypt(CStr(rubDados.Fields("senha").Value))
            txtConfirmacaoSenha.Text = Crypt(CStr(rubDados.Fields("senha").Value))
            If IsDBNull(rubDados.Fields("perfil_menu").Value) Then
                cbPerfilMenu.SelectedIndex = -1
            Else
                cbPerfilMenu.SelectedIndex = cbPerfilMenu.FindString(Format(CInt(rubDados.Fields("perfil_menu").Value), "00"))
            End If
            txtUltimoAcesso.Text = rubDados.Fields("ultimo_acesso").Value.ToString
            rbAdministrador.Checked = CBool(rubDados.Fields("administrador").Value)
            rbLimitado.Checked = IIf(rubDados.Fields("administrador").Value = 1, 0, 1)
            txtLogin.Enabled = False

            ListarEmpresas()

            sql = "SELECT `empresa`, `permissao` "
            sql &= "FROM `" & strPrefixoTabelas & "`.`usuarios_empresas` "
            sql &= "WHERE `id_usuario` = " & rubDados.Fields("id").Value & " "
            sql &= "ORDER BY `empresa` "

            Consultar(sql, rubPermissao)

            If rubPermissao.RecordCount > 0 Then

                rubPermissao.MoveLast()
                rubPermissao.MoveFirst()

                While Not rubPermissao.EOF

                    For i As Integer = 0 To lvEmpresas.Items.Count - 1

                        If lvEmpresas.Items(i).Text = rubPermissao.Fields("empresa").Value Then

                            lvEmpresas.Items(i).Checked = CBool(rubPermissao.Fields("permissao").Value)

                        End If

                    Next

                    rubPermissao.MoveNext()

                End While

            End If

        End If

    End Sub

    Private Sub ListarEmpresas()

        Dim rub_ListarEmpresas As Recordset
        Dim ini_sql As String = ""

        ini_sql = "SELECT `schema_name` FROM `information_schema`.`SCHEMATA` WHERE LEFT(`SCHEMA_NAME`, " & Len(strPrefixoTabelas) + 1 & ") = '" & strPrefixoTabelas & "_' ORDER BY `SCHEMA_NAME` "

        rub_ListarEmpresas = New Recordset

        lvEmpresas.Items.Clear()

        Consultar(ini_sql, rub_ListarEmpresas)

        If rub_ListarEmpresas.RecordCount > 0 Then

            rub_ListarEmpresas.MoveLast()
            rub_ListarEmpresas.MoveFirst()

            While Not rub_ListarEmpresas.EOF

                lvEmpresas.Items.Add(UCase(Mid(CStr(rub_ListarEmpresas.Fields("schema_name").Value), Len(strPrefixoTabelas) + 2)))

                rub_ListarEmpresas.MoveNext()

            End While

        End If

        If usuario.tipoAcesso = "Limitado" Then

            lvEmpresas.Enabled = False

        Else

            lvEmpresas.Enabled = True

        End If

    End Sub

    Private Sub GravarPermissoes(ByVal id_usuario As Integer)

        Dim sql As String = ""

        sql = "DELETE FROM `" & strPrefixoTabelas & "`.`usuarios_empresas` WHERE `id_usuario` = " & CStr(id_usuario) & " "

        Executar(sql, True)

        For i As Integer = 0 To lvEmpresas.Items.Count - 1

            sql = "INSERT INTO `" & strPrefixoTabelas & "`.`usuarios_empresas` SET `id_usuario` = " & CStr(id_usuario) & ", `empresa` = '" & lvEmpresas.Items(i).Text & "', `permissao` = " & CStr(lvEmpresas.Items(i).Checked) & " "

            Executar(sql, True)

        Next

    End Sub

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

        Me.Owner.BringToFront()

    End Sub

    Private Sub frmCadastroUsuarios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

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

        SetWindowTheme(lvEmpresas.Handle, "explorer", Nothing)

        ListarEmpresas()

        ListarPerfis()

    End Sub

    Private Sub ListarPerfis()

        Dim sql As String = ""
        Dim rubDados As New Recordset

        sql = "SELECT * FROM `" & strPrefixoTabelas & "`.`permissao_menu` ORDER BY `id_permissao` "

        If Consultar(sql, rubDados) Then

            If rubDados.RecordCount > 0 Then

                While Not rubDados.EOF

                    cbPerfilMenu.Items.Add(Format(rubDados.Fields("id_permissao").Value, "00") & ". " & rubDados.Fields("descricao").Value)

                    rubDados.MoveNext()

                End While

            End If

        End If

    End Sub

End Class
