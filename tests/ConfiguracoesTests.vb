' Testes de Ferramentas > Configurações, MANUTENÇÃO, Ajuda > Sobre e Trocar Empresa, pelo menu principal.
' Sair chama End, que encerraria o processo dos testes: não é testado.
Public Class ConfiguracoesTests

    ' Espera (até 5 s) a condição, deixando a tela processar os eventos (timers)
    Private Shared Sub Esperar(ByVal condicao As Func(Of Boolean))
        ' The deadline is five seconds from the start. The condition is asserted again after the
        ' loop, so a timeout fails the test instead of returning quietly.
        Dim limite = Now.AddSeconds(5)
        While Not condicao() And Now < limite
            ' DoEvents lets the form's timers run while waiting.
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
        Assert.True(condicao())
    End Sub

    <Fact>
    Public Sub ParametrosFiltraIncluiAlteraERemove()
        Entrar().MenuFerramentasConfiguracoesParametros.PerformClick()
        Dim frm = Aberta(Of frmConfiguracoes)()
        frm.txtLocalizar.Text = "impostos.percentual"
        ' Filtering by the typed text is not immediate, so the test waits until the list holds
        ' five items.
        Esperar(Function() frm.lvParametros.Items.Count = 5)
        frm.btAdicionar.PerformClick()
        ' While the edit window is open, the main form is disabled. Saving enables it again.
        Assert.False(frm.Enabled)
        Dim edit = Aberta(Of frmConfiguracoesEdit)()
        edit.txtParametro.Text = "impostos.percentual.teste"
        edit.txtValor.Text = "2,5"
        edit.btSalvar.PerformClick()
        Assert.True(frm.Enabled)
        ' The new parameter makes the filtered list grow from five items to six.
        Assert.Equal(6, frm.lvParametros.Items.Count)
        frm.lvParametros.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "impostos.percentual.teste").Selected = True
        ' Enter on the selected item opens the editor for that parameter, with its name read-only.
        CadastrosTests.Tecla(frm.lvParametros, Keys.Enter)
        edit = Aberta(Of frmConfiguracoesEdit)()
        Assert.True(edit.txtParametro.ReadOnly)
        Assert.Equal("2,5", edit.txtValor.Text)
        edit.txtValor.Text = "3"
        edit.btSalvar.PerformClick()
        ' Saving the edit writes the new value to the parameter.
        Assert.Equal("3", getConfig("impostos.percentual.teste"))
        frm.lvParametros.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "impostos.percentual.teste").Selected = True
        frm.btRemover.PerformClick()
        ' After removal, getConfig gives an empty string for the parameter.
        Assert.Equal("", getConfig("impostos.percentual.teste"))
        Assert.Equal(5, frm.lvParametros.Items.Count)
    End Sub

    <Fact>
    Public Sub ParametroNovoSemNomeOuJaExistenteERecusado()
        Entrar().MenuFerramentasConfiguracoesParametros.PerformClick()
        Dim frm = Aberta(Of frmConfiguracoes)()
        frm.btAdicionar.PerformClick()
        Dim edit = Aberta(Of frmConfiguracoesEdit)()
        edit.txtValor.Text = "9"
        edit.btSalvar.PerformClick()
        ' A save with no parameter name is refused.
        Assert.Contains("Por favor, digite o nome do parâmetro!", Mensagens)
        edit.txtParametro.Text = "parcela.vencimento"
        edit.btSalvar.PerformClick()
        ' An existing name is refused, and the stored value stays "2".
        Assert.Contains("O parâmetro `parcela.vencimento` já existe!", Mensagens)
        Assert.Equal("2", getConfig("parcela.vencimento"))
        ' Escape closes the editor without saving and enables the main form again.
        CadastrosTests.Tecla(edit, Keys.Escape)
        Assert.Null(Aberta(Of frmConfiguracoesEdit)())
        Assert.True(frm.Enabled)
    End Sub

    <Fact>
    Public Sub InformacoesAdicionaisIcmsGravaOsTextosPorEstado()
        Entrar().MenuFerramentasConfiguracoesInfoNfe.PerformClick()
        Dim frm = Aberta(Of frmCadastroInfoIcmsNfe)()
        Assert.StartsWith("ICMS não destacado", frm.txtDentroEstado.Text)
        frm.txtForaEstado.Text = "Não incide"
        ' The per-state texts are stored under keys ending in the state's lowercase abbreviation.
        frm.cmbEstados.SelectedItem = "São Paulo (SP)"
        frm.txtConsumidorFinal.Text = "Consumidor SP"
        frm.txtComercializador.Text = "Comercializador SP"
        frm.btSalvar.PerformClick()
        Assert.Equal("Não incide", getConfig("nfe.infoAdicionais.icms.naoIncidencia.foraEstado"))
        Assert.Equal("Consumidor SP", getConfig("nfe.infoAdicionais.icms.consumidorFinal.sp"))
        Assert.Equal("Comercializador SP", getConfig("nfe.infoAdicionais.icms.comercializador.sp"))
        frm.cmbEstados.SelectedItem = "Goiás (GO)"
        ' Another state loads its own empty text.
        Assert.Equal("", frm.txtConsumidorFinal.Text)
        frm.cmbEstados.SelectedItem = "São Paulo (SP)"
        Assert.Equal("Comercializador SP", frm.txtComercializador.Text)
    End Sub

    <Fact>
    Public Sub ManutencaoLimpaSomenteAsTabelasMarcadas()
        Dim principal = Entrar()
        modDatabase.Executar("INSERT INTO `bancos` (`id`, `nome`) VALUES ('001', 'Banco Um')", True)
        ' The action is queued before the click, because the maintenance window opens modally.
        ' Ambiente runs the action inside it and answers the message boxes it raises.
        AoAbrir(Sub(f)
                    Dim m = CType(f, frmManutencaoLimparTabelas)
                    m.chkSelTodas.Checked = False
                    m.chkSelTodasPrincipal.Checked = False
                    ' Only bancos is left checked, so only that table may be emptied.
                    m.listTabelas.SetItemChecked(m.listTabelas.Items.IndexOf("bancos"), True)
                    m.chkExcluir.Checked = True
                    m.btExecutar.PerformClick()
                    m.btFechar.PerformClick()
                End Sub)
        principal.MenuManutencaoLimparTabelas.PerformClick()
        Assert.Contains("Manutenção concluída!", Mensagens)
        Assert.Equal(0L, CadastrosTests.Valor("SELECT COUNT(*) FROM `bancos`"))
        ' The other tables keep their rows: cfop its 20 and usuarios its one.
        Assert.Equal(20L, CadastrosTests.Valor("SELECT COUNT(*) FROM `cfop`"))
        Assert.Equal(1L, CadastrosTests.Valor("SELECT COUNT(*) FROM `fatg3`.`usuarios`"))
        ' The wait window frmAguarde must be closed when the work ends.
        Assert.Null(Aberta(Of frmAguarde)())
    End Sub

    <Fact>
    Public Sub ManutencaoRecriaATabelaPesquisa()
        Dim principal = Entrar()
        ' The table is emptied so that the count below can only come from the rebuild.
        modDatabase.Executar("DELETE FROM `pesquisa`", True)
        principal.MenuManutencaoRecriarTabelaPesquisa.PerformClick()
        Assert.Contains("Concluído!", Mensagens)
        Assert.Equal(37L, CadastrosTests.Valor("SELECT COUNT(*) FROM `pesquisa`"))
        Assert.Null(Aberta(Of frmAguarde)())
    End Sub

    <Fact>
    Public Sub ManutencaoRecriaParametroFaltanteComValorPadrao()
        Dim principal = Entrar()
        modDatabase.Executar("DELETE FROM `configuracao` WHERE `parametro` = 'parcela.vencimento'", True)
        principal.MenuManutencaoRecriarParametros.PerformClick()
        ' The message only has to start with "Concluído!", since more text may follow.
        Assert.Contains(Mensagens, Function(m) m.StartsWith("Concluído!"))
        Assert.Equal("2", getConfig("parcela.vencimento"))
        Assert.Null(Aberta(Of frmAguarde)())
    End Sub

    <Fact>
    Public Sub SobreAbreEFechaDevolvendoAJanelaPrincipal()
        Dim principal = Entrar()
        Dim tela As String = ""
        ' The About window opens modally. The queued action records its type and closes it, after
        ' which the main form must be enabled again.
        AoAbrir(Sub(f)
                    tela = f.GetType().Name
                    f.Close()
                End Sub)
        principal.MenuSobre.PerformClick()
        Assert.Equal("frmSplashScreen", tela)
        Assert.True(principal.Enabled)
    End Sub

    <Fact>
    Public Sub TrocarEmpresaVoltaAoLoginComOUsuarioEEntraDeNovo()
        Entrar().MenuTrocarEmpresa.PerformClick()
        Dim login = Aberta(Of frmLogin)()
        Assert.Null(Aberta(Of frmPrincipal)())
        ' Changing company keeps the logged user: the login field is filled with admin and locked.
        Assert.False(login.txtUsuario.Enabled)
        Assert.Equal("admin", login.txtUsuario.Text)
        login.btOk.PerformClick()
        Assert.NotNull(Aberta(Of frmPrincipal)())
        ' Logging in again selects the demo company's database.
        Assert.Equal("fatg3_demo", strBancoDados)
    End Sub
End Class
