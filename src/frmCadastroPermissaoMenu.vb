Public Class frmCadastroPermissaoMenu

    ''' <summary>
    ''' Running number for tree nodes. It becomes each row's id_detalhe and parent_id, so it is
    ''' reset to 1 whenever the tree is rebuilt.
    ''' </summary>
    Private contTag As Integer = 1

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click

        txtCodigo.Text = ""
        txtDescricao.Text = ""

        ' Rebuilds the tree with every box unchecked.
        getTreeFromMenu(tvPermissoes, frmPrincipal.MenuPrincipal)
        txtDescricao.Focus()

    End Sub

    ''' <summary>
    ''' Receives keys before the focused control because KeyPreview is set on the form.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.Control = True Then

            Select Case e.KeyCode

                Case Keys.N

                    e.SuppressKeyPress = True
                    btNovo.PerformClick()

                Case Keys.S

                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()

                Case Keys.E

                    e.SuppressKeyPress = True
                    btExcluir.PerformClick()

                Case Keys.L

                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()

                ' Ctrl+N and Ctrl+L fall in this range but are caught above, since the first
                ' matching case wins. Other letters here do nothing and are not suppressed.
                Case Keys.F To Keys.R

            End Select

        Else

            Select Case e.KeyCode

                Case Keys.Escape

                    e.SuppressKeyPress = True
                    btFechar.PerformClick()

                Case Keys.F3

                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()

            End Select

        End If

    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        If txtDescricao.Text.Trim = "" Then

            MsgBox("Por favor, digite a descrição do perfil.", MsgBoxStyle.Exclamation)
            txtDescricao.Focus()
            Exit Sub

        End If

        Dim vSql As String = ""

        ' An empty code means a new profile. Otherwise the existing one is updated.
        If txtCodigo.Text = "" Then

            vSql = "INSERT INTO `" & strPrefixoTabelas & "`.`permissao_menu` SET "
            vSql = vSql & "`descricao` = '" & SqlTexto(txtDescricao.Text.Trim) & "' "

        Else

            vSql = "UPDATE `" & strPrefixoTabelas & "`.`permissao_menu` SET "
            vSql = vSql & "`descricao` = '" & SqlTexto(txtDescricao.Text.Trim) & "' "
            vSql = vSql & "WHERE `id_permissao` = " & Val(txtCodigo.Text) & " "

        End If

        ' The code must be filled in before the detail rows are replaced, because SaveNode takes
        ' id_permissao from txtCodigo.
        If Executar(vSql, True) Then

            'Verificar se o registro era um novo
            If txtCodigo.Text = "" Then

                'Se for, colocar o ultimo adicionado no campo "Código"
                Dim adoRs As New ADODB.Recordset

                ' The highest id is taken as the one just inserted.
                If Consultar("SELECT MAX(`id_permissao`) AS `novoId` FROM `" & strPrefixoTabelas & "`.`permissao_menu` ", adoRs) Then
                    txtCodigo.Text = adoRs.Fields("novoId").Value
                End If

            End If

            'Remover os registros da tabela de detalhes
            Executar("DELETE FROM `" & strPrefixoTabelas & "`.`permissao_menu_det` WHERE `id_permissao` = " & Val(txtCodigo.Text) & " ", True)

            'Inserir novamente os registros.
            SaveTree(tvPermissoes.Nodes)

            MsgBox("Perfil gravado com sucesso!", MsgBoxStyle.Information)

        Else

            MsgBox("Houve um problema na gravação!" & vbCrLf & vbCrLf & _
                   "O perfil não foi salvo!", MsgBoxStyle.Critical)

        End If

    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        If txtCodigo.Text = "" Then Exit Sub

        Dim vSql As String = ""
        Dim adoRs As New ADODB.Recordset()

        'Ver se perfil já na vinculado a outro registro, caso esteja, não permitir a exclusão
        vSql = "SELECT COUNT(`id`) AS `qtdeReg` FROM `" & strPrefixoTabelas & "`.`usuarios` WHERE `perfil_menu` = " & Val(txtCodigo.Text) & " "

        If Consultar(vSql, adoRs) Then

            ' A profile still referenced by any user's perfil_menu is kept.
            If adoRs.Fields("qtdeReg").Value > 0 Then

                MsgBox("Não é possível excluir o perfil selecionado, pois existe um ou mais usuários vinculados a ele!", MsgBoxStyle.Exclamation)

            Else

                'Remover o nome da permissao da tabela "permissao_menu"
                Executar("DELETE FROM `" & strPrefixoTabelas & "`.`permissao_menu` WHERE `id_permissao` = " & Val(txtCodigo.Text) & " ", True)
                Executar("OPTIMIZE TABLE `" & strPrefixoTabelas & "`.`permissao_menu` ", True)

                'Remover os detalhes da tabela "permissao_menu_det", isto é, os menus e suas opções
                Executar("DELETE FROM `" & strPrefixoTabelas & "`.`permissao_menu_det` WHERE `id_permissao` = " & Val(txtCodigo.Text) & " ", True)
                Executar("OPTIMIZE TABLE `" & strPrefixoTabelas & "`.`permissao_menu_det` ", True)

                MsgBox("Perfil excluído com sucesso!", MsgBoxStyle.Information)

            End If

        End If

    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click

        Dim frmP As New frmPesquisa

        With frmP
            .pFormOrigem = Me
            .pTituloJanela = "Pesquisar Perfis de Acesso"
            ' frmPesquisa is given this method by name, so renaming localizarPerfil means changing
            ' this string too.
            .pMetodoOrigem = "localizarPerfil"

            'Setar dados para pesquisa
            .SetarDadosPesquisa(strPrefixoTabelas & ".permissao_menu", "")

        End With

        frmP.Show(Me)


    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click

        Me.Dispose()

    End Sub

    Public Sub localizarPerfil(ByVal pCodigo As String)

        ' An empty code leaves the form as it is. A code with no profile clears the fields and the
        ' tree.
        If pCodigo = "" Then Exit Sub

        'Obter informações do perfil
        Dim vSql As String
        vSql = "SELECT * FROM `" & strPrefixoTabelas & "`.`permissao_menu` WHERE `id_permissao` = " & Val(pCodigo) & " "

        Dim adoRs As New ADODB.Recordset()

        If Consultar(vSql, adoRs) Then

            If adoRs.RecordCount > 0 Then

                txtCodigo.Text = adoRs.Fields("id_permissao").Value
                txtDescricao.Text = adoRs.Fields("descricao").Value

                ' The tree always comes from the current main menu. Stored rows only set check
                ' marks on it.
                getTreeFromMenu(tvPermissoes, frmPrincipal.MenuPrincipal)

                'Pesquisar pelo perfil
                Dim adoRs2 As New ADODB.Recordset()
                vSql = "SELECT * FROM `" & strPrefixoTabelas & "`.`permissao_menu_det` WHERE `id_permissao` = " & txtCodigo.Text & " ORDER BY `parent_id` = -1 DESC, `id_detalhe` "

                If Consultar(vSql, adoRs2) Then

                    If adoRs2.RecordCount > 0 Then

                        Do While Not adoRs2.EOF
                            ' Setting Checked fires AfterCheck, which pushes the state down to the
                            ' children, so parents are read first (top menus, numbered after their
                            ' items, then the rest in tree order) and each child's own row wins. Rows
                            ' whose name is no longer in the menu match nothing, and new menu items
                            ' stay unchecked.
                            getTree(tvPermissoes.Nodes, adoRs2.Fields("name").Value, adoRs2.Fields("habilitado").Value)

                            adoRs2.MoveNext()
                        Loop
                    End If
                End If

                txtCodigo.SelectAll()
            Else
                txtCodigo.Text = ""
                txtDescricao.Text = ""
                tvPermissoes.Nodes.Clear()
            End If

        End If

    End Sub

    Private Sub getTreeFromMenu(ByRef pTreeView As TreeView, ByRef pMenuStrip As MenuStrip)

        pTreeView.Nodes.Clear()
        contTag = 1

        'Here's where the magic happens...
        For Each rtTop As ToolStripMenuItem In pMenuStrip.Items

            ' Mnemonic ampersands and trailing dots are removed for display. Name is the key that
            ' is saved and matched when loading.
            Dim tnTop As New System.Windows.Forms.TreeNode(Replace(Replace(rtTop.Text, "&", ""), "...", ""))
            tnTop.Name = rtTop.Name
            getChildNodes(rtTop, tnTop)

            ' A top node is numbered after its children, while a submenu node is numbered before
            ' its own children. For a top menu A with two items, the items get 1 and 2, A gets 3,
            ' and the next top menu starts at 4.
            tnTop.Tag = contTag
            contTag += 1

            pTreeView.Nodes.Add(tnTop)

        Next rtTop

    End Sub

    Private Sub getChildNodes(ByVal mi As ToolStripDropDownItem, ByVal tn As TreeNode)

        For Each rtChild In mi.DropDownItems

            ' Separators get no node and no number.
            If TypeOf (rtChild) Is ToolStripSeparator Then

                'Do nothin' here...

            Else

                Dim tnChild As New System.Windows.Forms.TreeNode(Replace(Replace(rtChild.Text, "&", ""), "...", ""))
                tnChild.Name = rtChild.name

                tnChild.Tag = contTag
                contTag += 1

                tn.Nodes.Add(tnChild)
                getChildNodes(rtChild, tnChild)

            End If

        Next

    End Sub

    Private Sub SaveTree(ByVal nodes As TreeNodeCollection)

        For Each Node As TreeNode In nodes

            SaveNode(Node)
            SaveTree(Node.Nodes)

        Next

    End Sub

    Private Sub SaveNode(ByVal Node As TreeNode)

        Dim intTag As Integer = Node.Tag
        Dim strNameNode As String = Node.Name
        Dim strTextNode As String = Node.Text
        Dim intParentID As Integer = -1
        Dim bolCheckedNode As Boolean = Node.Checked

        Try
            ' A top node has no parent, so this throws and parent_id stays -1.
            intParentID = Node.Parent.Tag
        Catch ex As Exception
            'Nada
        End Try

        Dim vSql As String = ""

        vSql = "INSERT INTO `" & strPrefixoTabelas & "`.`permissao_menu_det` SET "
        vSql = vSql & "`id_detalhe` = " & intTag & ", "
        vSql = vSql & "`id_permissao` = " & Val(txtCodigo.Text) & ", "
        vSql = vSql & "`name` = '" & SqlTexto(strNameNode) & "', "
        vSql = vSql & "`text` = '" & SqlTexto(strTextNode) & "', "
        vSql = vSql & "`parent_id` = " & intParentID & ", "
        ' The Boolean is concatenated as the word True or False, which the SQL reads as a boolean
        ' literal.
        vSql = vSql & "`habilitado` = " & bolCheckedNode & " "

        Executar(vSql, True)

    End Sub

    Private Function SqlTexto(ByVal pValor As String) As String

        ' Single quotes and backslashes are both doubled so the value stays inside its
        ' single-quoted SQL literal.
        Return pValor.Replace("\", "\\").Replace("'", "''")

    End Function

    Private Sub getTree(ByVal nodes As TreeNodeCollection, ByVal nodeName As String, ByVal nodeVisible As Boolean)

        For Each Node As TreeNode In nodes

            getNode(Node, nodeName, nodeVisible)
            getTree(Node.Nodes, nodeName, nodeVisible)

        Next

    End Sub

    Private Sub getNode(ByVal Node As TreeNode, ByVal nodeName As String, ByVal nodeVisible As Boolean)

        ' Every node with this name is set, not just the first one found.
        If Node.Name = nodeName Then
            Node.Checked = nodeVisible
        End If

    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress

        ' Enter loads the typed code. Leaving the field loads it again.
        If e.KeyChar = Chr(13) Then

            localizarPerfil(txtCodigo.Text)

        End If

        somenteInteger(e.KeyChar, txtCodigo, False)

    End Sub

    Private Sub tvPermissoes_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvPermissoes.AfterCheck

        For Each Node As TreeNode In e.Node.Nodes

            ' Each child's change fires AfterCheck again, so the state reaches all descendants. A
            ' parent is never changed by its children.
            Node.Checked = e.Node.Checked

        Next

    End Sub

    Private Sub chkSelecionarTodos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelecionarTodos.CheckedChanged

        If chkSelecionarTodos.Checked = True Then

            SelectAllTreeViewNodes(tvPermissoes.Nodes, True)

        Else

            SelectAllTreeViewNodes(tvPermissoes.Nodes, False)

        End If

    End Sub

    Private Sub SelectAllTreeViewNodes(ByVal nodes As TreeNodeCollection, ByVal pSelect As Boolean)

        For Each Node As TreeNode In nodes

            SelectAllTreeViewDrillDownNodes(Node, pSelect)
            SelectAllTreeViewNodes(Node.Nodes, pSelect)

        Next

    End Sub

    Private Sub SelectAllTreeViewDrillDownNodes(ByVal Node As TreeNode, ByVal pSelect As Boolean)

        Node.Checked = pSelect

    End Sub

    Private Sub chkExpandirTudo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExpandirTudo.CheckedChanged

        If chkExpandirTudo.Checked = True Then

            tvPermissoes.ExpandAll()

        Else

            tvPermissoes.CollapseAll()

        End If

    End Sub

    Private Sub frmCadastroPermissaoMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Gives the tree the Explorer visual style.
        SetWindowTheme(tvPermissoes.Handle, "explorer", Nothing)

    End Sub

    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        localizarPerfil(txtCodigo.Text)
    End Sub
End Class
