' Testes dos cadastros (menu Cadastros) e da pesquisa genérica frmPesquisa, pelo menu principal.
Public Class CadastrosTests

    ' Primeiro campo da primeira linha da consulta (Nothing sem linhas)
    Friend Shared Function Valor(ByVal sql As String, ByVal ParamArray parametros() As Object) As Object
        Dim rs As New ADODB.Recordset
        Assert.True(modDatabase.Consultar(sql, rs, parametros))
        Return If(rs.RecordCount > 0, rs.Fields(0).Value, Nothing)
    End Function

    ' Tecla pressionada no controle, como o usuário
    Friend Shared Sub Tecla(ByVal controle As Control, ByVal tecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(controle, {New KeyEventArgs(tecla)})
    End Sub

    ' Escolhe na pesquisa aberta o registro de chave dada (pesquisando antes o texto no campo, se dados)
    Friend Shared Sub Escolher(ByVal chave As String, Optional ByVal campo As String = "", Optional ByVal texto As String = "")
        Dim p = Aberta(Of frmPesquisa)()
        If texto <> "" Then
            p.cbCampo.SelectedItem = campo
            p.txtPesquisa.Text = texto
            p.btPesquisar.PerformClick()
        End If
        p.lvResultado.Items.Cast(Of ListViewItem)().First(Function(i) CStr(i.Tag) = chave).Selected = True
        p.btSelecionar.PerformClick()
        Assert.Null(Aberta(Of frmPesquisa)())
    End Sub

    <Fact>
    Public Sub BancoNovoSalvaPesquisaEExclui()
        Entrar().MenuCadastroBancos.PerformClick()
        Dim frm = Aberta(Of frmCadastroBancos)()
        frm.btNovo.PerformClick()
        frm.txtNumero.Text = "1"
        frm.txtNome.Text = "Banco Um"
        frm.txtAgencia.Text = "1234"
        frm.txtConta.Text = "5678"
        frm.txtDigito.Text = "9"
        frm.txtContaContabil.Text = "00.001"
        frm.btSalvar.PerformClick()
        Assert.Equal("", frm.txtNome.Text)
        frm.btPesquisar.PerformClick()
        Assert.Equal("Pesquisar Bancos", Aberta(Of frmPesquisa)().Text)
        Escolher("001")
        Assert.Equal("001", frm.txtNumero.Text)
        Assert.Equal("Banco Um", frm.txtNome.Text)
        frm.btExcluir.PerformClick()
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `bancos`"))
    End Sub

    <Fact>
    Public Sub EmpresaSalvaDadosEInscricaoDoSubstituto()
        Entrar().MenuCadastroEmpresa.PerformClick()
        Dim frm = Aberta(Of frmCadastroEmpresa)()
        Assert.Equal("Geradora Demonstração Ltda", frm.txtRazaoSocial.Text)
        frm.txtRazaoSocial.Text = "Geradora Nova Ltda"
        frm.btSalvar.PerformClick()
        Assert.Contains("Os dados da empresa foram alterados com sucesso!", Mensagens)
        Assert.Equal("Geradora Nova Ltda", Valor("SELECT `nome` FROM `empresa`"))
        Assert.Equal("11.222.333/0001-81", Valor("SELECT `cnpj` FROM `empresa`"))
        frm.cmbEstadosInscEstSubstTrib.SelectedItem = "São Paulo (SP)"
        frm.txtIeSubstTrib.Text = "123456789"
        frm.btSalvarIeSubstTrib.PerformClick()
        Assert.Equal("123456789", getConfig("empresa.cadastro.inscricaoEstadualSubstitutoTributario.sp"))
        frm.cmbEstadosInscEstSubstTrib.SelectedItem = "Goiás (GO)"
        Assert.Equal("", frm.txtIeSubstTrib.Text)
        frm.cmbEstadosInscEstSubstTrib.SelectedItem = "São Paulo (SP)"
        Assert.Equal("123456789", frm.txtIeSubstTrib.Text)
    End Sub

    <Fact>
    Public Sub ClienteNovoSalvaPesquisaVinculaContatoEExclui()
        Dim principal = Entrar()
        modDatabase.Executar("INSERT INTO `contatos` (`id`, `nome`, `email`) VALUES (7, 'Maria', 'maria@exemplo.com')", True)
        principal.MenuCadastroDeClientes.PerformClick()
        Dim frm = Aberta(Of frmCadastroClientes)()
        frm.botaoNovo.PerformClick()
        frm.txtRazaoSocial.Text = "Cliente Um"
        frm.txtCnpj.Text = "11.444.777/0001-61"
        frm.txtEndereco.Text = "Rua A"
        frm.txtBairro.Text = "Centro"
        frm.txtMunicipio.Text = "Goiânia"
        frm.txtUf.Text = "GO"
        frm.txtConta.Text = "1120.1.01.01.00.1.001"
        frm.btProcurarContato.PerformClick()
        Escolher("7")
        Assert.Equal("Maria", frm.txtNomeContato.Text)
        frm.botaoSalvar.PerformClick()
        Dim id = CStr(Valor("SELECT `id` FROM `clientes` WHERE `nome` = 'Cliente Um' AND `id_contato` = 7"))
        frm.txtId.Text = id
        Tecla(frm.txtId, Keys.Enter)
        Assert.Equal("Cliente Um", frm.txtRazaoSocial.Text)
        frm.botaoNovo.PerformClick()
        frm.txtIdCnpj.Text = "161"
        Tecla(frm.txtIdCnpj, Keys.Enter)
        Assert.Equal(id, frm.txtId.Text)
        frm.botaoNovo.PerformClick()
        frm.botaoProcurar.PerformClick()
        Escolher(id, "Razão Social", "Um")
        Assert.Equal("Maria", frm.txtNomeContato.Text)
        frm.btRemoverContato.PerformClick()
        frm.botaoSalvar.PerformClick()
        Assert.Equal(DBNull.Value, Valor("SELECT `id_contato` FROM `clientes` WHERE `id` = ?", id))
        frm.txtId.Text = id
        Tecla(frm.txtId, Keys.Enter)
        frm.botaoExcluir.PerformClick()
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `clientes`"))
    End Sub

    <Fact>
    Public Sub ClienteComCnpjInvalidoMostraAMensagemENaoSalva()
        Entrar().MenuCadastroDeClientes.PerformClick()
        Dim frm = Aberta(Of frmCadastroClientes)()
        frm.txtRazaoSocial.Text = "Cliente Um"
        frm.txtCnpj.Text = "11.444.777/0001-62"
        frm.txtEndereco.Text = "Rua A"
        frm.txtBairro.Text = "Centro"
        frm.txtMunicipio.Text = "Goiânia"
        frm.txtUf.Text = "GO"
        frm.txtConta.Text = "1120.1.01.01.00.1.001"
        frm.botaoSalvar.PerformClick()
        Assert.Contains("O CNPJ digitado é inválido!" & vbCrLf & vbCrLf & "Por favor, digite um CNPJ válido.", Mensagens)
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `clientes`"))
    End Sub
End Class
