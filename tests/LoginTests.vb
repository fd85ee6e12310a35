''' <summary>
''' Drives sign-in through the login form and checks the globals it sets, strBancoDados and usuario,
''' and which forms stay open afterwards. Entrar signs in and returns the main window, or Nothing
''' when the credentials are rejected, and the messages shown along the way are read back from
''' Mensagens. The company-list test seeds users in fatg3 and creates a company database, which it
''' drops in Finally even when an assertion fails. The connection test saves a bad port and then the
''' good one, checking a query after each save.
''' </summary>
Public Class LoginTests

    <Fact>
    Public Sub AdminEntraNaEmpresaEAbreAJanelaPrincipal()
        Dim principal = Entrar()
        Assert.NotNull(principal)
        Assert.Equal("fatg3_demo", strBancoDados)
        Assert.Equal("Administrador", usuario.tipoAcesso)
        Assert.Null(Aberta(Of frmLogin)())
    End Sub

    <Fact>
    Public Sub SenhaErradaOuCampoVazioNaoEntram()
        Assert.Null(Entrar("admin", "errada"))
        Assert.Contains("Usuário ou senha inválidos.", Mensagens)
        ' The login form stays open after the failed attempt, so the empty password is tried on
        ' that same form.
        Dim frm = Aberta(Of frmLogin)()
        frm.txtSenha.Text = ""
        frm.btOk.PerformClick()
        Assert.Contains("Informe o usuário e a senha.", Mensagens)
        Assert.Null(Aberta(Of frmPrincipal)())
    End Sub

    <Fact>
    Public Sub ListaDeEmpresasEDoUsuarioConferido()
        Dim principal = Entrar()
        modDatabase.Executar("CREATE DATABASE IF NOT EXISTS `fatg3_teste`", True)
        Try
            modDatabase.Executar("INSERT INTO `fatg3`.`usuarios` (`id`, `nome`, `login`, `senha`) VALUES (2, 'Ana', 'ana', ?)", True, Crypt("ana1"))
            ' Admin gains TESTE besides DEMO, while ana gets DEMO with permission 1 and TESTE with
            ' permission 0.
            modDatabase.Executar("INSERT INTO `fatg3`.`usuarios_empresas` (`id_usuario`, `empresa`, `permissao`) VALUES (1, 'TESTE', 1), (2, 'DEMO', 1), (2, 'TESTE', 0)", True)
            principal.MenuTrocarUsuário.PerformClick()
            Dim frm = Aberta(Of frmLogin)()
            frm.txtUsuario.Text = "admin"
            frm.txtSenha.Text = "admin"
            CadastrosTests.Disparar(frm.txtSenha, "OnLeave", EventArgs.Empty) ' a lista está pronta antes de ser aberta
            Assert.Equal({"DEMO", "TESTE"}, frm.cmbEmpresa.Items.Cast(Of String)())
            frm.cmbEmpresa.SelectedItem = "TESTE"
            frm.txtUsuario.Text = "ana"
            frm.txtSenha.Text = "ana1"
            frm.btOk.PerformClick()
            Assert.Equal("ana", usuario.login)
            ' With TESTE selected, ana's sign-in still leaves the demo database active.
            Assert.Equal("fatg3_demo", strBancoDados)
        Finally
            modDatabase.Executar("DROP DATABASE `fatg3_teste`", True)
        End Try
    End Sub
End Class

Public Class ConexaoTests

    <Fact>
    Public Sub ParametrosDeConexaoGravamEReconectam()
        Dim principal = Entrar()
        principal.MenuParametrosConexao.PerformClick()
        Dim frm = Aberta(Of frmMySqlConfig)()
        ' The port field starts from PortaBanco. Saving port 1 must fail and make queries fail,
        ' and restoring the port must reconnect.
        Assert.Equal(PortaBanco, frm.txtPorta.Text)
        frm.txtPorta.Text = "1"
        frm.btSalvar.PerformClick()
        Assert.Contains("não foi possível conectar", Mensagens.Last())
        Assert.False(Consultar("SELECT 1", New ADODB.Recordset))
        frm.txtPorta.Text = PortaBanco
        frm.btSalvar.PerformClick()
        Assert.Contains("Conexão com o servidor MySQL estabelecida", Mensagens.Last())
        Assert.True(Consultar("SELECT 1", New ADODB.Recordset))
    End Sub
End Class
