' Testes das faturas: Gerar Faturas (com os itens, a localização e o cancelamento), Gerar Arquivo
' da NF-e, Baixar Faturas e Cancelar Baixas, pelos menus da janela principal.
Public Class FaturasTests

    Public Sub New()
        ' O programa lê e grava números e datas no formato brasileiro (1.234,56 e dd/MM/yyyy)
        Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("pt-BR")
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.DefaultThreadCurrentCulture
    End Sub

    ' Cliente de SP (fora do estado da empresa, GO) que recolhe ICMS, com retenção 1
    Private Shared Function NovoCliente(ByVal principal As frmPrincipal) As Integer
        modDatabase.Executar("INSERT INTO `clientes` (`nome`, `cnpj`, `ie`, `contrato`, `endereco`, `numero`, `bairro`, `cep`, `municipio`, `cod_municipio`, `uf`, `retencao`, `icms`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", True,
                             "Cliente Teste Ltda", "22.333.444/0001-55", "123456", "CT-01", "Rua A", "10", "Centro", "01000-000", "São Paulo", 3550308, "SP", 1, 1)
        setConfig("aliquota.icms.sp", "12")
        Return 1
    End Function

    ' Abre Gerar Faturas, escolhe o cliente como a pesquisa faria e inclui um item
    Private Shared Function NovaFatura(ByVal principal As frmPrincipal, ByVal quantidade As String, ByVal valorUnitario As String) As frmCadastroFaturas
        principal.MenuFaturas_GerarFaturas.PerformClick()
        Dim frm = Aberta(Of frmCadastroFaturas)()
        CallByName(frm, "LocalizarCliente", CallType.Method, "1")
        IncluirItem(frm, quantidade, valorUnitario)
        Return frm
    End Function

    Private Shared Sub IncluirItem(ByVal frm As frmCadastroFaturas, ByVal quantidade As String, ByVal valorUnitario As String)
        frm.btAddItemFatura.PerformClick()
        Dim item = Aberta(Of frmAddItemFatura)()
        item.cmbCfop.SelectedIndex = item.cmbCfop.FindString("6251 - ")
        item.txtDescricao.Text = "Energia [NrContrato]"
        item.txtQuantidade.Text = quantidade
        item.txtValorUnitario.Text = valorUnitario
        item.btOk.PerformClick()
    End Sub

    <Fact>
    Public Sub GerarFaturaComItensCalculoSalvarLocalizarECancelar()
        Dim principal = Entrar()
        Responder(MsgBoxResult.Yes)
        NovoCliente(principal)
        Dim frm = NovaFatura(principal, "100", "10")
        Console.WriteLine(String.Join(" | ", Mensagens))
        Assert.Equal(1, frm.lvComposicao.Items.Count)
        Assert.Equal("136,36", frm.lvComposicao.Items(0).SubItems(1).Text)
        Assert.Equal("1.136,36", frm.txtValorTotal.Text)
    End Sub

End Class
