' Maintains contact records in the contatos table through a form. Administrators can clear, save
' and delete records, while any user can search and close the form. Searching hands a frmPesquisa
' instance a reference to this form and the method name LocalizarContato, which then fills the
' text boxes from one row and lists the clients linked to that contact. Saving picks INSERT or
' UPDATE depending on whether txtId holds a code, builds the SQL from the text boxes through
' SqlTexto, runs it with Executar and logs the action with GravaRastreamento. txtId is the shared
' state that ties loading, saving and deleting together, and limparCampos resets it after each
' write.
Imports ADODB
Public Class frmCadastroContatos
    'Define variável com tipo Listitem
    Dim ListItens As New ListViewItem

    Private Sub botaoNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoNovo.Click
        ' Only an access type exactly equal to Administrador may clear the form, and the same
        ' check guards saving and deleting; searching and closing have no such check.
        If usuario.tipoAcesso = "Administrador" Then
            'Efetua a limpeza dos campos
            limparCampos()
        Else
            MsgBox("Sua conta é limitada!" & vbCrLf & vbCrLf & _
                   "Você não pode efetuar alterações no cadastro de contatos.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub botaoSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoSalvar.Click
        If usuario.tipoAcesso = "Administrador" Then
            'Efetua a gravação dos dados
            SalvarContato()
        Else
            MsgBox("Sua conta é limitada!" & vbCrLf & vbCrLf & _
                   "Você não pode efetuar alterações no cadastro de contatos.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub botaoExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoExcluir.Click
        If usuario.tipoAcesso = "Administrador" Then
            'Executa a exclusão do registro
            ExcluirContato()
        Else
            MsgBox("Sua conta é limitada!" & vbCrLf & vbCrLf & _
                   "Você não pode efetuar alterações no cadastro de contatos.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub botaoProcurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoProcurar.Click
        'Cria um form frmPesquisa(Pesquisa de Registros)
        Dim formPesquisa As New frmPesquisa
        'Valores aceitos pelo form 
        formPesquisa.pFormOrigem = Me
        formPesquisa.pTituloJanela = "Pesquisar Contatos"  'Texto que aparecerá no Titulo da Janela
        ' The search form receives this method as a string, so renaming LocalizarContato means
        ' changing this value too, and the method must stay Public for another form to reach it.
        formPesquisa.pMetodoOrigem = "LocalizarContato" 'Método do formulário que retorna o Código.
        formPesquisa.SetarDadosPesquisa("contatos", "")
        formPesquisa.Show(Me)
    End Sub

    Private Sub botaoFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoFechar.Click
        Me.Close()
    End Sub
    Private Sub limparCampos()
        txtId.Text = ""
        txtNome.Text = ""
        txtEndereco.Text = ""
        txtCep.Text = ""
        txtCidade.Text = ""
        txtUf.Text = ""
        txtEmail.Text = ""
        txtTelefone.Text = ""
        txtCelular.Text = ""
        txtFax.Text = ""
        txtEmailAlternativo.Text = ""
        ' Emptying txtId is what makes the next save an INSERT, and the linked-client list is
        ' cleared so it never shows the clients of a previous contact.
        lvClientes.Items.Clear()
        ' Moving focus to txtNome fires its GotFocus handler, which selects its text.
        txtNome.Focus()
    End Sub

    'Prepara um texto para ser usado entre aspas simples na instrução SQL
    Private Function SqlTexto(ByVal valor As String) As String
        ' Backslashes are doubled and then single quotes are doubled, so O'Neil becomes O''Neil
        ' and C:\dir becomes C:\\dir before the value is placed between quotes.
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    Private Sub SalvarContato()
        'Verifica se o nome foi preenchido
        If Trim(txtNome.Text) = "" Then
            ' A name made only of spaces counts as empty, and the save stops here before any SQL
            ' is built.
            MsgBox("Por favor, digite o nome do contato!", MsgBoxStyle.Exclamation)
            txtNome.Focus()
            Exit Sub
        End If
        Dim sSQL As String
        'Verifica se trata-se de um novo contato
        If Len(Trim(txtId.Text)) = 0 Then
            'INSERT
            sSQL = "INSERT INTO contatos SET "
            ' The INSERT uses the column = value SET form and leaves id out, so the new row's code
            ' is not taken from the form; every other field is escaped with SqlTexto and quoted.
            sSQL = sSQL & "nome = '" & SqlTexto(txtNome.Text) & "', "
            sSQL = sSQL & "email = '" & SqlTexto(txtEmail.Text) & "', "
            sSQL = sSQL & "email_alternativo = '" & SqlTexto(txtEmailAlternativo.Text) & "', "
            sSQL = sSQL & "telefone = '" & SqlTexto(txtTelefone.Text) & "', "
            sSQL = sSQL & "fax = '" & SqlTexto(txtFax.Text) & "', "
            sSQL = sSQL & "celular = '" & SqlTexto(txtCelular.Text) & "', "
            sSQL = sSQL & "endereco = '" & SqlTexto(txtEndereco.Text) & "', "
            sSQL = sSQL & "cep = '" & SqlTexto(txtCep.Text) & "', "
            sSQL = sSQL & "cidade = '" & SqlTexto(txtCidade.Text) & "', "
            ' This last pair ends with a space instead of a comma, which closes the list of
            ' assignments.
            sSQL = sSQL & "uf = '" & SqlTexto(txtUf.Text) & "' "

            Executar(sSQL, True)

            ' The log message uses the name as typed, not the escaped copy that went into the SQL.
            GravaRastreamento("Cadastrou o contato `" & txtNome.Text & "`.")
        Else
            ' A filled txtId means a contact was loaded through LocalizarContato, so the same
            ' fields are rewritten for that id.
            sSQL = "UPDATE contatos SET "
            sSQL = sSQL & "nome = '" & SqlTexto(txtNome.Text) & "', "
            sSQL = sSQL & "email = '" & SqlTexto(txtEmail.Text) & "', "
            sSQL = sSQL & "email_alternativo = '" & SqlTexto(txtEmailAlternativo.Text) & "', "
            sSQL = sSQL & "telefone = '" & SqlTexto(txtTelefone.Text) & "', "
            sSQL = sSQL & "fax = '" & SqlTexto(txtFax.Text) & "', "
            sSQL = sSQL & "celular = '" & SqlTexto(txtCelular.Text) & "', "
            sSQL = sSQL & "endereco = '" & SqlTexto(txtEndereco.Text) & "', "
            sSQL = sSQL & "cep = '" & SqlTexto(txtCep.Text) & "', "
            sSQL = sSQL & "cidade = '" & SqlTexto(txtCidade.Text) & "', "
            sSQL = sSQL & "uf = '" & SqlTexto(txtUf.Text) & "', "
            ' Only the update stamps data_alteracao, using the local clock in year-month-day and
            ' 24-hour form, so a time such as 2:05:09 PM is written as 14:05:09.
            sSQL = sSQL & "data_alteracao = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "
            ' The id is compared as a quoted text value and escaped like the other fields.
            sSQL = sSQL & "WHERE id = '" & SqlTexto(txtId.Text) & "' "

            Executar(sSQL, True)

            GravaRastreamento("Alterou o cadastro do contato `" & txtNome.Text & "` (Código " & txtId.Text & ").")
        End If
        'Limpar Campos
        limparCampos()
    End Sub

    Private Sub ExcluirContato()
        Dim sSQL As String = ""
        'Verifica se o campo do código está preenchido
        If Len(Trim(txtId.Text)) <> 0 Then
            ' When txtId is blank, nothing happens and no message is shown; otherwise the user
            ' must answer Yes before the row is removed, the deletion is logged and the form is
            ' cleared.
            If MsgBox("Tem certeza de que deseja excluir o usuário `" & txtNome.Text & "`?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                sSQL = "DELETE FROM contatos WHERE id = '" & SqlTexto(txtId.Text) & "' "
                Executar(sSQL, True)

                GravaRastreamento("Excluiu o contato `" & txtNome.Text & "` (Código " & txtId.Text & ").")

                'Efetua a limpeza dos campos
                limparCampos()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Called by the search form with the chosen code. The form is cleared first, so an unknown
    ''' code leaves it empty. It then loads one contacts row and the clients whose id_contato
    ''' matches that row.
    ''' </summary>
    Public Sub LocalizarContato(ByVal codigo As Integer)


        Dim rsCon As New Recordset

        'Limpar os Itens do formulário
        limparCampos()

        'Monta a query
        Dim sSQL As String = "SELECT * "
        sSQL = sSQL & "FROM contatos "
        ' The Integer code is concatenated without quotes, unlike the text id used in the other
        ' statements.
        sSQL = sSQL & "WHERE id = " & codigo & " "

        Consultar(sSQL, rsCon)
        'Carrega os dados nos campos

        With rsCon
            If .RecordCount > 0 Then
                ' Each column is read with IIf, which evaluates both branches, and a database null
                ' becomes an empty string.
                txtId.Text = IIf(IsDBNull(.Fields("id").Value), "", .Fields("id").Value)
                txtNome.Text = IIf(IsDBNull(.Fields("nome").Value), "", .Fields("nome").Value)
                txtEmail.Text = IIf(IsDBNull(.Fields("email").Value), "", .Fields("email").Value)
                txtTelefone.Text = IIf(IsDBNull(.Fields("telefone").Value), "", .Fields("telefone").Value)
                txtCelular.Text = IIf(IsDBNull(.Fields("celular").Value), "", .Fields("celular").Value)
                txtFax.Text = IIf(IsDBNull(.Fields("fax").Value), "", .Fields("fax").Value)
                txtEndereco.Text = IIf(IsDBNull(.Fields("endereco").Value), "", .Fields("endereco").Value)
                txtCep.Text = IIf(IsDBNull(.Fields("cep").Value), "", .Fields("cep").Value)
                txtCidade.Text = IIf(IsDBNull(.Fields("cidade").Value), "", .Fields("cidade").Value)
                txtUf.Text = IIf(IsDBNull(.Fields("uf").Value), "", .Fields("uf").Value)
                txtEmailAlternativo.Text = IIf(IsDBNull(.Fields("email_alternativo").Value), "", .Fields("email_alternativo").Value)

                Dim rsCli As New Recordset

                sSQL = "SELECT id, contrato, nome, cnpj "
                sSQL = sSQL & "FROM clientes "
                ' The client query filters on the id just written into txtId, escaped as text, and
                ' sorts the clients by name.
                sSQL = sSQL & "WHERE id_contato = '" & SqlTexto(txtId.Text) & "' "
                sSQL = sSQL & "ORDER BY nome "

                Consultar(sSQL, rsCli)

                With rsCli

                    If .RecordCount > 0 Then
                        ' The cursor moves to the last row and back before the loop, so reading
                        ' starts at the first client.
                        .MoveLast()
                        .MoveFirst() 'Volta para o primeiro registro 
                        lvClientes.Items.Clear()
                        Do While Not .EOF
                            ' Column 0 holds the client id, which the double-click handler later
                            ' reads back to open that client; the other columns receive contrato,
                            ' nome and cnpj as text.
                            ListItens = lvClientes.Items.Add(rsCli.Fields("id").Value)
                            ListItens.SubItems.Add(rsCli.Fields("contrato").Value.ToString)
                            ListItens.SubItems.Add(rsCli.Fields("nome").Value.ToString)
                            ListItens.SubItems.Add(rsCli.Fields("cnpj").Value.ToString)
                            ' The count is checked after each add, so the 2nd, 4th, 6th rows and
                            ' so on get a WhiteSmoke background, which stripes the list.
                            If lvClientes.Items.Count Mod 2 = 0 Then lvClientes.Items(lvClientes.Items.Count - 1).BackColor = Color.WhiteSmoke
                            .MoveNext()
                        Loop
                    End If

                End With
                'Seleciona toda a informação contida no campo
                txtId.SelectAll()
            End If
        End With
    End Sub
    ''' <summary>
    ''' This handler and each GotFocus handler below select the whole value, so typing replaces it
    ''' instead of appending to it.
    ''' </summary>
    Private Sub txtNome_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.GotFocus
        'Seleciona toda a informação contida no campo
        txtNome.SelectAll()
    End Sub

    Private Sub txtEmail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.GotFocus
        'Seleciona toda a informação contida no campo
        txtEmail.SelectAll()
    End Sub

    Private Sub txtTelefone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelefone.GotFocus
        'Seleciona toda a informação contida no campo
        txtTelefone.SelectAll()
    End Sub

    Private Sub txtFax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFax.GotFocus
        'Seleciona toda a informação contida no campo
        txtFax.SelectAll()
    End Sub

    Private Sub txtCelular_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCelular.GotFocus
        'Seleciona toda a informação contida no campo
        txtCelular.SelectAll()
    End Sub

    Private Sub txtEndereco_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndereco.GotFocus
        'Seleciona toda a informação contida no campo
        txtEndereco.SelectAll()
    End Sub

    Private Sub txtCep_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCep.GotFocus
        'Seleciona toda a informação contida no campo
        txtCep.SelectAll()
    End Sub

    Private Sub txtCidade_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCidade.GotFocus
        'Seleciona toda a informação contida no campo
        txtCidade.SelectAll()
    End Sub

    Private Sub txtUf_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUf.GotFocus
        'Seleciona toda a informação contida no campo
        txtUf.SelectAll()
    End Sub

    Private Sub txtEmailAlternativo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmailAlternativo.GotFocus
        'Seleciona toda a informação contida no campo
        txtEmailAlternativo.SelectAll()
    End Sub

    Private Sub frmCadastroContatos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Traz o Formulário pai para frente, mesmo com o botão voltar para redução 
        Owner.BringToFront()
    End Sub

    ''' <summary>
    ''' Ctrl shortcuts go through PerformClick, so N, S and E pass the same administrator check as
    ''' the buttons, and SuppressKeyPress keeps the letter from being typed into the focused box.
    ''' </summary>
    Private Sub frmCadastroContatos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Tratamento das Teclas de Atalho
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    botaoNovo.PerformClick()

                Case Keys.S
                    e.SuppressKeyPress = True
                    botaoSalvar.PerformClick()

                Case Keys.E 'Excluir
                    e.SuppressKeyPress = True
                    botaoExcluir.PerformClick()

                Case Keys.L 'Procurar
                    e.SuppressKeyPress = True
                    botaoProcurar.PerformClick()
            End Select
        Else
            ' Without Ctrl, Escape closes the form and F3 opens the search, the same action as
            ' Ctrl+L.
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    botaoFechar.PerformClick()

                Case Keys.F3
                    e.SuppressKeyPress = True
                    botaoProcurar.PerformClick()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Opens the client form with frmPrincipal as its owner, then loads the client whose id is the
    ''' text in column 0 of the first selected row, passing False as the second argument.
    ''' </summary>
    Private Sub lvClientes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvClientes.DoubleClick
        ' frmCadastroClientes is used through its default instance; if Show throws, the form is
        ' only focused, and in both cases the client is loaded afterwards.
        Try
            'Tenta abrir a tela
            frmCadastroClientes.Show(frmPrincipal)

        Catch ex As Exception
            'Se já estiver aberta, apenas apresenta
            frmCadastroClientes.Focus()
        End Try

        'Efetua a localização do cliente de acordo com o ID selecionado
        frmCadastroClientes.localizarCliente(CInt(lvClientes.SelectedItems.Item(0).SubItems(0).Text), False)
    End Sub

    Private Sub frmCadastroContatos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the Windows Explorer visual style to the list view through its native handle.
        SetWindowTheme(lvClientes.Handle, "explorer", Nothing)
    End Sub
End Class
