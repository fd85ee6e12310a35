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
        Dim frm = Aberta(Of frmLogin)()
        frm.txtSenha.Text = ""
        frm.btOk.PerformClick()
        Assert.Contains("Informe o usuário e a senha.", Mensagens)
        Assert.Null(Aberta(Of frmPrincipal)())
    End Sub
End Class

Public Class ConexaoTests

    <Fact>
    Public Sub ParametrosDeConexaoGravamEReconectam()
        Dim principal = Entrar()
        principal.MenuParametrosConexao.PerformClick()
        Dim frm = Aberta(Of frmMySqlConfig)()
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
