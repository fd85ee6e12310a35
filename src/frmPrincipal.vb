' Main window of the billing application. On load it reads the company row to fill the title, logo
' and status labels, applies the user's menu-permission profile, hides menus by configuration and
' login, starts the update checks and applies a schema change. Most menu handlers open a default
' form instance owned by this window and fall back to focusing it if Show throws; a few create a
' new instance on every click. Update checking runs in the background: the load or the Help menu
' resets the shared flag strAtualizacaoDisponivel and enables TimerCheckUpdate, whose ticks poll
' that flag until it reads S or N.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports ADODB


Public Class frmPrincipal
    Public CommandLine As String

    ''Pontos de menu em "Cadastros":
    Private Sub MenuCadastroContasDeUsuario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastroContasDeUsuarios.Click
        ' Show is called on the default form instance with this window as owner. If it throws, the
        ' same instance is focused instead, so repeated clicks reuse one window rather than
        ' opening copies. Most menu handlers below repeat this open-or-focus pattern.
        Try
            ''Abrindo o formulário de cadastro de usuários.
            frmCadastroUsuarios.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmCadastroUsuarios.Focus()
        End Try

    End Sub

    ''' <summary>
    ''' Same open-or-focus pattern, on the default instance of the client form.
    ''' </summary>
    Private Sub MenuCadastroDeClientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastroDeClientes.Click
        Try
            ''Abrindo o formulário de cadastro de consumidores.
            frmCadastroClientes.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmCadastroClientes.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the contacts form; the owner argument keeps it above this main window.
    ''' </summary>
    Private Sub MenuCadastroDeContatos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastroDeContatos.Click
        Try
            ''Abrindo o formulário de cadastro de contatos dos clientes.
            frmCadastroContatos.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmCadastroContatos.Focus()
        End Try

    End Sub

    ''' <summary>
    ''' The log entry is written before End, because End halts execution immediately and nothing
    ''' after it runs.
    ''' </summary>
    Private Sub MenuSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSair.Click
        ''Grava log.
        GravaRastreamento("Saiu do sistema.")

        ''Fechando o sistema.
        End
    End Sub

    ''' <summary>
    ''' Logs the exit whenever this window closes, including the Me.Close calls used when switching
    ''' user or company. A user switch therefore also records an exit.
    ''' </summary>
    Private Sub frmPrincipal_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ''Grava log.
        GravaRastreamento("Saiu do sistema.")
    End Sub

    ''' <summary>
    ''' Invoice generation uses the same open-or-focus pattern on its default instance.
    ''' </summary>
    Private Sub MenuFaturas_GerarFaturas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFaturas_GerarFaturas.Click
        Try
            ''Abrindo o formulário de geração de faturas.
            frmCadastroFaturas.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmCadastroFaturas.Focus()
        End Try
    End Sub

    Private Sub MenuFaturasImprimirFaturas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFaturasImprimirFaturas.Click
        Try
            ''Abrindo o formulário de impressão de faturas geradas.
            frmImpressaoFaturas.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmImpressaoFaturas.Focus()
        End Try
    End Sub

    Private Sub MenuFaturasBaixaManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFaturasBaixaManual.Click
        Try
            ''Abrindo o formulário de baixa de faturas manual.
            frmBaixarFatura.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmBaixarFatura.Focus()
        End Try
    End Sub

    Private Sub MenuFaturasCancelamentoDeBaixas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFaturasCancelamentoDeBaixas.Click
        Try
            ''Abrindo o formulário de cancelamento de baixa manual de faturas.
            frmCancelarBaixas.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmCancelarBaixas.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Same open-or-focus pattern as the other menu entries, without the explanatory comments.
    ''' </summary>
    Private Sub MenuCadastroBancos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastroBancos.Click
        Try
            frmCadastroBancos.Show(Me)
        Catch ex As Exception
            frmCadastroBancos.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' NF-e export form, opened or focused through its default instance.
    ''' </summary>
    Private Sub MenuFaturasGerarNFe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFaturasGerarNFe.Click
        Try
            frmExportarNFe.Show(Me)
        Catch ex As Exception
            frmExportarNFe.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Report filter forms under Relatórios all use the same open-or-focus pattern.
    ''' </summary>
    Private Sub MenuRelatoriosFaturasEmAberto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRelatoriosFaturasEmAberto.Click
        Try
            frmListagemFaturasEmAberto.Show(Me)
        Catch ex As Exception
            frmListagemFaturasEmAberto.Focus()
        End Try
    End Sub

    Private Sub MenuRelatoriosFaturasPagas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRelatoriosFaturasPagas.Click
        Try
            frmListagemFaturasPagas.Show(Me)
        Catch ex As Exception
            frmListagemFaturasPagas.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' The wait form is shown with no owner and disposed only after imprimirListagemClientes
    ''' returns. Because that method queries the data and loads the report synchronously, the wait
    ''' form stays up for the query and the report load.
    ''' </summary>
    Private Sub MenuRelatoriosListagemDeClientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRelatoriosListagemDeClientes.Click
        frmAguarde.Show()
        imprimirListagemClientes()
        frmAguarde.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the client listing from the clientes table and opens it in a new report viewer. If
    ''' the query fails or returns no rows, it ends with no message and no viewer.
    ''' </summary>
    Private Sub imprimirListagemClientes()
        Dim rpt As ReportDocument
        Dim rsDados As Recordset
        Dim sql As String = ""

        rsDados = New Recordset
        rpt = New ReportDocument

        ' Only nome and cnpj are selected, sorted by nome, and the resulting recordset becomes the
        ' report's main data source.
        sql = "SELECT `nome`, `cnpj` "
        sql &= "FROM `clientes` "
        sql &= "ORDER BY `nome` "

        ' Both checks must pass before the .rpt file is touched, so an empty table produces no
        ' report at all.
        If Consultar(sql, rsDados) Then
            If rsDados.RecordCount > 0 Then
                ''Páginas.
                ''---------------------------------------------------------------
                Try
                    ' The .rpt file is expected in the application's own directory. A load failure
                    ' shows a message and returns before any viewer is created.
                    rpt.Load(My.Application.Info.DirectoryPath & "\replistagemClientes.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo .RPT!", MsgBoxStyle.Critical)
                    Return
                End Try
                rpt.SetDataSource(rsDados)

                ' The header subreport named repCabecPadrao.rpt gets its own data source, built by
                ' getCabecalhoRelatorio from the report title. Setting the main source above does
                ' not feed subreports.
                rpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Listagem de Clientes"))

                ''Instanciando o relatório de CR.
                ''---------------------------------------------------------------
                Dim frmRel As New frmRelatorio
                ' A new frmRelatorio is created on each call, so several listings can be open at
                ' once. It receives the prepared ReportDocument through its cryRpt field before it
                ' is shown.
                frmRel.Text = "Listagem de Clientes"
                frmRel.cryRpt = rpt
                frmRel.Show(Me)
            End If
        End If
    End Sub

    Private Sub MenuRelatoriosListagemDeContasDeUsuários_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRelatoriosListagemDeContasDeUsuários.Click
        Try
            ' User-account listing form, opened or focused like the other report forms.
            frmListagemUsuario.Show(Me)
        Catch ex As Exception
            frmListagemUsuario.Focus()
        End Try
    End Sub

    Private Sub frmPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the current row of the recordset is read, which is the first row of empresa, so
        ' intIdEmpresa, the title and the labels all come from it.
        Dim sql As String = "SELECT `id_empresa`, `nome`, `cnpj`, `logotipo` FROM `empresa` "
        Dim rs As Recordset
        Dim imgBuff() As Byte
        Dim strCheckUpdate As String
        Dim strCheckUpdateInternet As String

        ''Obtendo informações da empresa.
        rs = New Recordset
        ' If the query fails, the title, logo and company labels keep their designer values. The
        ' version label, menu setup, update checks and UpdateDatabase still run.
        If Consultar(sql, rs) Then
            ''Empresa.
            intIdEmpresa = rs.Fields("id_empresa").Value

            ''Logo da empresa.
            If Not IsDBNull(rs.Fields("logotipo").Value) Then
                ' logotipo holds the image bytes. The MemoryStream is not disposed, because
                ' Image.FromStream needs its stream to stay open for as long as the image is used.
                imgBuff = rs.Fields("logotipo").Value
                Dim mstream As New System.IO.MemoryStream(imgBuff)
                PictureBox2.Image = Image.FromStream(mstream)
            End If

            ''Título da janela.
            Me.Text = "Sistema de Faturamento para Geradoras de Energia Elétrica - " & rs.Fields("nome").Value & " - " & rs.Fields("cnpj").Value

            ''Informações do sistema.
            labelHostname.Text = mySqlHostName
            ' mySqlHostName, strBancoDados and usuario are shared state read here for display,
            ' alongside the company name from the query.
            labelNomeDatabase.Text = strBancoDados

            labelUsername.Text = usuario.nome
            labelNomeEmpresa.Text = rs.Fields("nome").Value

            ' The recordset is closed only on the success path; on failure it was never used for
            ' reading.
            rs.Close()
        End If

        ''Mostrando a versão do sistema e do servidor.
        labelVersaoSistema.Text = "v" & Application.ProductVersion

        ''Carregando os menus que podem ser usados.
        If usuario.perfil_menus > 0 Then
            ' A perfil_menus value of zero or less means no permission profile, so every menu
            ' keeps its designer state.
            confMenus()
        End If

        ''Se a integração com o financeiro estiver desativada, deve-se ocultar o menu.
        If getConfig("integracao.financeiro.ativa") = "N" Then
            ' Only the exact value N hides the financial menu. An empty or missing parameter
            ' leaves it visible.
            FinanceiroToolStripMenuItem.Enabled = False
            FinanceiroToolStripMenuItem.Visible = False
        End If

        ''Permitindo o acesso aos menus de MANUTENÇÃO.
        If usuario.login = "admin" Then
            ' This runs after confMenus and sets both Enabled and Visible, so for the maintenance
            ' menu the login check overrides whatever the permission profile set. Only the login
            ' "admin" gets it.
            menuManutencao.Enabled = True
            menuManutencao.Visible = True
        Else
            menuManutencao.Enabled = False
            menuManutencao.Visible = False
        End If

        ''Verificação da presença de atualização.
        ''==================================================================

        ''1. Rede Local.
        ''----------------------------------------------------------------------
        strCheckUpdate = ""
        strCheckUpdateInternet = ""
        ' An empty value is treated as never configured. The default S is written back through
        ' setConfig so the parameter exists on later starts, and the check runs now. Example: on a
        ' fresh database getConfig returns "", setConfig stores S, and CheckUpdate runs.
        strCheckUpdate = getConfig("autoUpdate.rede.checarAoIniciar")
        If strCheckUpdate = "" Then
            setConfig("autoUpdate.rede.checarAoIniciar", "S", "Indica se o sistema deve verificar atualizações na rede ao iniciar.")
            strCheckUpdate = "S"
        End If
        ' Any stored value other than S, such as N, skips the network check.
        If strCheckUpdate = "S" Then
            CheckUpdate()
        End If

        ''2. Internet.
        ''----------------------------------------------------------------------
        strCheckUpdateInternet = getConfig("autoUpdate.internet.checarAoIniciar")
        ' Same defaulting rule as the network parameter: empty means not yet created, so S is
        ' stored and used.
        If strCheckUpdateInternet = "" Then
            setConfig("autoUpdate.internet.checarAoIniciar", "S", "Indica se o sistema deve verificar atualizações na Internet ao iniciar.")
            strCheckUpdateInternet = "S"
        End If
        If strCheckUpdateInternet = "S" Then
            ' The internet check is skipped while a debugger is attached, so debugging sessions
            ' never start the timer or the checker.
            If Not System.Diagnostics.Debugger.IsAttached Then

                ' The flag must be reset before the timer starts; otherwise a stale S or N from an
                ' earlier check would be acted on at the first tick.
                strAtualizacaoDisponivel = ""
                TimerCheckUpdate.Enabled = True  ''Iniciar timer de verificação de atualização.
                ' True marks this as the automatic check at startup, so the tick handler stays
                ' silent when the answer is N.
                bolVerificacaoInicial = True
                IniciaVerificacao()
            End If

        End If

        ''Inicialização de variáveis (devido a mudanças no sistema).
        UpdateDatabase()
    End Sub

    ''' <summary>
    ''' Reads the permission rows of the user's menu profile in id_detalhe order and applies each
    ''' one to the whole menu tree. If two rows name the same item, the later row wins because it is
    ''' applied last.
    ''' </summary>
    Private Sub confMenus()

        Dim rsMenus As Recordset
        Dim sql() As String

        rsMenus = New Recordset

        ' The query is built by joining these pieces. strPrefixoTabelas qualifies the table with
        ' its database name, and the profile id is inserted as text.
        sql = {"SELECT * FROM `",
               strPrefixoTabelas,
               "`.`permissao_menu_det` WHERE `id_permissao` = ",
               CStr(usuario.perfil_menus),
               " ORDER BY `id_detalhe` "}

        If Consultar(Join(sql, ""), rsMenus) Then

            While Not rsMenus.EOF
                ' Each row gives a menu item Name and its habilitado value. The value is converted
                ' to Boolean when passed to setMenuEnabled.
                Me.setMenuEnabled(Me.MenuPrincipal, rsMenus.Fields("name").Value, rsMenus.Fields("habilitado").Value)
                rsMenus.MoveNext()
            End While
        End If

    End Sub

    ''' <summary>
    ''' Compares each top-level item's Name with pMenuOptionName and then recurses into its
    ''' drop-down items. A match sets Enabled and Visible together, so a disabled item is also
    ''' hidden. Every item with that name at any depth is changed, not just the first one found.
    ''' </summary>
    Sub setMenuEnabled(ByRef pMenu As ToolStrip, _
                       ByVal pMenuOptionName As String, _
                       ByVal pEnabled As Boolean)
        Dim menuOption As ToolStripMenuItem


        ' The loop variable is typed ToolStripMenuItem, so each top-level item of the strip is
        ' cast to that type as it is visited.
        For Each menuOption In pMenu.Items

            If menuOption.Name = pMenuOptionName Then
                menuOption.Enabled = pEnabled
                menuOption.Visible = pEnabled
            End If
            ' The recursion runs whether or not the top item matched, because the name may belong
            ' to an item nested deeper.
            Call setChildNodes(menuOption, pMenuOptionName, pEnabled)

        Next


    End Sub

    ''' <summary>
    ''' Recursive walk over one item's drop-down children, with the same name match as
    ''' setMenuEnabled. A leaf has an empty DropDownItems collection, which ends the recursion.
    ''' </summary>
    Private Sub setChildNodes(ByVal pDropDownItem As ToolStripDropDownItem, _
                              ByVal pMenuOptionName As String, _
                              ByVal pEnabled As Boolean)

        ' Typed as Object so Name, Enabled, Visible and the recursive call are late-bound across
        ' the different item types in a drop-down.
        Dim currItem As Object

        For Each currItem In pDropDownItem.DropDownItems

            ' Separators are skipped: they are never matched by name and are not descended into.
            If TypeOf currItem Is ToolStripSeparator Then

            Else
                If currItem.Name = pMenuOptionName Then
                    currItem.Enabled = pEnabled
                    currItem.Visible = pEnabled
                End If
                ' A late-bound call: currItem is converted to ToolStripDropDownItem when passed,
                ' which holds for menu items. Descent continues even after a match, so nested
                ' items with the same name are also updated.
                Call setChildNodes(currItem, pMenuOptionName, pEnabled)
            End If

        Next

    End Sub

    Private Sub MenuRelatoriosFaturasPorCompetencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRelatoriosFaturasPorCompetencia.Click
        Try
            ' Competence-period invoice listing, opened or focused like the other report forms.
            frmListagemFaturasPorCompetencia.Show(Me)
        Catch ex As Exception
            frmListagemFaturasPorCompetencia.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' The order is disconnect, show login, then close this window. The close raises FormClosed,
    ''' which logs an exit.
    ''' </summary>
    Private Sub MenuTrocarUsuário_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTrocarUsuário.Click
        ''Desconecta.
        Desconectar()

        ''Chama o form de login.
        frmLogin.Show()

        ''Fecha essa tela.
        Me.Close()
    End Sub

    Private Sub MenuTrocarEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTrocarEmpresa.Click
        ''Desconecta.
        Desconectar()

        ''Chama o form de login.
        frmLogin.Show()

        ''Insere os dados do usuário logado (mas não o deixa editar).
        frmLogin.txtUsuario.Enabled = False
        ' The credentials are copied from usuario into disabled fields, so the login form reuses
        ' the current account; only the rest of the login choice can change.
        frmLogin.txtSenha.Enabled = False
        frmLogin.txtUsuario.Text = usuario.login
        frmLogin.txtSenha.Text = usuario.senha

        ''Fecha essa tela.
        Me.Close()
    End Sub

    Private Sub MenuParametrosConexao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuParametrosConexao.Click
        ' Connection settings form; same open-or-focus pattern.
        Try
            ''Abrindo o formulário.
            frmMySqlConfig.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmMySqlConfig.Focus()
        End Try
    End Sub

    Private Sub MenuCriarBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCriarBackUp.Click
        ' Backup and restore forms below use the same pattern.
        Try
            ''Abrindo o formulário.
            frmMySqlBackUp.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmMySqlBackUp.Focus()
        End Try
    End Sub

    Private Sub MenuRestaurarBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRestaurarBackUp.Click
        Try
            ''Abrindo o formulário.
            frmMySqlRestore.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmMySqlRestore.Focus()
        End Try
    End Sub

    Private Sub MenuCadastroEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastroEmpresa.Click
        ' Company registration form; same open-or-focus pattern.
        Try
            ''Abrindo o formulário.
            frmCadastroEmpresa.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmCadastroEmpresa.Focus()
        End Try
    End Sub

    Private Sub MenuSobre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSobre.Click
        ' ShowDialog throws InvalidOperationException if the form is already visible; in that case
        ' the catch only focuses the open instance.
        Try
            ''Abrindo o formulário.
            frmSplashScreen.ShowDialog(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmSplashScreen.Focus()
        End Try
    End Sub

    Private Sub MenuRelatoriosFaturasCanceladas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRelatoriosFaturasCanceladas.Click
        Try
            ' This handler's fallback uses BringToFront rather than Focus.
            frmListagemFaturasCanceladas.Show(Me)
        Catch ex As Exception
            frmListagemFaturasCanceladas.BringToFront()
        End Try
    End Sub

    Private Sub MenuManutencaoLimparTabelas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuManutencaoLimparTabelas.Click
        Try
            ' Opened modally, so the maintenance action blocks this window until the form closes;
            ' the catch covers a form that is already visible.
            frmManutencaoLimparTabelas.ShowDialog(Me)
        Catch ex As Exception
            frmManutencaoLimparTabelas.Focus()
        End Try
    End Sub

    Private Sub MenuCadastroCFOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastroCFOP.Click
        Try
            ''Não precisa carregar o formulário, pois só será solicitado para o usuário quando for Gerar Faturas (não permitir que o usuário NÃO tenha)
            frmCadastroCFOP.Show(Me)
        Catch ex As Exception
            frmCadastroCFOP.Focus()
        End Try
    End Sub

    Private Sub MenuCadastroPermissoesAcesso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastroPermissoesAcesso.Click
        Try
            ' Permission-profile form; the profiles it edits are what confMenus applies at load.
            frmCadastroPermissaoMenu.Show(Me)
        Catch ex As Exception
            frmCadastroPermissaoMenu.Focus()
        End Try
    End Sub

    Private Sub MenuManutencaoRecriarTabelaPesquisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuManutencaoRecriarTabelaPesquisa.Click
        ' Nothing runs unless the user answers Yes. The wait form is owned by this window and is
        ' closed only after setTabelaPesquisa returns.
        If MsgBox("Tem certeza de que deseja recriar a tabela `pesquisa` com os registros padrão?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ''Mostra a tela de Aguarde
            frmAguarde.Show(Me)

            ''Faz a inserção dos registros-padrão.
            setTabelaPesquisa()

            ''Esconde a tela de Aguarde
            frmAguarde.Close()
        End If
    End Sub

    Private Sub MenuFerramentasConfiguracoesParametros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFerramentasConfiguracoesParametros.Click
        ' Parameters form; same open-or-focus pattern.
        Try
            ''Abrindo o formulário.
            frmConfiguracoes.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmConfiguracoes.Focus()
        End Try
    End Sub

    Private Sub MenuFerramentasConfiguracoesInfoNfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFerramentasConfiguracoesInfoNfe.Click
        Try
            ''Abrindo o formulário.
            frmCadastroInfoIcmsNfe.Show(Me)
        Catch ex As Exception
            ''Trazendo o formulário já carregado para a frente da tela.
            frmCadastroInfoIcmsNfe.Focus()
        End Try
    End Sub

    Private Sub MenuLancamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLancamento.Click
        ' A new instance is created on each click instead of using the default instance, so no
        ' fallback is needed and several copies can be open.
        Dim f As New frmIntegracaoContabilidadeLancto
        f.Show(Me)
    End Sub

    Private Sub MenuEstorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEstorno.Click
        Dim f As New frmIntegracaoContabilidadeEstorno
        f.Show(Me)
    End Sub

    Private Sub MenuEsgfLancto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEsgfLancto.Click
        ' Same new-instance approach for the financial integration forms and the client import
        ' below.
        Dim f As New frmIntegracaoFinanceiroLancto
        f.Show(Me)
    End Sub

    Private Sub MenuEsgfEstorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEsgfEstorno.Click
        Dim f As New frmIntegracaoFinanceiroEstorno
        f.Show(Me)
    End Sub

    Private Sub MenuFerramentasImportacaoClientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFerramentasImportacaoClientes.Click
        Dim frm As New frmImportacaoClientes
        frm.Show(Me)
    End Sub

    Private Sub MenuManutencaoRecriarParametros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuManutencaoRecriarParametros.Click
        ' Writes default values for any listed parameter that getConfig does not return, and then
        ' reports how many were added. Values already present are left as they are.
        If MsgBox("Tem certeza de que deseja criar os parâmetros faltantes com valores padrão?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ''Mostra a tela de Aguarde
            frmAguarde.Show(Me)

            ''Faz a inserção dos registros-padrão.
            Dim totalReg As Integer = 0
            ' The ListBox is only a string list here; it is never added to any form.
            Dim lstParametros As New ListBox
            Dim t() As String = Nothing
            Dim chave As String = ""
            Dim valor As String = ""
            Dim descricao As String = ""

            lstParametros.Items.Clear()

            ' Each entry has the form key|value|description with exactly two pipes, even when the
            ' description is empty. That way Split always yields the three elements read below.
            lstParametros.Items.Add("aliquota.icms.ac|0|")
            lstParametros.Items.Add("aliquota.icms.al|0|")
            lstParametros.Items.Add("aliquota.icms.am|0|")
            lstParametros.Items.Add("aliquota.icms.ap|0|")
            lstParametros.Items.Add("aliquota.icms.ba|0|")
            lstParametros.Items.Add("aliquota.icms.ce|0|")
            lstParametros.Items.Add("aliquota.icms.df|0|")
            lstParametros.Items.Add("aliquota.icms.es|0|")
            lstParametros.Items.Add("aliquota.icms.go|0|")
            lstParametros.Items.Add("aliquota.icms.ma|0|")
            lstParametros.Items.Add("aliquota.icms.mg|0|")
            lstParametros.Items.Add("aliquota.icms.ms|0|")
            lstParametros.Items.Add("aliquota.icms.mt|0|")
            lstParametros.Items.Add("aliquota.icms.pa|0|")
            lstParametros.Items.Add("aliquota.icms.pb|0|")
            lstParametros.Items.Add("aliquota.icms.pe|0|")
            lstParametros.Items.Add("aliquota.icms.pi|0|")
            lstParametros.Items.Add("aliquota.icms.pr|0|")
            lstParametros.Items.Add("aliquota.icms.rj|0|")
            lstParametros.Items.Add("aliquota.icms.rn|0|")
            lstParametros.Items.Add("aliquota.icms.ro|0|")
            lstParametros.Items.Add("aliquota.icms.rr|0|")
            lstParametros.Items.Add("aliquota.icms.rs|0|")
            lstParametros.Items.Add("aliquota.icms.sc|0|")
            lstParametros.Items.Add("aliquota.icms.se|0|")
            lstParametros.Items.Add("aliquota.icms.sp|0|")
            lstParametros.Items.Add("aliquota.icms.to|0|")
            lstParametros.Items.Add("AutoUpdate.RemotePath||Caminho do sistema de atualização automática.")
            lstParametros.Items.Add("contab.bancoDados|db_|Banco de dados MySQL do sistema de contabilidade.")
            lstParametros.Items.Add("contab.conta.fat.c.ajusteMreNegativo|112.01.1.1.01.00.002|")
            lstParametros.Items.Add("contab.conta.fat.c.ajusteMrePositivo|112.01.1.1.01.00.003|")
            lstParametros.Items.Add("contab.conta.fat.c.cofins1|211.31.1.0.00.00.011|")
            lstParametros.Items.Add("contab.conta.fat.c.cofins2|211.31.1.0.00.00.011|")
            lstParametros.Items.Add("contab.conta.fat.c.icms1|211.31.1.0.00.00.009|")
            lstParametros.Items.Add("contab.conta.fat.c.icms2|211.31.1.0.00.00.009|")
            lstParametros.Items.Add("contab.conta.fat.c.pis1|211.31.1.0.00.00.010|")
            lstParametros.Items.Add("contab.conta.fat.c.pis2|211.31.1.0.00.00.010|")
            lstParametros.Items.Add("contab.conta.fat.c.receita1|611.01.1.1.01.00.001|Conta de receita; origem: geração própria / destino: consumidor final.")
            lstParametros.Items.Add("contab.conta.fat.c.receita2|611.01.1.1.02.00.001|Conta de receita; origem: comercialização / destino: consumidor final.")
            lstParametros.Items.Add("contab.conta.fat.c.receita3|611.05.1.1.01.00.001|Conta de receita; origem: geração própria / destino: comercializador.")
            lstParametros.Items.Add("contab.conta.fat.c.receita4|611.05.1.1.02.00.001|Conta de receita; origem: comercialização / destino: comercializador.")
            lstParametros.Items.Add("contab.conta.fat.d.cofins1|611.01.6.1.21.00.001|")
            lstParametros.Items.Add("contab.conta.fat.d.cofins2|611.05.6.1.21.00.001|")
            lstParametros.Items.Add("contab.conta.fat.d.icms1|611.01.6.1.22.00.001|")
            lstParametros.Items.Add("contab.conta.fat.d.icms2|611.05.6.1.22.00.001|")
            lstParametros.Items.Add("contab.conta.fat.d.pis1|611.01.6.1.21.00.002|")
            lstParametros.Items.Add("contab.conta.fat.d.pis2|611.05.6.1.21.00.002|")
            lstParametros.Items.Add("contab.contabilizarFaturasPelaDataDeEmissao|S|Indica se a contabilização deve ou não ser feita pela data de emissão da fatura.")
            lstParametros.Items.Add("contab.historico.arrec.recebimento|RECEBIMENTO NF [id_nfe] DE [nome]|")
            lstParametros.Items.Add("contab.historico.fat.cofins|VALOR REF. COFINS S/ VENDA DE ENERGIA ELÉTRICA CONF. NF [id_nfe]|")
            lstParametros.Items.Add("contab.historico.fat.icms|VALOR REF. ICMS S/ VENDA DE ENERGIA ELÉTRICA CONF. NF [id_nfe]|")
            lstParametros.Items.Add("contab.historico.fat.pis|VALOR REF. PIS S/ VENDA DE ENERGIA ELÉTRICA CONF. NF [id_nfe]|")
            lstParametros.Items.Add("contab.historico.fat.receita|RECEITA DE VENDA DE ENERGIA ELÉTRICA CONF. NF [id_nfe] À [nome]|")
            lstParametros.Items.Add("CONTAB_CONTA_ANALITICA_LUCRO_ARREDONDAMENTO|00.001|")
            lstParametros.Items.Add("CONTAB_CONTA_ANALITICA_PREJUIZO_ARREDONDAMENTO|00.001|")
            lstParametros.Items.Add("fatura.descricao.consumoFaturado|Energia Elétrica|Descrição do item referente à venda de energia elétrica.")
            lstParametros.Items.Add("fatura.ultimoIdNFeUtilizado|0|Último número de NF-e utilizado.")
            lstParametros.Items.Add("impostos.conta.cofins|00.009|")
            lstParametros.Items.Add("impostos.conta.csll|00.010|")
            lstParametros.Items.Add("impostos.conta.irrf|00.007|")
            lstParametros.Items.Add("impostos.conta.pis|00.008|")
            lstParametros.Items.Add("impostos.incidePisCofins|S|Indica se incide PIS e COFINS sobre o valor do faturamento.")
            lstParametros.Items.Add("impostos.percentual.cofins|3|")
            lstParametros.Items.Add("impostos.percentual.csll|1|")
            ' Decimal percentages are written with a comma and stored as text exactly as given.
            lstParametros.Items.Add("impostos.percentual.irrf|1,2|")
            lstParametros.Items.Add("impostos.percentual.irrf_uniao|4,8|")
            lstParametros.Items.Add("impostos.percentual.pis|0,65|")
            lstParametros.Items.Add("integracao.financeiro.ativa|N|")
            lstParametros.Items.Add("integracao.financeiro.centroCusto.cofins.comercializacao|00.00.00.0.0|")
            lstParametros.Items.Add("integracao.financeiro.centroCusto.cofins.geracao|00.00.00.0.0|")
            lstParametros.Items.Add("integracao.financeiro.centroCusto.icms.comercializacao|00.00.00.0.0|")
            lstParametros.Items.Add("integracao.financeiro.centroCusto.icms.geracao|00.00.00.0.0|")
            lstParametros.Items.Add("integracao.financeiro.centroCusto.pis.comercializacao|00.00.00.0.0|")
            lstParametros.Items.Add("integracao.financeiro.centroCusto.pis.geracao|00.00.00.0.0|")
            lstParametros.Items.Add("integracao.financeiro.databaseName|db_|Banco de dados MySQL do sistema financeiro.")
            lstParametros.Items.Add("integracao.financeiro.diaVencimento.cofins|0|")
            lstParametros.Items.Add("integracao.financeiro.diaVencimento.icms|0|")
            lstParametros.Items.Add("integracao.financeiro.diaVencimento.pis|0|")
            lstParametros.Items.Add("integracao.financeiro.fornecedor.cofins|0|")
            lstParametros.Items.Add("integracao.financeiro.fornecedor.icms|0|")
            lstParametros.Items.Add("integracao.financeiro.fornecedor.pis|0|")
            lstParametros.Items.Add("nfe.infoAdicionais.icms.naoIncidencia.dentroEstado|ICMS não destacado conforme Artigo 30 do Anexo VIII - Decreto 4.852/97 - RCTE/GO.|Mensagem de isenção de ICMS em operações de venda de energia para dentro do estado.")
            lstParametros.Items.Add("nfe.infoAdicionais.icms.naoIncidencia.foraEstado|Não incidência de ICMS conforme Artigo 79, Inciso I, alínea b - Decreto 4.852/97 - RCTE/GO.|Mensagem de isenção de ICMS em operações de venda de energia para fora do estado.")
            lstParametros.Items.Add("parcela.vencimento|2|Indica como devem ser geradas as datas de vencimento das parcelas. [1: 15, 25, 05 / 2: 20, 30 e 10]")

            For i As Integer = 0 To lstParametros.Items.Count - 1
                ' Example: "aliquota.icms.ac|0|" splits into chave "aliquota.icms.ac", valor "0"
                ' and descricao "". An entry whose value or description contained a pipe would
                ' shift these fields.
                t = Split(lstParametros.Items.Item(i), "|")
                chave = t(0)
                valor = t(1)
                descricao = t(2)

                ''Somente insere se não houver, nunca mexer com os valores deste tipo de configuração (são específicos do cliente.)
                If getConfig(chave) = "" Then
                    setConfig(chave, valor, descricao)
                    ' totalReg counts only the keys actually written; it stays 0 when every
                    ' parameter already exists.
                    totalReg += 1
                End If
            Next i

            ''Esconde a tela de Aguarde
            frmAguarde.Close()

            MsgBox("Concluído!" & vbNewLine & vbNewLine & totalReg & " parâmetros adicionados.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' DebuggerStepThrough keeps the debugger from stepping into this handler on every tick.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub TimerCheckUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCheckUpdate.Tick
        ' strAtualizacaoDisponivel is shared with the update checker. Only S or N stops the timer;
        ' any other value, such as the empty string set before a check starts, leaves the timer
        ' running to poll again.
        Dim status As String = strAtualizacaoDisponivel

        If status = "S" Then
            ''Desligar timer.
            TimerCheckUpdate.Enabled = False

            ' The timer is disabled before the prompt, so a later tick cannot open a second
            ' message box while this one waits for an answer.
            If MsgBox("Existem atualizações disponíveis!" & vbNewLine & vbNewLine & "Deseja atualizar o sistema agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ''Abrir tela.
                frmAtualizacaoAutomatica.Show(Me)
                ' The update form is shown first and then told to run the update. If the user
                ' answers No, nothing else happens and the timer stays off.
                frmAtualizacaoAutomatica.ExecutarAtualizacao()

                ''Finalizando o processo que faz a verificação da internet.
                If threadAutoUpdate IsNot Nothing Then threadAutoUpdate.Abort()
            End If

        ElseIf status = "N" Then
            ''Desligar timer.
            TimerCheckUpdate.Enabled = False

            ' bolVerificacaoInicial separates the automatic startup check, which stays silent on
            ' N, from a check the user requested.
            If Not bolVerificacaoInicial Then
                ''Se foi uma verificação iniciada pelo usuário, deve informar que o programa já está atualizado.
                MsgBox("O sistema já está atualizado!", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub MenuAjudaVerificarAtualizacoes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAjudaVerificarAtualizacoes.Click
        ' Same reset-then-enable order as at startup, but bolVerificacaoInicial is False so an N
        ' answer is reported. The check here starts through VerificaAtualizacao rather than
        ' IniciaVerificacao.
        strAtualizacaoDisponivel = ""
        TimerCheckUpdate.Enabled = True  ''Iniciar timer de verificação de atualização.
        bolVerificacaoInicial = False
        VerificaAtualizacao()
    End Sub

    Private Sub GetUpdateDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetUpdateDat.Click
        ' Chama função de criação do arquivo.
        MontaUpdateDat()
    End Sub
#Region "UpdateDatabase"
    ''' <summary>
    ''' Atualizações no banco de dados para correção dos erros encontrados e 
    ''' não possíveis de um update normal (como a chave primária e os autoincrements).
    ''' Geralmente, é executado uma vez e, atualizado o banco de dados, nunca mais são feitas.
    ''' </summary>
    ''' <remarks></remarks>
    Sub UpdateDatabase()
        ' Runs on every load, so each statement here is executed again on every start.
        Dim sql As String = ""

        ''2014-03-09 Adicionando a coluna `conta_padrao` na tabela `bancos`.
        sql = "ALTER TABLE `bancos` ADD COLUMN `conta_padrao` TINYINT DEFAULT 0 NULL AFTER `nome` "
        ' After the first successful run the column already exists and MySQL rejects a repeated
        ' ADD COLUMN. Nothing here checks Executar's result, and the load continues either way.
        Executar(sql, False)

    End Sub
#End Region


End Class
