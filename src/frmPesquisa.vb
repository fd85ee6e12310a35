''' <summary>
''' Looks up records of a table configured in the `pesquisa` table. SetarDadosPesquisa reads which
''' fields of that table are filters and which are result columns; it must be called before the form
''' is shown, since Load runs Pesquisar at once. Pesquisar builds a SELECT from those fields,
''' filtered by the field chosen in cbCampo and the typed text, and fills lvResultado with each
''' row's key in Tag. Selecionar hands that key as a string to pMetodoOrigem of pFormOrigem via
''' CallByName and closes. pCamposFiltro/pTiposFiltro stay index-aligned with cbCampo items, and
''' pCampos/pFormatos with the list columns.
''' </summary>
Public Class frmPesquisa

    Public pFormOrigem As Object ' Formulário que abriu a pesquisa
    Public pMetodoOrigem As String ' Método público de pFormOrigem que recebe a chave escolhida
    Public pTituloJanela As String ' Título da janela

    Private pTabela As String = "" ' Tabela pesquisada (pode vir com o banco: `fatg3.usuarios`)
    Private pCampoChave As String = "" ' Campo de ordem 1, devolvido a pFormOrigem
    Private pCampos As New List(Of String) ' Campos das colunas do resultado
    Private pFormatos As New List(Of String) ' Formato de cada coluna
    Private pCamposFiltro As New List(Of String) ' Campos de cbCampo, na mesma ordem
    Private pTiposFiltro As New List(Of String) ' I = Inteira, P = Parcial

    ' Sub - SetarDadosPesquisa
    ' Description - Lê na tabela `pesquisa` os campos de filtro e as colunas da tabela pesquisada
    ' Params - tabela - tabela pesquisada
    '          filtro - texto inicial da pesquisa
    Public Sub SetarDadosPesquisa(ByVal tabela As String, ByVal filtro As String)
        Dim rs As New Recordset
        Dim coluna As ColumnHeader

        ' Everything is reset first, so the same instance can be reconfigured for another table.
        pTabela = tabela
        pCampoChave = ""
        pCampos.Clear()
        pFormatos.Clear()
        pCamposFiltro.Clear()
        pTiposFiltro.Clear()
        txtPesquisa.Text = filtro
        cbCampo.Items.Clear()
        lvResultado.Columns.Clear()

        If Consultar("SELECT * FROM `pesquisa` WHERE `tabela` = ? ORDER BY `ordem` ", rs, tabela) Then
            While Not rs.EOF
                ' The first row by `ordem` becomes the key even if it is neither a filter nor a
                ' column.
                If pCampoChave = "" Then pCampoChave = rs.Fields("campo").Value
                If rs.Fields("filtro").Value = "S" Then
                    cbCampo.Items.Add(rs.Fields("descricao").Value & "")
                    pCamposFiltro.Add(rs.Fields("campo").Value)
                    pTiposFiltro.Add(rs.Fields("tipo_pesquisa").Value & "")
                End If
                If rs.Fields("coluna").Value = "S" Then
                    ' A null tamanho_coluna gives a 100-pixel column.
                    coluna = lvResultado.Columns.Add(rs.Fields("descricao").Value & "", IIf(IsDBNull(rs.Fields("tamanho_coluna").Value), 100, rs.Fields("tamanho_coluna").Value))
                    ' D aligns right, C centers, and any other value keeps the default left
                    ' alignment.
                    Select Case rs.Fields("alinhamento").Value & ""
                        Case "D"
                            coluna.TextAlign = HorizontalAlignment.Right
                        Case "C"
                            coluna.TextAlign = HorizontalAlignment.Center
                    End Select
                    pCampos.Add(rs.Fields("campo").Value)
                    pFormatos.Add(rs.Fields("formato").Value & "")
                End If
                rs.MoveNext()
            End While
        End If

        ' With no filter fields the combo stays unselected and Pesquisar lists every row.
        If cbCampo.Items.Count > 0 Then cbCampo.SelectedIndex = 0
    End Sub

    ' Function - NomeSql
    ' Description - Põe entre crases um nome de tabela ou campo (`banco`.`tabela` quando vem com ponto)
    Private Function NomeSql(ByVal nome As String) As String
        ' fatg3.usuarios becomes `fatg3`.`usuarios`, and a backtick inside a name is doubled, so
        ' a`b becomes `a``b`.
        Return "`" & Join(Split(Replace(nome, "`", "``"), "."), "`.`") & "`"
    End Function

    ' Sub - Pesquisar
    ' Description - Lista os registros da tabela conforme o campo e o texto informados
    Private Sub Pesquisar()
        Dim rs As New Recordset
        Dim sql As String
        Dim item As ListViewItem
        Dim valor As Object

        lvResultado.Items.Clear()
        ' Empty pCampos means SetarDadosPesquisa was not called or found no column rows for the
        ' table.
        If pCampos.Count = 0 Then
            MsgBox("Não há pesquisa configurada para a tabela `" & pTabela & "`.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The key is aliased and placed first, so result column i+1 matches pCampos(i) in the loop
        ' below.
        sql = "SELECT " & NomeSql(pCampoChave) & " AS `chave_pesquisa`"
        For Each campo As String In pCampos
            sql &= ", " & NomeSql(campo)
        Next
        sql &= " FROM " & NomeSql(pTabela) & " "

        ' A filter applies only when text was typed and a filter field is chosen; otherwise all
        ' rows are listed, ordered by the key.
        If Trim(txtPesquisa.Text) <> "" And cbCampo.SelectedIndex >= 0 Then
            If pTiposFiltro(cbCampo.SelectedIndex) = "I" Then
                sql &= "WHERE " & NomeSql(pCamposFiltro(cbCampo.SelectedIndex)) & " = ? "
                valor = Trim(txtPesquisa.Text)
            Else
                sql &= "WHERE " & NomeSql(pCamposFiltro(cbCampo.SelectedIndex)) & " LIKE ? "
                valor = "%" & Trim(txtPesquisa.Text) & "%"
            End If
            sql &= "ORDER BY " & NomeSql(pCamposFiltro(cbCampo.SelectedIndex)) & " "
            If Not Consultar(sql, rs, valor) Then
                MsgBox("Não foi possível pesquisar na tabela `" & pTabela & "`.", MsgBoxStyle.Critical)
                Exit Sub
            End If
        Else
            ' Column 1 is the key alias.
            sql &= "ORDER BY 1 "
            If Not Consultar(sql, rs) Then
                MsgBox("Não foi possível pesquisar na tabela `" & pTabela & "`.", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        While Not rs.EOF
            item = New ListViewItem
            item.Tag = rs.Fields("chave_pesquisa").Value & ""
            For i As Integer = 0 To pCampos.Count - 1
                valor = rs.Fields(i + 1).Value
                ' Nulls become empty text before formatting; a blank format keeps the value as
                ' returned.
                If IsDBNull(valor) Then
                    valor = ""
                ElseIf pFormatos(i) <> "" Then
                    valor = Format(valor, pFormatos(i))
                End If
                ' The first configured column is the item's text and the rest are subitems,
                ' matching the header order.
                If i = 0 Then item.Text = valor & "" Else item.SubItems.Add(valor & "")
            Next
            ' Linhas pares sombreadas, como nas outras listas.
            If lvResultado.Items.Count Mod 2 = 1 Then item.BackColor = Color.WhiteSmoke
            lvResultado.Items.Add(item)
            rs.MoveNext()
        End While

        If lvResultado.Items.Count > 0 Then lvResultado.Items(0).Selected = True
        lblTotal.Text = lvResultado.Items.Count & " registro(s) encontrado(s)."
    End Sub

    ' Sub - Selecionar
    ' Description - Devolve a chave do registro escolhido ao método de origem e fecha a pesquisa
    Private Sub Selecionar()
        If lvResultado.SelectedItems.Count = 0 Then
            MsgBox("Selecione um registro.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' CStr makes the argument a String for the late-bound call, so the receiving method gets
        ' the key as text.
        CallByName(pFormOrigem, pMetodoOrigem, CallType.Method, CStr(lvResultado.SelectedItems(0).Tag))
        Me.Close()
    End Sub

    Private Sub frmPesquisa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dono As Form = Me.Owner
        SetWindowTheme(lvResultado.Handle, "explorer", Nothing)
        ' Centering happens only when the form was shown with an owner.
        If dono IsNot Nothing Then centerFormByOwner(Me, dono)
        If pTituloJanela <> "" Then Me.Text = pTituloJanela
        Pesquisar()
    End Sub

    Private Sub frmPesquisa_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Me.Owner IsNot Nothing Then Me.Owner.BringToFront()
    End Sub

    Private Sub frmPesquisa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.SuppressKeyPress = True
                btFechar.PerformClick()
        End Select
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        Pesquisar()
    End Sub

    Private Sub btSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelecionar.Click
        Selecionar()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub txtPesquisa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPesquisa.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                Pesquisar()
            ' Down moves focus to the results, so the arrow keys and Enter can pick a row without
            ' the mouse.
            Case Keys.Down
                e.SuppressKeyPress = True
                lvResultado.Focus()
        End Select
    End Sub

    Private Sub lvResultado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvResultado.DoubleClick
        Selecionar()
    End Sub

    Private Sub lvResultado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Selecionar()
        End If
    End Sub

End Class
