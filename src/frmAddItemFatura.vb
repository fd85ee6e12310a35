''' <summary>
''' Inclui ou altera um item da composição da fatura aberta em frmCadastroFaturas (o Owner). O item
''' volta para lvComposicao no layout de 10 colunas que localizarFatura monta e gravarFatura lê.
''' </summary>
Public Class frmAddItemFatura

    Public novoItem As Boolean

    Private Sub frmAddItemFatura_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Owner.BringToFront()
    End Sub

    Private Sub frmAddItemFatura_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btCancelar.PerformClick()
        End If
    End Sub

    Private Sub frmAddItemFatura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'as listas e os valores foram preenchidos por quem abriu a janela; um item novo
        'começa com o primeiro tipo e a primeira unidade
        centerFormByOwner(Me, Owner)

        If novoItem Then
            If cmbTipoItem.SelectedIndex = -1 Then cmbTipoItem.SelectedIndex = 0
            If cmbUnidade.SelectedIndex = -1 Then cmbUnidade.SelectedIndex = 0
        End If

    End Sub

    Private Sub txtQuantidade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantidade.KeyPress
        somenteDouble(e.KeyChar, txtQuantidade, True)
    End Sub

    Private Sub txtValorUnitario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorUnitario.KeyPress
        somenteDouble(e.KeyChar, txtValorUnitario, True)
    End Sub

    ' Function - cfopValido
    ' Description - Indica se a linha escolhida em cmbCfop é um CFOP que pode ser usado (as linhas
    '               em branco, os tracejados e o grupo entre eles, postos por CarregaCfopAtivo, não são)
    Private Function cfopValido() As Boolean
        Dim i As Integer = cmbCfop.SelectedIndex

        If i = -1 OrElse cmbCfop.Text.Trim = "" OrElse cmbCfop.Text.StartsWith("-") Then Return False
        If i > 0 AndAlso i < cmbCfop.Items.Count - 1 AndAlso cmbCfop.Items(i - 1).ToString.StartsWith("-") AndAlso cmbCfop.Items(i + 1).ToString.StartsWith("-") Then Return False

        Return True
    End Function

    Private Sub btOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOk.Click

        Dim formFatura As frmCadastroFaturas = CType(Owner, frmCadastroFaturas)
        Dim dblQuantidade, dblValorUnitario, dblValorTotal, dblAliquota, dblValorIcms, dblBaseIcms As Double
        Dim lvItem As ListViewItem

        If cmbTipoItem.SelectedIndex = -1 Then
            MsgBox("Por favor, selecione o tipo do item.", vbExclamation)
            cmbTipoItem.Focus()
            Exit Sub
        End If

        If Not cfopValido() Then
            MsgBox("Por favor, selecione um CFOP válido.", vbExclamation)
            cmbCfop.Focus()
            Exit Sub
        End If

        If txtDescricao.Text.Trim = "" Then
            MsgBox("Por favor, informe a descrição do item.", vbExclamation)
            txtDescricao.Focus()
            Exit Sub
        End If

        If Not IsNumeric(txtQuantidade.Text) Then
            MsgBox("Por favor, informe a quantidade.", vbExclamation)
            txtQuantidade.Focus()
            Exit Sub
        End If

        If Not IsNumeric(txtValorUnitario.Text) Then
            MsgBox("Por favor, informe o valor unitário.", vbExclamation)
            txtValorUnitario.Focus()
            Exit Sub
        End If

        If cmbUnidade.SelectedIndex = -1 Then
            MsgBox("Por favor, selecione a unidade.", vbExclamation)
            cmbUnidade.Focus()
            Exit Sub
        End If

        dblQuantidade = CDbl(txtQuantidade.Text)
        dblValorUnitario = CDbl(txtValorUnitario.Text)
        dblValorTotal = Math.Round(dblQuantidade * dblValorUnitario, 2)

        'o ICMS só é calculado para o cliente que recolhe ICMS (mesma regra de CalcularFatura)
        If Val(formFatura.txtIcms.Text) = 1 Then
            dblAliquota = getAliquotaIcms(formFatura.txtUf.Text)
            dblValorIcms = calculaIcms(dblValorTotal, formFatura.txtUf.Text)
            dblBaseIcms = dblValorTotal + dblValorIcms
        Else
            dblAliquota = 0
            dblValorIcms = 0
            dblBaseIcms = 0
        End If

        'monta o item no layout lido por gravarFatura: 0 descrição, 1 ICMS, 2 valor, 3 quantidade,
        '4 valor unitário, 5 CFOP, 6 unidade, 7 base do ICMS, 8 alíquota, 9 tipo do item
        lvItem = New ListViewItem(txtDescricao.Text.Trim)
        lvItem.SubItems.Add(Format(dblValorIcms, "Standard"))
        lvItem.SubItems.Add(Format(dblValorTotal, "Standard"))
        lvItem.SubItems.Add(Format(dblQuantidade, "###,###,###,##0.##########"))
        lvItem.SubItems.Add(Format(dblValorUnitario, "###,###,###,##0.00########"))
        lvItem.SubItems.Add(Strings.Left(cmbCfop.Text, 4))
        lvItem.SubItems.Add(cmbUnidade.Text)
        lvItem.SubItems.Add(Format(dblBaseIcms, "###,###,###,##0.00########"))
        lvItem.SubItems.Add(Format(dblAliquota, "###,###,###,##0.##########"))
        lvItem.SubItems.Add(CInt(Strings.Left(cmbTipoItem.Text, 2)).ToString)
        lvItem.ToolTipText = lvItem.Text

        If novoItem Then
            formFatura.lvComposicao.Items.Add(lvItem)
        Else
            formFatura.lvComposicao.Items(formFatura.lvComposicao.SelectedItems(0).Index) = lvItem
        End If

        formFatura.CalcularFatura()
        Me.Close()

    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        Me.Close()
    End Sub

End Class
