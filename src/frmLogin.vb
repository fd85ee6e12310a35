Public Class frmLogin

    Private schemasEmpresas As New List(Of String) ' Bancos de dados das empresas listadas em cmbEmpresa

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = nomeSistema & " - Login"
        Call LerConexaoMySql()
    End Sub

    ' Function - ConsultarUsuario
    ' Description - Confere o login e a senha digitados; devolve o cadastro do usuário (Nothing se inválido)
    Private Function ConsultarUsuario(ByVal mostrarMensagem As Boolean) As Recordset
        Dim rs As New Recordset

        If txtUsuario.Text.Trim = "" Or txtSenha.Text = "" Then
            If mostrarMensagem Then MsgBox("Informe o usuário e a senha.", MsgBoxStyle.Exclamation)
            Return Nothing
        End If

        ' Conecta sem banco padrão: a empresa ainda não foi escolhida
        mySqlDataBase = ""
        Desconectar()
        If Not Conectar() Then
            If MsgBox("Não foi possível conectar ao servidor MySQL (" & mySqlHostName & ")." & vbCrLf & vbCrLf & _
                      "Deseja alterar os parâmetros de conexão?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                frmMySqlConfig.Show(Me)
            End If
            Return Nothing
        End If

        Consultar("SELECT `id`, `nome`, `login`, `senha`, `perfil_menu`, `administrador` FROM `" & strPrefixoTabelas & "`.`usuarios` WHERE `login` = ? ", rs, txtUsuario.Text.Trim)
        If rs.RecordCount = 0 OrElse rs.Fields("senha").Value & "" <> Crypt(txtSenha.Text) Then
            If mostrarMensagem Then MsgBox("Usuário ou senha inválidos.", MsgBoxStyle.Exclamation)
            Return Nothing
        End If
        Return rs
    End Function

    ' Sub - CarregarEmpresas
    ' Description - Lista as empresas (bancos `fatg3_<EMPRESA>`) liberadas para o usuário em usuarios_empresas
    Private Sub CarregarEmpresas(ByVal idUsuario As Integer)
        Dim rs As New Recordset
        Dim prefixo As String = strPrefixoTabelas & "_"

        cmbEmpresa.Items.Clear()
        schemasEmpresas.Clear()
        Consultar("SELECT `s`.`SCHEMA_NAME` AS `schema_name` FROM `information_schema`.`SCHEMATA` `s` " & _
                  "INNER JOIN `" & strPrefixoTabelas & "`.`usuarios_empresas` `ue` ON `ue`.`empresa` = UPPER(SUBSTRING(`s`.`SCHEMA_NAME`, ?)) " & _
                  "WHERE LEFT(`s`.`SCHEMA_NAME`, ?) = ? AND `ue`.`id_usuario` = ? AND `ue`.`permissao` = 1 " & _
                  "ORDER BY `s`.`SCHEMA_NAME` ", rs, prefixo.Length + 1, prefixo.Length, prefixo, idUsuario)
        While Not rs.EOF
            schemasEmpresas.Add(rs.Fields("schema_name").Value)
            cmbEmpresa.Items.Add(UCase(Mid(rs.Fields("schema_name").Value, prefixo.Length + 1)))
            rs.MoveNext()
        End While
        If cmbEmpresa.Items.Count = 1 Then cmbEmpresa.SelectedIndex = 0
    End Sub

    ' A lista de empresas é sempre a do usuário e da senha conferidos: esvazia quando um deles muda
    Private Sub txtUsuario_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUsuario.TextChanged, txtSenha.TextChanged
        cmbEmpresa.Items.Clear()
        schemasEmpresas.Clear()
    End Sub

    ' e é carregada antes de a lista ser aberta: ao sair do usuário ou da senha, ou ao mostrar a tela
    ' (Trocar Empresa a abre com os dois já preenchidos)
    Private Sub txtSenha_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUsuario.Leave, txtSenha.Leave, MyBase.Shown
        If cmbEmpresa.Items.Count > 0 Then Exit Sub
        Dim rs As Recordset = ConsultarUsuario(False)
        If rs IsNot Nothing Then CarregarEmpresas(rs.Fields("id").Value)
    End Sub

    Private Sub btOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOk.Click
        Dim rs As Recordset = ConsultarUsuario(True)
        If rs Is Nothing Then Exit Sub

        If cmbEmpresa.SelectedIndex < 0 Then
            CarregarEmpresas(rs.Fields("id").Value)
            If cmbEmpresa.Items.Count = 0 Then
                MsgBox("Nenhuma empresa está liberada para este usuário.", MsgBoxStyle.Exclamation)
                Exit Sub
            ElseIf cmbEmpresa.SelectedIndex < 0 Then
                MsgBox("Selecione a empresa.", MsgBoxStyle.Exclamation)
                cmbEmpresa.Focus()
                Exit Sub
            End If
        End If

        usuario.id = rs.Fields("id").Value
        usuario.login = rs.Fields("login").Value
        usuario.nome = rs.Fields("nome").Value & ""
        usuario.senha = txtSenha.Text
        usuario.tipoAcesso = IIf(rs.Fields("administrador").Value = 1, "Administrador", "Limitado")
        usuario.perfil_menus = IIf(IsDBNull(rs.Fields("perfil_menu").Value), 0, rs.Fields("perfil_menu").Value)

        strBancoDados = schemasEmpresas(cmbEmpresa.SelectedIndex)
        mySqlDataBase = strBancoDados
        strNomeEmpresa = cmbEmpresa.Text

        ' Reconecta com o banco da empresa como padrão
        Desconectar()
        Executar("UPDATE `" & strPrefixoTabelas & "`.`usuarios` SET `ultimo_acesso` = NOW() WHERE `id` = ? ", True, usuario.id)

        frmPrincipal.Show()
        Me.Close()
    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        Me.Close()
    End Sub

    Private Sub btConexao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConexao.Click
        frmMySqlConfig.Show(Me)
    End Sub

End Class
