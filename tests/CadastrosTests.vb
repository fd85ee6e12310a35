' Testes dos cadastros (menu Cadastros) e da pesquisa genérica frmPesquisa, pelo menu principal.
Public Class CadastrosTests

    ' Primeiro campo da primeira linha da consulta (Nothing sem linhas)
    Friend Shared Function Valor(ByVal sql As String, ByVal ParamArray parametros() As Object) As Object
        ' Consultar fills the recordset from the parameterized query, and the assertion fails the
        ' test at once if the query itself fails, so a Nothing result can only mean the query
        ' returned no rows.
        Dim rs As New ADODB.Recordset
        Assert.True(modDatabase.Consultar(sql, rs, parametros))
        ' Only the first field of the first row is read. Callers compare counts with 0L, and a SQL
        ' NULL in a found row comes back as DBNull.Value rather than Nothing.
        Return If(rs.RecordCount > 0, rs.Fields(0).Value, Nothing)
    End Function

    ' Tecla pressionada no controle, como o usuário
    Friend Shared Sub Tecla(ByVal controle As Control, ByVal tecla As Keys)
        ' Only OnKeyDown is raised, not KeyPress or KeyUp, so this reaches only what the control
        ' does on KeyDown.
        Disparar(controle, "OnKeyDown", New KeyEventArgs(tecla))
    End Sub

    ' Evento do controle (OnDoubleClick, OnKeyDown...), como se viesse do usuário
    Friend Shared Sub Disparar(ByVal controle As Control, ByVal metodo As String, ByVal args As EventArgs)
        ' The protected On... method is looked up on Control by name and invoked with the one
        ' argument. If the name is not a non-public instance method of Control, GetMethod returns
        ' Nothing and the call fails.
        GetType(Control).GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(controle, {args})
    End Sub

    ' Escolhe na pesquisa aberta o registro de chave dada (pesquisando antes o texto no campo, se dados)
    Friend Shared Sub Escolher(ByVal chave As String, Optional ByVal campo As String = "", Optional ByVal texto As String = "")
        ' Aberta pumps the message queue first, so a search window opened by the click just before
        ' is found.
        Dim p = Aberta(Of frmPesquisa)()
        ' With no text given, the record is chosen from the list the window already shows.
        If texto <> "" Then
            ' The field is picked by its displayed caption, which must be one of the items of
            ' cbCampo.
            p.cbCampo.SelectedItem = campo
            p.txtPesquisa.Text = texto
            p.btPesquisar.PerformClick()
        End If
        ' Each result item carries the record key in its Tag. First throws if no item has that
        ' key, which fails the test.
        p.lvResultado.Items.Cast(Of ListViewItem)().First(Function(i) CStr(i.Tag) = chave).Selected = True
        p.btSelecionar.PerformClick()
        ' Choosing a record must close the search window.
        Assert.Null(Aberta(Of frmPesquisa)())
    End Sub

    <Fact>
    Public Sub BancoNovoSalvaPesquisaEExclui()
        ' Entrar recreates the database and logs in as admin, so every test starts from the rows
        ' of the database scripts only.
        Entrar().MenuCadastroBancos.PerformClick()
        Dim frm = Aberta(Of frmCadastroBancos)()
        frm.btNovo.PerformClick()
        frm.txtNumero.Text = "1"
        frm.txtNome.Text = "Banco Um"
        frm.txtAgencia.Text = "1234"
        frm.txtConta.Text = "5678"
        frm.txtDigito.Text = "9"
        frm.txtContaContabil.Text = "00.001"
        frm.chkContaPadrao.Checked = True
        frm.btSalvar.PerformClick()
        ' After saving, the form is cleared, which the empty name and the unchecked
        ' default-account box confirm.
        Assert.Equal("", frm.txtNome.Text)
        Assert.False(frm.chkContaPadrao.Checked)
        frm.btPesquisar.PerformClick()
        Assert.Equal("Pesquisar Bancos", Aberta(Of frmPesquisa)().Text)
        ' The number typed as "1" is keyed and shown again as "001", both in the search list and
        ' in txtNumero.
        Escolher("001")
        Assert.Equal("001", frm.txtNumero.Text)
        Assert.Equal("Banco Um", frm.txtNome.Text)
        Assert.True(frm.chkContaPadrao.Checked)
        ' No answer is queued, so any message box raised by the delete gets the default Yes from
        ' Ambiente.
        frm.btExcluir.PerformClick()
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `bancos`"))
    End Sub

    <Fact>
    Public Sub BancoSemNumeroMostraAMensagem()
        Dim principal = Entrar()
        principal.MenuCadastroBancos.PerformClick()
        Dim frm = Aberta(Of frmCadastroBancos)()
        frm.txtNome.Text = "Banco Sem Número"
        ' The answer is queued before the click, because the message box opens while PerformClick
        ' is still running and Ambiente's timer answers it.
        Responder(MsgBoxResult.Ok)
        frm.btSalvar.PerformClick()
        Assert.Contains("Campo Número é obrigatório!", Mensagens)
        Dim rs As New ADODB.Recordset
        ' The accented name goes in as a parameter value instead of being written into the SQL
        ' text.
        Consultar("SELECT `id` FROM `bancos` WHERE `nome` = ?", rs, "Banco Sem Número")
        Assert.Equal(0, rs.RecordCount)
    End Sub

    <Fact>
    Public Sub EmpresaSalvaDadosEInscricaoDoSubstituto()
        Entrar().MenuCadastroEmpresa.PerformClick()
        Dim frm = Aberta(Of frmCadastroEmpresa)()
        ' The company row shown on opening comes from the scripts run by Entrar.
        Assert.Equal("Geradora Demonstração Ltda", frm.txtRazaoSocial.Text)
        frm.txtRazaoSocial.Text = "Geradora Nova Ltda"
        frm.btSalvar.PerformClick()
        Assert.Contains("Os dados da empresa foram alterados com sucesso!", Mensagens)
        Assert.Equal("Geradora Nova Ltda", Valor("SELECT `nome` FROM `empresa`"))
        ' Saving a changed name must leave the other columns, such as the CNPJ, as they were.
        Assert.Equal("11.222.333/0001-81", Valor("SELECT `cnpj` FROM `empresa`"))
        frm.btSalvarIeSubstTrib.PerformClick() ' nenhum estado escolhido ainda
        Assert.Equal("Por favor, selecione um estado.", Mensagens.Last())
        frm.cmbEstadosInscEstSubstTrib.SelectedItem = "São Paulo (SP)"
        frm.txtIeSubstTrib.Text = "123456789"
        frm.btSalvarIeSubstTrib.PerformClick()
        ' The substitute registration is stored per state, under a configuration key ending in the
        ' state's lowercase abbreviation.
        Assert.Equal("123456789", getConfig("empresa.cadastro.inscricaoEstadualSubstitutoTributario.sp"))
        ' Switching states reloads the field from that state's own key: empty for GO, then the
        ' saved value again for SP.
        frm.cmbEstadosInscEstSubstTrib.SelectedItem = "Goiás (GO)"
        Assert.Equal("", frm.txtIeSubstTrib.Text)
        frm.cmbEstadosInscEstSubstTrib.SelectedItem = "São Paulo (SP)"
        Assert.Equal("123456789", frm.txtIeSubstTrib.Text)
    End Sub

    <Fact>
    Public Sub ClienteNovoSalvaPesquisaVinculaContatoEExclui()
        Dim principal = Entrar()
        ' The contact gets the fixed id 7 so that Escolher can pick it by key.
        modDatabase.Executar("INSERT INTO `contatos` (`id`, `nome`, `email`, `celular`) VALUES (7, 'Maria', 'maria@exemplo.com', '(11) 98765-4321')", True)
        ' The municipality name is passed as a parameter because of its apostrophe. The saved
        ' client must carry code 1505502, found from the typed name and UF.
        modDatabase.Executar("INSERT INTO `cod_uf_municipio` (`cod_uf`, `uf`, `cod_municipio`, `nome_municipio`) VALUES (15, 'PA', 1505502, ?)", True, "Pau D'Arco")
        principal.MenuCadastroDeClientes.PerformClick()
        Dim frm = Aberta(Of frmCadastroClientes)()
        frm.botaoNovo.PerformClick()
        frm.txtRazaoSocial.Text = "Cliente Um"
        frm.txtCnpj.Text = "11.444.777/0001-61"
        frm.txtEndereco.Text = "Rua A"
        frm.txtBairro.Text = "Centro"
        frm.txtMunicipio.Text = "Pau D'Arco" ' município com apóstrofo
        frm.txtUf.Text = "PA"
        frm.txtConta.Text = "112.01.1.1.01.00.001"
        ' The contact search opens frmPesquisa, and Escolher picks the contact inserted above and
        ' closes it.
        frm.btProcurarContato.PerformClick()
        Escolher("7")
        Assert.Equal("Maria", frm.txtNomeContato.Text)
        ' The nine-digit mobile number must be copied whole into the form.
        Assert.Equal("(11) 98765-4321", frm.txtCelularContato.Text) ' celular de nove dígitos, inteiro
        frm.botaoSalvar.PerformClick()
        ' This single query checks that the contact, the account and the municipality code were
        ' all stored with the client.
        Dim id = CStr(Valor("SELECT `id` FROM `clientes` WHERE `nome` = 'Cliente Um' AND `id_contato` = 7 AND `conta_contabil` = '112.01.1.1.01.00.001' AND `cod_municipio` = 1505502"))
        frm.txtId.Text = id
        ' Enter in the id field loads that record, as the user would do it.
        Tecla(frm.txtId, Keys.Enter)
        Assert.Equal("Cliente Um", frm.txtRazaoSocial.Text)
        frm.botaoNovo.PerformClick()
        frm.txtIdCnpj.Text = "161"
        ' The lookup through txtIdCnpj must load the same client whose id was just read.
        Tecla(frm.txtIdCnpj, Keys.Enter)
        Assert.Equal(id, frm.txtId.Text)
        frm.botaoNovo.PerformClick()
        frm.botaoProcurar.PerformClick()
        ' Search by Razão Social with the partial text "Um" must still list the saved client.
        Escolher(id, "Razão Social", "Um")
        Assert.Equal("Maria", frm.txtNomeContato.Text)
        frm.btRemoverContato.PerformClick()
        ' After the contact is removed, saving stores NULL in id_contato, which Valor returns as
        ' DBNull.Value.
        frm.botaoSalvar.PerformClick()
        Assert.Equal(DBNull.Value, Valor("SELECT `id_contato` FROM `clientes` WHERE `id` = ?", id))
        frm.txtId.Text = id
        Tecla(frm.txtId, Keys.Enter)
        ' The delete acts on the record loaded by the id entered just above.
        frm.botaoExcluir.PerformClick()
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `clientes`"))
    End Sub

    <Fact>
    Public Sub ClienteSemContaOuComCnpjInvalidoMostraAMensagemENaoSalva()
        Entrar().MenuCadastroDeClientes.PerformClick()
        Dim frm = Aberta(Of frmCadastroClientes)()
        frm.txtRazaoSocial.Text = "Cliente Um"
        ' This CNPJ differs only in its last digit from the one the clients test saves, and here
        ' it must be refused.
        frm.txtCnpj.Text = "11.444.777/0001-62"
        frm.txtEndereco.Text = "Rua A"
        frm.txtBairro.Text = "Centro"
        frm.txtMunicipio.Text = "Goiânia"
        frm.txtUf.Text = "GO"
        ' With no account filled in, the save shows the account message. The CNPJ message is
        ' checked only after the account is filled in.
        frm.botaoSalvar.PerformClick()
        Assert.Contains("Por favor, digite a conta contábil do cliente!", Mensagens)
        frm.txtConta.Text = "112.01.1.1.01.00.001"
        frm.botaoSalvar.PerformClick()
        Assert.Contains("O CNPJ digitado é inválido!" & vbCrLf & vbCrLf & "Por favor, digite um CNPJ válido.", Mensagens)
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `clientes`"))
    End Sub

    <Fact>
    Public Sub ContatoNovoSalvaPesquisaEExclui()
        Entrar().MenuCadastroDeContatos.PerformClick()
        Dim frm = Aberta(Of frmCadastroContatos)()
        frm.botaoNovo.PerformClick()
        frm.txtNome.Text = "João"
        frm.txtEmail.Text = "joao@exemplo.com"
        ' The digits are typed bare. The query below expects them stored with the "(62)
        ' 99888-7777" mask.
        frm.txtCelular.Text = "62998887777" ' celular de nove dígitos
        frm.botaoSalvar.PerformClick()
        Dim id = CStr(Valor("SELECT `id` FROM `contatos` WHERE `nome` = 'João' AND `email` = 'joao@exemplo.com' AND `celular` = '(62) 99888-7777'"))
        ' o segundo cliente vinculado não tem contrato
        modDatabase.Executar("INSERT INTO `clientes` (`contrato`, `nome`, `cnpj`, `id_contato`) VALUES ('C-1', 'Cliente Um', '11.444.777/0001-61', ?), (NULL, 'Cliente Dois', '11.444.777/0002-42', ?)", True, id, id)
        frm.botaoProcurar.PerformClick()
        Escolher(id)
        Assert.Equal("João", frm.txtNome.Text)
        ' The linked-clients list is found by name anywhere in the form. Its third column holds
        ' the client name, and Cliente Dois is expected before Cliente Um.
        Assert.Equal({"Cliente Dois", "Cliente Um"}, CType(frm.Controls.Find("lvClientes", True)(0), ListView).Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text))
        frm.botaoExcluir.PerformClick()
        ' Both clients still point at the contact, and the delete must still leave no contact
        ' rows.
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `contatos`"))
    End Sub

    <Fact>
    Public Sub CfopListaEAlternaAtivoComDuploClique()
        Entrar().MenuCadastroCFOP.PerformClick()
        Dim frm = Aberta(Of frmCadastroCFOP)()
        ' The count comes from the cfop rows loaded by the database scripts.
        Assert.Equal(16, frm.lvCfop.Items.Count)
        ' UsingGroups is not public, so it is read by reflection to check that the list is drawn
        ' with groups.
        Assert.True(CBool(GetType(ListView).GetProperty("UsingGroups", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm.lvCfop))) ' os grupos 5000 e 6000 são desenhados
        Dim item = frm.lvCfop.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "5251")
        item.Selected = True
        ' A double-click toggles ativo for the selected item, both in the table and in the item's
        ' third column.
        Disparar(frm.lvCfop, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("N", Valor("SELECT `ativo` FROM `cfop` WHERE `cfop` = 5251"))
        Assert.Equal("Não", item.SubItems(2).Text)
        ' The item is still selected, so a second double-click flips ativo back to 'S'.
        Disparar(frm.lvCfop, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("S", Valor("SELECT `ativo` FROM `cfop` WHERE `cfop` = 5251"))
    End Sub

    <Fact>
    Public Sub UsuarioNovoSalvaComEmpresasPesquisaEExclui()
        Dim principal = Entrar()
        ' A profile with id 1 is created first, so cbPerfilMenu has an entry at index 0 and the
        ' saved user must point to profile 1.
        modDatabase.Executar("INSERT INTO `fatg3`.`permissao_menu` (`id_permissao`, `descricao`) VALUES (1, 'Operador')", True)
        principal.MenuCadastroContasDeUsuarios.PerformClick()
        Dim frm = Aberta(Of frmCadastroUsuarios)()
        frm.botaoNovo.PerformClick()
        frm.txtNomeCompleto.Text = "José"
        frm.txtLogin.Text = "jose"
        frm.txtSenha.Text = "segredo"
        frm.txtConfirmacaoSenha.Text = "segredo"
        ' A limited account is what makes the query below expect administrador = 0.
        frm.rbLimitado.Checked = True
        frm.cbPerfilMenu.SelectedIndex = 0
        ' Checking the first company must produce a usuarios_empresas row for 'DEMO' with
        ' permissao 1.
        frm.lvEmpresas.Items(0).Checked = True
        frm.botaoSalvar.PerformClick()
        Dim id = CStr(Valor("SELECT `id` FROM `fatg3`.`usuarios` WHERE `login` = 'jose' AND `perfil_menu` = 1 AND `administrador` = 0"))
        ' The password is stored as the value Crypt gives for it, not as the typed text.
        Assert.Equal(Crypt("segredo"), Valor("SELECT `senha` FROM `fatg3`.`usuarios` WHERE `id` = ?", id))
        Assert.Equal(1, CInt(Valor("SELECT `permissao` FROM `fatg3`.`usuarios_empresas` WHERE `id_usuario` = ? AND `empresa` = 'DEMO'", id)))
        frm.botaoProcurar.PerformClick()
        Escolher(id, "Login", "jos")
        Assert.Equal("jose", frm.txtLogin.Text)
        ' When the user is loaded, the form shows the password in its typed form again.
        Assert.Equal("segredo", frm.txtSenha.Text)
        Assert.True(frm.lvEmpresas.Items(0).Checked)
        frm.botaoExcluir.PerformClick()
        ' Valor returns Nothing when no row matches, so Null here means the user row is gone.
        Assert.Null(Valor("SELECT `id` FROM `fatg3`.`usuarios` WHERE `login` = 'jose'"))
    End Sub

    <Fact>
    Public Sub PerfilCriadoDaArvoreLimitaOsMenusDoUsuario()
        Dim principal = Entrar()
        principal.MenuCadastroPermissoesAcesso.PerformClick()
        Dim frm = Aberta(Of frmCadastroPermissaoMenu)()
        frm.btNovo.PerformClick()
        frm.txtDescricao.Text = "Somente bancos"
        ' Only the parent node is checked here, yet MenuCadastroBancos is found checked after
        ' reloading, so checking a parent marks its children too.
        frm.tvPermissoes.Nodes.Find("MenuCadastro", False)(0).Checked = True
        frm.tvPermissoes.Nodes.Find("MenuCadastroDeClientes", True)(0).Checked = False
        frm.btSalvar.PerformClick()
        Assert.Contains("Perfil gravado com sucesso!", Mensagens)
        ' Saving assigns the profile code, read back from txtCodigo to find the profile in the
        ' search.
        Dim codigo = frm.txtCodigo.Text
        frm.btNovo.PerformClick()
        frm.btPesquisar.PerformClick()
        Escolher(codigo, "Descrição", "bancos")
        Assert.Equal("Somente bancos", frm.txtDescricao.Text)
        Assert.True(frm.tvPermissoes.Nodes.Find("MenuCadastroBancos", True)(0).Checked)
        Assert.False(frm.tvPermissoes.Nodes.Find("MenuCadastroDeClientes", True)(0).Checked)
        Assert.False(frm.tvPermissoes.Nodes.Find("MenuFaturas", False)(0).Checked)

        ' The user is inserted directly with the new profile's code and a password passed through
        ' Crypt, so it can log in.
        modDatabase.Executar("INSERT INTO `fatg3`.`usuarios` (`id`, `nome`, `login`, `senha`, `perfil_menu`) VALUES (2, 'Ana', 'ana', ?, ?)", True, Crypt("ana1"), codigo)
        modDatabase.Executar("INSERT INTO `fatg3`.`usuarios_empresas` (`id_usuario`, `empresa`, `permissao`) VALUES (2, 'DEMO', 1)", True)
        ' Switching user closes the main window and shows the login again.
        principal.MenuTrocarUsuário.PerformClick()
        Dim login = Aberta(Of frmLogin)()
        Assert.Null(Aberta(Of frmPrincipal)())
        login.txtUsuario.Text = "ana"
        login.txtSenha.Text = "ana1"
        login.btOk.PerformClick()
        principal = Aberta(Of frmPrincipal)()
        ' The global usuario must now hold the account that just logged in.
        Assert.Equal("ana", usuario.login)
        Assert.True(principal.MenuCadastroBancos.Enabled)
        ' Menus follow the saved profile: clients were unchecked, and Faturas and Manutenção were
        ' never checked.
        Assert.False(principal.MenuCadastroDeClientes.Enabled)
        Assert.False(principal.MenuFaturas.Enabled)
        Assert.False(principal.menuManutencao.Enabled)
        principal.MenuCadastroDeContatos.PerformClick()
        Dim contatos = Aberta(Of frmCadastroContatos)()
        contatos.txtNome.Text = "Pedro"
        ' Contacts stays reachable through the menu, but a limited account may not save there, so
        ' no contact row is written.
        contatos.botaoSalvar.PerformClick()
        Assert.Contains("Sua conta é limitada!" & vbCrLf & vbCrLf & "Você não pode efetuar alterações no cadastro de contatos.", Mensagens)
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `contatos`"))
    End Sub

    <Fact>
    Public Sub PerfilComUsuarioNaoEExcluidoESemUsuarioE()
        Dim principal = Entrar()
        modDatabase.Executar("INSERT INTO `fatg3`.`permissao_menu` (`id_permissao`, `descricao`) VALUES (5, 'Livre'), (6, 'Em uso')", True)
        ' Every user is moved to profile 6, so only profile 5 is free to delete.
        modDatabase.Executar("UPDATE `fatg3`.`usuarios` SET `perfil_menu` = 6", True)
        principal.MenuCadastroPermissoesAcesso.PerformClick()
        Dim frm = Aberta(Of frmCadastroPermissaoMenu)()
        frm.btPesquisar.PerformClick()
        Escolher("6")
        ' The delete is refused while users reference profile 6, and both profiles remain.
        frm.btExcluir.PerformClick()
        Assert.Contains("Não é possível excluir o perfil selecionado, pois existe um ou mais usuários vinculados a ele!", Mensagens)
        Assert.Equal(2L, Valor("SELECT COUNT(*) FROM `fatg3`.`permissao_menu`"))
        frm.btPesquisar.PerformClick()
        Escolher("5")
        frm.btExcluir.PerformClick()
        Assert.Contains("Perfil excluído com sucesso!", Mensagens)
        Assert.Null(Valor("SELECT `id_permissao` FROM `fatg3`.`permissao_menu` WHERE `id_permissao` = 5"))
    End Sub

    <Fact>
    Public Sub PesquisaParcialOuInteiraESemRegistroEscolhido()
        Entrar().MenuCadastroBancos.PerformClick()
        modDatabase.Executar("INSERT INTO `bancos` (`id`, `nome`) VALUES ('001', 'Banco Um'), ('002', 'Banco Umbu')", True)
        ' Agency searches are switched to 'I': with "123" nothing is found, and only the whole
        ' "1234" finds bank 001. Name searches stay partial, so "Umb" finds only bank 002.
        modDatabase.Executar("UPDATE `pesquisa` SET `tipo_pesquisa` = 'I' WHERE `tabela` = 'bancos' AND `campo` = 'agencia'", True)
        Dim frm = Aberta(Of frmCadastroBancos)()
        frm.btPesquisar.PerformClick()
        Dim p = Aberta(Of frmPesquisa)()
        Assert.Equal(2, p.lvResultado.Items.Count)
        ' The first column, the bank number, is right-aligned.
        Assert.Equal(HorizontalAlignment.Right, p.lvResultado.Columns(0).TextAlign)
        p.cbCampo.SelectedItem = "Nome"
        p.txtPesquisa.Text = "Umb"
        Tecla(p.txtPesquisa, Keys.Enter)
        ' Single throws unless exactly one item remains.
        Assert.Equal("002", p.lvResultado.Items.Cast(Of ListViewItem)().Single().Tag)
        p.cbCampo.SelectedItem = "Agência"
        p.txtPesquisa.Text = ""
        modDatabase.Executar("UPDATE `bancos` SET `agencia` = '1234' WHERE `id` = '001'", True)
        p.txtPesquisa.Text = "123"
        p.btPesquisar.PerformClick()
        Assert.Equal(0, p.lvResultado.Items.Count)
        ' Selecting with an empty list shows a message and keeps the search window open.
        p.btSelecionar.PerformClick()
        Assert.Contains("Selecione um registro.", Mensagens)
        Assert.Same(p, Aberta(Of frmPesquisa)())
        p.txtPesquisa.Text = "1234"
        p.btPesquisar.PerformClick()
        Assert.Equal("001", p.lvResultado.Items.Cast(Of ListViewItem)().Single().Tag)
        ' Escape closes the search without a choice, so the bank form stays empty.
        Tecla(p, Keys.Escape)
        Assert.Null(Aberta(Of frmPesquisa)())
        Assert.Equal("", frm.txtNumero.Text)
    End Sub
End Class
