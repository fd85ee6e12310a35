<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.MenuPrincipal = New WelroRa.NET.MenuStripEx()
        Me.MenuCadastro = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCadastroEmpresa = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuCadastroDeClientes = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCadastroDeContatos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCadastroBancos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCadastroCFOP = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDivisor1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuCadastroContasDeUsuarios = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCadastroPermissoesAcesso = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuSair = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFaturas = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFaturas_GerarFaturas = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFaturasCriarFaturaAvulsa = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFaturasCriarFaturaDeJuros = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFaturasGerarNFe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuFaturasImprimirFaturas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuFaturasBaixaManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuFaturasCancelamentoDeBaixas = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatorios = New System.Windows.Forms.ToolStripMenuItem()
        Me.FaturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatoriosFaturasEmAberto = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatoriosFaturasPagas = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatoriosFaturasCanceladas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuRelatoriosFaturasPorCompetencia = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuRelatoriosListagemDeClientes = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatoriosListagemDeContatos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRelatoriosListagemDeContasDeUsuários = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuContabilizacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContabilidadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuLancamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEstorno = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinanceiroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEsgfLancto = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEsgfEstorno = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFerramentas = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuConfiguracoes = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFerramentasConfiguracoesParametros = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFerramentasConfiguracoesInfoNfe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuTrocarUsuário = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTrocarEmpresa = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuRastreamentoDeOperacoes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuBancoDados = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCriarBackUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRestaurarBackUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuParametrosConexao = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAjuda = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAjudaVerificarAtualizacoes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuSobre = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuManutencao = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuManutencaoLimparTabelas = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuManutencaoRecriarTabelaPesquisa = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuManutencaoRecriarParametros = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.GetUpdateDat = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.labelHost = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelHostname = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelSeparador1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelDBase = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelNomeDatabase = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelSeparador3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelUsername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelSeparador2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelEmpresa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelNomeEmpresa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelSpring = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelVersao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.labelVersaoSistema = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TimerCheckUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.MenuFerramentasImportacaoClientes = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrincipal.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuPrincipal
        '
        Me.MenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCadastro, Me.MenuFaturas, Me.MenuRelatorios, Me.MenuContabilizacao, Me.MenuFerramentas, Me.MenuAjuda, Me.menuManutencao})
        Me.MenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.MenuPrincipal.Name = "MenuPrincipal"
        Me.MenuPrincipal.Size = New System.Drawing.Size(784, 24)
        Me.MenuPrincipal.TabIndex = 1
        Me.MenuPrincipal.Text = "Cadastros"
        '
        'MenuCadastro
        '
        Me.MenuCadastro.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCadastroEmpresa, Me.ToolStripSeparator12, Me.MenuCadastroDeClientes, Me.MenuCadastroDeContatos, Me.MenuCadastroBancos, Me.MenuCadastroCFOP, Me.MenuDivisor1, Me.MenuCadastroContasDeUsuarios, Me.MenuCadastroPermissoesAcesso, Me.ToolStripSeparator13, Me.MenuSair})
        Me.MenuCadastro.Name = "MenuCadastro"
        Me.MenuCadastro.Size = New System.Drawing.Size(71, 20)
        Me.MenuCadastro.Text = "&Cadastros"
        '
        'MenuCadastroEmpresa
        '
        Me.MenuCadastroEmpresa.Name = "MenuCadastroEmpresa"
        Me.MenuCadastroEmpresa.Size = New System.Drawing.Size(198, 22)
        Me.MenuCadastroEmpresa.Text = "Empresa..."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(195, 6)
        '
        'MenuCadastroDeClientes
        '
        Me.MenuCadastroDeClientes.Name = "MenuCadastroDeClientes"
        Me.MenuCadastroDeClientes.Size = New System.Drawing.Size(198, 22)
        Me.MenuCadastroDeClientes.Text = "Clientes..."
        '
        'MenuCadastroDeContatos
        '
        Me.MenuCadastroDeContatos.Name = "MenuCadastroDeContatos"
        Me.MenuCadastroDeContatos.Size = New System.Drawing.Size(198, 22)
        Me.MenuCadastroDeContatos.Text = "Contatos..."
        '
        'MenuCadastroBancos
        '
        Me.MenuCadastroBancos.Name = "MenuCadastroBancos"
        Me.MenuCadastroBancos.Size = New System.Drawing.Size(198, 22)
        Me.MenuCadastroBancos.Text = "Contas Bancárias..."
        '
        'MenuCadastroCFOP
        '
        Me.MenuCadastroCFOP.Name = "MenuCadastroCFOP"
        Me.MenuCadastroCFOP.Size = New System.Drawing.Size(198, 22)
        Me.MenuCadastroCFOP.Text = "CFOP..."
        '
        'MenuDivisor1
        '
        Me.MenuDivisor1.Name = "MenuDivisor1"
        Me.MenuDivisor1.Size = New System.Drawing.Size(195, 6)
        '
        'MenuCadastroContasDeUsuarios
        '
        Me.MenuCadastroContasDeUsuarios.Image = CType(resources.GetObject("MenuCadastroContasDeUsuarios.Image"), System.Drawing.Image)
        Me.MenuCadastroContasDeUsuarios.Name = "MenuCadastroContasDeUsuarios"
        Me.MenuCadastroContasDeUsuarios.Size = New System.Drawing.Size(198, 22)
        Me.MenuCadastroContasDeUsuarios.Text = "Contas de Usuários..."
        '
        'MenuCadastroPermissoesAcesso
        '
        Me.MenuCadastroPermissoesAcesso.Image = CType(resources.GetObject("MenuCadastroPermissoesAcesso.Image"), System.Drawing.Image)
        Me.MenuCadastroPermissoesAcesso.Name = "MenuCadastroPermissoesAcesso"
        Me.MenuCadastroPermissoesAcesso.Size = New System.Drawing.Size(198, 22)
        Me.MenuCadastroPermissoesAcesso.Text = "Permissões de Acesso..."
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(195, 6)
        '
        'MenuSair
        '
        Me.MenuSair.Image = CType(resources.GetObject("MenuSair.Image"), System.Drawing.Image)
        Me.MenuSair.Name = "MenuSair"
        Me.MenuSair.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.MenuSair.Size = New System.Drawing.Size(198, 22)
        Me.MenuSair.Text = "Sair"
        '
        'MenuFaturas
        '
        Me.MenuFaturas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFaturas_GerarFaturas, Me.MenuFaturasCriarFaturaAvulsa, Me.MenuFaturasCriarFaturaDeJuros, Me.MenuFaturasGerarNFe, Me.ToolStripSeparator1, Me.MenuFaturasImprimirFaturas, Me.ToolStripSeparator2, Me.MenuFaturasBaixaManual, Me.ToolStripSeparator3, Me.MenuFaturasCancelamentoDeBaixas})
        Me.MenuFaturas.Name = "MenuFaturas"
        Me.MenuFaturas.Size = New System.Drawing.Size(57, 20)
        Me.MenuFaturas.Text = "&Faturas"
        '
        'MenuFaturas_GerarFaturas
        '
        Me.MenuFaturas_GerarFaturas.Image = CType(resources.GetObject("MenuFaturas_GerarFaturas.Image"), System.Drawing.Image)
        Me.MenuFaturas_GerarFaturas.Name = "MenuFaturas_GerarFaturas"
        Me.MenuFaturas_GerarFaturas.Size = New System.Drawing.Size(201, 22)
        Me.MenuFaturas_GerarFaturas.Text = "Gerar Faturas..."
        '
        'MenuFaturasCriarFaturaAvulsa
        '
        Me.MenuFaturasCriarFaturaAvulsa.Name = "MenuFaturasCriarFaturaAvulsa"
        Me.MenuFaturasCriarFaturaAvulsa.Size = New System.Drawing.Size(201, 22)
        Me.MenuFaturasCriarFaturaAvulsa.Text = "Gerar Faturas Avulsa..."
        Me.MenuFaturasCriarFaturaAvulsa.Visible = False
        '
        'MenuFaturasCriarFaturaDeJuros
        '
        Me.MenuFaturasCriarFaturaDeJuros.Name = "MenuFaturasCriarFaturaDeJuros"
        Me.MenuFaturasCriarFaturaDeJuros.Size = New System.Drawing.Size(201, 22)
        Me.MenuFaturasCriarFaturaDeJuros.Text = "Gerar Faturas de Juros..."
        Me.MenuFaturasCriarFaturaDeJuros.Visible = False
        '
        'MenuFaturasGerarNFe
        '
        Me.MenuFaturasGerarNFe.Name = "MenuFaturasGerarNFe"
        Me.MenuFaturasGerarNFe.Size = New System.Drawing.Size(201, 22)
        Me.MenuFaturasGerarNFe.Text = "Gerar Arquivo da NF-e..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(198, 6)
        '
        'MenuFaturasImprimirFaturas
        '
        Me.MenuFaturasImprimirFaturas.Image = CType(resources.GetObject("MenuFaturasImprimirFaturas.Image"), System.Drawing.Image)
        Me.MenuFaturasImprimirFaturas.Name = "MenuFaturasImprimirFaturas"
        Me.MenuFaturasImprimirFaturas.Size = New System.Drawing.Size(201, 22)
        Me.MenuFaturasImprimirFaturas.Text = "Imprimir Faturas..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(198, 6)
        '
        'MenuFaturasBaixaManual
        '
        Me.MenuFaturasBaixaManual.Image = CType(resources.GetObject("MenuFaturasBaixaManual.Image"), System.Drawing.Image)
        Me.MenuFaturasBaixaManual.Name = "MenuFaturasBaixaManual"
        Me.MenuFaturasBaixaManual.Size = New System.Drawing.Size(201, 22)
        Me.MenuFaturasBaixaManual.Text = "Baixar Faturas..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(198, 6)
        '
        'MenuFaturasCancelamentoDeBaixas
        '
        Me.MenuFaturasCancelamentoDeBaixas.Image = CType(resources.GetObject("MenuFaturasCancelamentoDeBaixas.Image"), System.Drawing.Image)
        Me.MenuFaturasCancelamentoDeBaixas.Name = "MenuFaturasCancelamentoDeBaixas"
        Me.MenuFaturasCancelamentoDeBaixas.Size = New System.Drawing.Size(201, 22)
        Me.MenuFaturasCancelamentoDeBaixas.Text = "Cancelar Baixas..."
        '
        'MenuRelatorios
        '
        Me.MenuRelatorios.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FaturasToolStripMenuItem, Me.ToolStripSeparator6, Me.MenuRelatoriosListagemDeClientes, Me.MenuRelatoriosListagemDeContatos, Me.MenuRelatoriosListagemDeContasDeUsuários})
        Me.MenuRelatorios.Name = "MenuRelatorios"
        Me.MenuRelatorios.Size = New System.Drawing.Size(71, 20)
        Me.MenuRelatorios.Text = "&Relatórios"
        '
        'FaturasToolStripMenuItem
        '
        Me.FaturasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuRelatoriosFaturasEmAberto, Me.MenuRelatoriosFaturasPagas, Me.MenuRelatoriosFaturasCanceladas, Me.ToolStripSeparator8, Me.MenuRelatoriosFaturasPorCompetencia})
        Me.FaturasToolStripMenuItem.Name = "FaturasToolStripMenuItem"
        Me.FaturasToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.FaturasToolStripMenuItem.Text = "Faturas"
        '
        'MenuRelatoriosFaturasEmAberto
        '
        Me.MenuRelatoriosFaturasEmAberto.Name = "MenuRelatoriosFaturasEmAberto"
        Me.MenuRelatoriosFaturasEmAberto.Size = New System.Drawing.Size(216, 22)
        Me.MenuRelatoriosFaturasEmAberto.Text = "Faturas em Aberto..."
        '
        'MenuRelatoriosFaturasPagas
        '
        Me.MenuRelatoriosFaturasPagas.Name = "MenuRelatoriosFaturasPagas"
        Me.MenuRelatoriosFaturasPagas.Size = New System.Drawing.Size(216, 22)
        Me.MenuRelatoriosFaturasPagas.Text = "Faturas Pagas..."
        '
        'MenuRelatoriosFaturasCanceladas
        '
        Me.MenuRelatoriosFaturasCanceladas.Name = "MenuRelatoriosFaturasCanceladas"
        Me.MenuRelatoriosFaturasCanceladas.Size = New System.Drawing.Size(216, 22)
        Me.MenuRelatoriosFaturasCanceladas.Text = "Faturas Canceladas..."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(213, 6)
        '
        'MenuRelatoriosFaturasPorCompetencia
        '
        Me.MenuRelatoriosFaturasPorCompetencia.Name = "MenuRelatoriosFaturasPorCompetencia"
        Me.MenuRelatoriosFaturasPorCompetencia.Size = New System.Drawing.Size(216, 22)
        Me.MenuRelatoriosFaturasPorCompetencia.Text = "Faturas por Competência..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(248, 6)
        '
        'MenuRelatoriosListagemDeClientes
        '
        Me.MenuRelatoriosListagemDeClientes.Name = "MenuRelatoriosListagemDeClientes"
        Me.MenuRelatoriosListagemDeClientes.Size = New System.Drawing.Size(251, 22)
        Me.MenuRelatoriosListagemDeClientes.Text = "Listagem de Clientes..."
        '
        'MenuRelatoriosListagemDeContatos
        '
        Me.MenuRelatoriosListagemDeContatos.Name = "MenuRelatoriosListagemDeContatos"
        Me.MenuRelatoriosListagemDeContatos.Size = New System.Drawing.Size(251, 22)
        Me.MenuRelatoriosListagemDeContatos.Text = "Listagem de Contatos..."
        Me.MenuRelatoriosListagemDeContatos.Visible = False
        '
        'MenuRelatoriosListagemDeContasDeUsuários
        '
        Me.MenuRelatoriosListagemDeContasDeUsuários.Name = "MenuRelatoriosListagemDeContasDeUsuários"
        Me.MenuRelatoriosListagemDeContasDeUsuários.Size = New System.Drawing.Size(251, 22)
        Me.MenuRelatoriosListagemDeContasDeUsuários.Text = "Listagem de Contas de Usuários..."
        '
        'MenuContabilizacao
        '
        Me.MenuContabilizacao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContabilidadeToolStripMenuItem, Me.FinanceiroToolStripMenuItem})
        Me.MenuContabilizacao.Name = "MenuContabilizacao"
        Me.MenuContabilizacao.Size = New System.Drawing.Size(75, 20)
        Me.MenuContabilizacao.Text = "Integração"
        '
        'ContabilidadeToolStripMenuItem
        '
        Me.ContabilidadeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuLancamento, Me.MenuEstorno})
        Me.ContabilidadeToolStripMenuItem.Name = "ContabilidadeToolStripMenuItem"
        Me.ContabilidadeToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ContabilidadeToolStripMenuItem.Text = "Contabilidade"
        '
        'MenuLancamento
        '
        Me.MenuLancamento.Image = CType(resources.GetObject("MenuLancamento.Image"), System.Drawing.Image)
        Me.MenuLancamento.Name = "MenuLancamento"
        Me.MenuLancamento.Size = New System.Drawing.Size(149, 22)
        Me.MenuLancamento.Text = "Lançamento..."
        '
        'MenuEstorno
        '
        Me.MenuEstorno.Image = CType(resources.GetObject("MenuEstorno.Image"), System.Drawing.Image)
        Me.MenuEstorno.Name = "MenuEstorno"
        Me.MenuEstorno.Size = New System.Drawing.Size(149, 22)
        Me.MenuEstorno.Text = "Estorno..."
        '
        'FinanceiroToolStripMenuItem
        '
        Me.FinanceiroToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuEsgfLancto, Me.MenuEsgfEstorno})
        Me.FinanceiroToolStripMenuItem.Name = "FinanceiroToolStripMenuItem"
        Me.FinanceiroToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.FinanceiroToolStripMenuItem.Text = "Financeiro"
        '
        'MenuEsgfLancto
        '
        Me.MenuEsgfLancto.Image = CType(resources.GetObject("MenuEsgfLancto.Image"), System.Drawing.Image)
        Me.MenuEsgfLancto.Name = "MenuEsgfLancto"
        Me.MenuEsgfLancto.Size = New System.Drawing.Size(149, 22)
        Me.MenuEsgfLancto.Text = "Lançamento..."
        '
        'MenuEsgfEstorno
        '
        Me.MenuEsgfEstorno.Image = CType(resources.GetObject("MenuEsgfEstorno.Image"), System.Drawing.Image)
        Me.MenuEsgfEstorno.Name = "MenuEsgfEstorno"
        Me.MenuEsgfEstorno.Size = New System.Drawing.Size(149, 22)
        Me.MenuEsgfEstorno.Text = "Estorno..."
        '
        'MenuFerramentas
        '
        Me.MenuFerramentas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuConfiguracoes, Me.ToolStripSeparator7, Me.MenuTrocarUsuário, Me.MenuTrocarEmpresa, Me.ToolStripSeparator9, Me.MenuRastreamentoDeOperacoes, Me.ToolStripSeparator10, Me.MenuBancoDados, Me.MenuFerramentasImportacaoClientes})
        Me.MenuFerramentas.Name = "MenuFerramentas"
        Me.MenuFerramentas.Size = New System.Drawing.Size(84, 20)
        Me.MenuFerramentas.Text = "F&erramentas"
        '
        'MenuConfiguracoes
        '
        Me.MenuConfiguracoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFerramentasConfiguracoesParametros, Me.MenuFerramentasConfiguracoesInfoNfe})
        Me.MenuConfiguracoes.Image = CType(resources.GetObject("MenuConfiguracoes.Image"), System.Drawing.Image)
        Me.MenuConfiguracoes.Name = "MenuConfiguracoes"
        Me.MenuConfiguracoes.Size = New System.Drawing.Size(231, 22)
        Me.MenuConfiguracoes.Text = "Configurações..."
        '
        'MenuFerramentasConfiguracoesParametros
        '
        Me.MenuFerramentasConfiguracoesParametros.Name = "MenuFerramentasConfiguracoesParametros"
        Me.MenuFerramentasConfiguracoesParametros.Size = New System.Drawing.Size(291, 22)
        Me.MenuFerramentasConfiguracoesParametros.Text = "Parâmetros..."
        '
        'MenuFerramentasConfiguracoesInfoNfe
        '
        Me.MenuFerramentasConfiguracoesInfoNfe.Name = "MenuFerramentasConfiguracoesInfoNfe"
        Me.MenuFerramentasConfiguracoesInfoNfe.Size = New System.Drawing.Size(291, 22)
        Me.MenuFerramentasConfiguracoesInfoNfe.Text = "Informações Adicionais da NF-e (ICMS)..."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(228, 6)
        '
        'MenuTrocarUsuário
        '
        Me.MenuTrocarUsuário.Image = CType(resources.GetObject("MenuTrocarUsuário.Image"), System.Drawing.Image)
        Me.MenuTrocarUsuário.Name = "MenuTrocarUsuário"
        Me.MenuTrocarUsuário.ShortcutKeyDisplayString = ""
        Me.MenuTrocarUsuário.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.MenuTrocarUsuário.Size = New System.Drawing.Size(231, 22)
        Me.MenuTrocarUsuário.Text = "Trocar Usuário"
        '
        'MenuTrocarEmpresa
        '
        Me.MenuTrocarEmpresa.Image = CType(resources.GetObject("MenuTrocarEmpresa.Image"), System.Drawing.Image)
        Me.MenuTrocarEmpresa.Name = "MenuTrocarEmpresa"
        Me.MenuTrocarEmpresa.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.MenuTrocarEmpresa.Size = New System.Drawing.Size(231, 22)
        Me.MenuTrocarEmpresa.Text = "Trocar Empresa"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(228, 6)
        Me.ToolStripSeparator9.Visible = False
        '
        'MenuRastreamentoDeOperacoes
        '
        Me.MenuRastreamentoDeOperacoes.Enabled = False
        Me.MenuRastreamentoDeOperacoes.Image = CType(resources.GetObject("MenuRastreamentoDeOperacoes.Image"), System.Drawing.Image)
        Me.MenuRastreamentoDeOperacoes.Name = "MenuRastreamentoDeOperacoes"
        Me.MenuRastreamentoDeOperacoes.Size = New System.Drawing.Size(231, 22)
        Me.MenuRastreamentoDeOperacoes.Text = "Rastreamento de Operações..."
        Me.MenuRastreamentoDeOperacoes.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(228, 6)
        '
        'MenuBancoDados
        '
        Me.MenuBancoDados.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCriarBackUp, Me.MenuRestaurarBackUp, Me.ToolStripSeparator11, Me.MenuParametrosConexao})
        Me.MenuBancoDados.Image = CType(resources.GetObject("MenuBancoDados.Image"), System.Drawing.Image)
        Me.MenuBancoDados.Name = "MenuBancoDados"
        Me.MenuBancoDados.Size = New System.Drawing.Size(231, 22)
        Me.MenuBancoDados.Text = "Banco de Dados"
        '
        'MenuCriarBackUp
        '
        Me.MenuCriarBackUp.Image = CType(resources.GetObject("MenuCriarBackUp.Image"), System.Drawing.Image)
        Me.MenuCriarBackUp.Name = "MenuCriarBackUp"
        Me.MenuCriarBackUp.Size = New System.Drawing.Size(208, 22)
        Me.MenuCriarBackUp.Text = "Criar Back-Up..."
        '
        'MenuRestaurarBackUp
        '
        Me.MenuRestaurarBackUp.Image = CType(resources.GetObject("MenuRestaurarBackUp.Image"), System.Drawing.Image)
        Me.MenuRestaurarBackUp.Name = "MenuRestaurarBackUp"
        Me.MenuRestaurarBackUp.Size = New System.Drawing.Size(208, 22)
        Me.MenuRestaurarBackUp.Text = "Restaurar Back-Up..."
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(205, 6)
        '
        'MenuParametrosConexao
        '
        Me.MenuParametrosConexao.Image = CType(resources.GetObject("MenuParametrosConexao.Image"), System.Drawing.Image)
        Me.MenuParametrosConexao.Name = "MenuParametrosConexao"
        Me.MenuParametrosConexao.Size = New System.Drawing.Size(208, 22)
        Me.MenuParametrosConexao.Text = "Parâmetros de Conexão..."
        '
        'MenuAjuda
        '
        Me.MenuAjuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAjudaVerificarAtualizacoes, Me.ToolStripSeparator4, Me.MenuSobre})
        Me.MenuAjuda.Name = "MenuAjuda"
        Me.MenuAjuda.Size = New System.Drawing.Size(50, 20)
        Me.MenuAjuda.Text = "&Ajuda"
        '
        'MenuAjudaVerificarAtualizacoes
        '
        Me.MenuAjudaVerificarAtualizacoes.Image = CType(resources.GetObject("MenuAjudaVerificarAtualizacoes.Image"), System.Drawing.Image)
        Me.MenuAjudaVerificarAtualizacoes.Name = "MenuAjudaVerificarAtualizacoes"
        Me.MenuAjudaVerificarAtualizacoes.Size = New System.Drawing.Size(192, 22)
        Me.MenuAjudaVerificarAtualizacoes.Text = "Verificar atualizações..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(189, 6)
        '
        'MenuSobre
        '
        Me.MenuSobre.Image = CType(resources.GetObject("MenuSobre.Image"), System.Drawing.Image)
        Me.MenuSobre.Name = "MenuSobre"
        Me.MenuSobre.Size = New System.Drawing.Size(192, 22)
        Me.MenuSobre.Text = "Sobre o Fat-G .NET"
        '
        'menuManutencao
        '
        Me.menuManutencao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuManutencaoLimparTabelas, Me.MenuManutencaoRecriarTabelaPesquisa, Me.MenuManutencaoRecriarParametros, Me.ToolStripSeparator5, Me.GetUpdateDat})
        Me.menuManutencao.Name = "menuManutencao"
        Me.menuManutencao.Size = New System.Drawing.Size(102, 20)
        Me.menuManutencao.Text = "MANUTENÇÃO"
        '
        'MenuManutencaoLimparTabelas
        '
        Me.MenuManutencaoLimparTabelas.Name = "MenuManutencaoLimparTabelas"
        Me.MenuManutencaoLimparTabelas.Size = New System.Drawing.Size(299, 22)
        Me.MenuManutencaoLimparTabelas.Text = "Limpar tabelas do banco de dados..."
        '
        'MenuManutencaoRecriarTabelaPesquisa
        '
        Me.MenuManutencaoRecriarTabelaPesquisa.Name = "MenuManutencaoRecriarTabelaPesquisa"
        Me.MenuManutencaoRecriarTabelaPesquisa.Size = New System.Drawing.Size(299, 22)
        Me.MenuManutencaoRecriarTabelaPesquisa.Text = "Recriar tabela `pesquisa`"
        '
        'MenuManutencaoRecriarParametros
        '
        Me.MenuManutencaoRecriarParametros.Name = "MenuManutencaoRecriarParametros"
        Me.MenuManutencaoRecriarParametros.Size = New System.Drawing.Size(299, 22)
        Me.MenuManutencaoRecriarParametros.Text = "Recriar parâmetros de configuração"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(296, 6)
        '
        'GetUpdateDat
        '
        Me.GetUpdateDat.Name = "GetUpdateDat"
        Me.GetUpdateDat.Size = New System.Drawing.Size(299, 22)
        Me.GetUpdateDat.Text = "Gerar `update.dat` na pasta do executável..."
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.StatusStrip1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(784, 538)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.labelHost, Me.labelHostname, Me.labelSeparador1, Me.labelDBase, Me.labelNomeDatabase, Me.labelSeparador3, Me.labelUsuario, Me.labelUsername, Me.labelSeparador2, Me.labelEmpresa, Me.labelNomeEmpresa, Me.labelSpring, Me.labelVersao, Me.labelVersaoSistema})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 516)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'labelHost
        '
        Me.labelHost.Name = "labelHost"
        Me.labelHost.Size = New System.Drawing.Size(94, 17)
        Me.labelHost.Text = "Servidor MySQL:"
        '
        'labelHostname
        '
        Me.labelHostname.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelHostname.Name = "labelHostname"
        Me.labelHostname.Size = New System.Drawing.Size(12, 17)
        Me.labelHostname.Text = "-"
        '
        'labelSeparador1
        '
        Me.labelSeparador1.Name = "labelSeparador1"
        Me.labelSeparador1.Size = New System.Drawing.Size(22, 17)
        Me.labelSeparador1.Text = "     "
        '
        'labelDBase
        '
        Me.labelDBase.Name = "labelDBase"
        Me.labelDBase.Size = New System.Drawing.Size(95, 17)
        Me.labelDBase.Text = "Banco de Dados:"
        '
        'labelNomeDatabase
        '
        Me.labelNomeDatabase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelNomeDatabase.Name = "labelNomeDatabase"
        Me.labelNomeDatabase.Size = New System.Drawing.Size(12, 17)
        Me.labelNomeDatabase.Text = "-"
        '
        'labelSeparador3
        '
        Me.labelSeparador3.Name = "labelSeparador3"
        Me.labelSeparador3.Size = New System.Drawing.Size(22, 17)
        Me.labelSeparador3.Text = "     "
        '
        'labelUsuario
        '
        Me.labelUsuario.Name = "labelUsuario"
        Me.labelUsuario.Size = New System.Drawing.Size(50, 17)
        Me.labelUsuario.Text = "Usuário:"
        '
        'labelUsername
        '
        Me.labelUsername.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelUsername.Name = "labelUsername"
        Me.labelUsername.Size = New System.Drawing.Size(12, 17)
        Me.labelUsername.Text = "-"
        '
        'labelSeparador2
        '
        Me.labelSeparador2.Name = "labelSeparador2"
        Me.labelSeparador2.Size = New System.Drawing.Size(22, 17)
        Me.labelSeparador2.Text = "     "
        '
        'labelEmpresa
        '
        Me.labelEmpresa.Name = "labelEmpresa"
        Me.labelEmpresa.Size = New System.Drawing.Size(55, 17)
        Me.labelEmpresa.Text = "Empresa:"
        '
        'labelNomeEmpresa
        '
        Me.labelNomeEmpresa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelNomeEmpresa.Name = "labelNomeEmpresa"
        Me.labelNomeEmpresa.Size = New System.Drawing.Size(12, 17)
        Me.labelNomeEmpresa.Text = "-"
        '
        'labelSpring
        '
        Me.labelSpring.BackColor = System.Drawing.Color.Transparent
        Me.labelSpring.Name = "labelSpring"
        Me.labelSpring.Size = New System.Drawing.Size(305, 17)
        Me.labelSpring.Spring = True
        '
        'labelVersao
        '
        Me.labelVersao.BackColor = System.Drawing.Color.Transparent
        Me.labelVersao.Name = "labelVersao"
        Me.labelVersao.Size = New System.Drawing.Size(44, 17)
        Me.labelVersao.Text = "Versão:"
        '
        'labelVersaoSistema
        '
        Me.labelVersaoSistema.BackColor = System.Drawing.Color.Transparent
        Me.labelVersaoSistema.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelVersaoSistema.Name = "labelVersaoSistema"
        Me.labelVersaoSistema.Size = New System.Drawing.Size(12, 17)
        Me.labelVersaoSistema.Text = "-"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 320.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 368.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox1, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox3, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox2, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 240.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(784, 516)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(426, 391)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(348, 115)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.PictureBox3, 3)
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(784, 276)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 6
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Location = New System.Drawing.Point(0, 276)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(320, 240)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'TimerCheckUpdate
        '
        Me.TimerCheckUpdate.Enabled = True
        Me.TimerCheckUpdate.Interval = 1000
        '
        'MenuFerramentasImportacaoClientes
        '
        Me.MenuFerramentasImportacaoClientes.Name = "MenuFerramentasImportacaoClientes"
        Me.MenuFerramentasImportacaoClientes.Size = New System.Drawing.Size(231, 22)
        Me.MenuFerramentasImportacaoClientes.Text = "Importação de Clientes..."
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuPrincipal)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuPrincipal
        Me.Name = "frmPrincipal"
        Me.Text = "Fat-G .NET"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuPrincipal.ResumeLayout(False)
        Me.MenuPrincipal.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuPrincipal As MenuStripEx
    Friend WithEvents MenuCadastro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCadastroContasDeUsuarios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDivisor1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSair As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCadastroDeClientes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCadastroDeContatos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFaturas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFaturas_GerarFaturas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFaturasCriarFaturaAvulsa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFaturasCriarFaturaDeJuros As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuFaturasImprimirFaturas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuFaturasBaixaManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuFaturasCancelamentoDeBaixas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRelatorios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FaturasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRelatoriosFaturasEmAberto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRelatoriosFaturasPagas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRelatoriosFaturasCanceladas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuRelatoriosListagemDeContasDeUsuários As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRelatoriosListagemDeClientes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRelatoriosListagemDeContatos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuContabilizacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFerramentas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuConfiguracoes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTrocarUsuário As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTrocarEmpresa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuRastreamentoDeOperacoes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAjuda As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSobre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCadastroBancos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFaturasGerarNFe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuRelatoriosFaturasPorCompetencia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuBancoDados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCriarBackUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRestaurarBackUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuParametrosConexao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCadastroEmpresa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuManutencao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuManutencaoLimparTabelas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCadastroCFOP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCadastroPermissoesAcesso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuManutencaoRecriarTabelaPesquisa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFerramentasConfiguracoesParametros As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFerramentasConfiguracoesInfoNfe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContabilidadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinanceiroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLancamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEstorno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEsgfLancto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEsgfEstorno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuManutencaoRecriarParametros As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents labelHost As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelHostname As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelSeparador1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelUsuario As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelUsername As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelSeparador2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelEmpresa As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelNomeEmpresa As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelSeparador3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelDBase As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelNomeDatabase As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents labelSpring As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelVersao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelVersaoSistema As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TimerCheckUpdate As System.Windows.Forms.Timer
    Friend WithEvents MenuAjudaVerificarAtualizacoes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GetUpdateDat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuFerramentasImportacaoClientes As System.Windows.Forms.ToolStripMenuItem

End Class
