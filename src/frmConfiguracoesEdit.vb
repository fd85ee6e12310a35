''' <summary>
''' Adds or edits one row of the `configuracao` table, which holds a parameter name, value and
''' description. The caller sets novoParametro, and parametro for an edit, before showing the form.
''' Load uses them to choose the mode; when editing, it locks the name and loads the stored value
''' and description. Salvar inserts or updates, logs the change, refreshes the owner's list and
''' closes, while a failed write leaves the form open.
''' </summary>
Public Class frmConfiguracoesEdit

    Public novoParametro As Boolean ' True: inclusão de um parâmetro novo; False: alteração de `parametro`
    Public parametro As String ' Parâmetro a alterar

    Private Sub frmConfiguracoesEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rs As New Recordset

        If novoParametro Then
            Me.Text = "Novo Parâmetro"
            txtParametro.ReadOnly = False
        Else
            Me.Text = "Alterar Parâmetro"
            txtParametro.ReadOnly = True
            txtParametro.Text = parametro
            ' The name is passed as a ? parameter, not spliced into the SQL.
            If Consultar("SELECT `valor`, `descricao` FROM `configuracao` WHERE `parametro` = ? ", rs, parametro) Then
                If rs.RecordCount > 0 Then
                    ' Concatenating with "" turns a null column into an empty string.
                    txtValor.Text = rs.Fields("valor").Value & ""
                    txtDescricao.Text = rs.Fields("descricao").Value & ""
                End If
            End If
            ' When editing, focus starts on the value because the name is locked.
            Me.ActiveControl = txtValor
        End If
    End Sub

    ' Sub - Salvar
    ' Description - Grava o parâmetro (inclui o novo ou altera o existente) e atualiza a lista de frmConfiguracoes
    Private Sub Salvar()
        Dim rs As New Recordset
        Dim gravou As Boolean

        If novoParametro Then
            If Trim(txtParametro.Text) = "" Then
                MsgBox("Por favor, digite o nome do parâmetro!", MsgBoxStyle.Exclamation)
                txtParametro.Focus()
                Exit Sub
            End If
            ' The duplicate check and the insert both use the trimmed name, so names differing
            ' only in outer spaces count as the same parameter.
            Consultar("SELECT `parametro` FROM `configuracao` WHERE `parametro` = ? ", rs, Trim(txtParametro.Text))
            If rs.RecordCount > 0 Then
                MsgBox("O parâmetro `" & Trim(txtParametro.Text) & "` já existe!", MsgBoxStyle.Exclamation)
                txtParametro.SelectAll()
                txtParametro.Focus()
                Exit Sub
            End If
            gravou = Executar("INSERT INTO `configuracao` (`parametro`, `valor`, `descricao`) VALUES (?, ?, ?) ", True, Trim(txtParametro.Text), txtValor.Text, txtDescricao.Text)
        Else
            ' The update targets the name given by the caller, not the text box, which is
            ' read-only in this mode.
            gravou = Executar("UPDATE `configuracao` SET `valor` = ?, `descricao` = ? WHERE `parametro` = ? ", True, txtValor.Text, txtDescricao.Text, parametro)
        End If

        If gravou Then
            GravaRastreamento(IIf(novoParametro, "Incluiu", "Alterou") & " o parâmetro `" & Trim(txtParametro.Text) & "`.")
            ' The list is refreshed only when the owner is frmConfiguracoes; other owners get no
            ' refresh.
            If TypeOf Me.Owner Is frmConfiguracoes Then CType(Me.Owner, frmConfiguracoes).encheListView()
            Me.Close()
        End If
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmConfiguracoesEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' frmConfiguracoes se desabilita ao abrir esta janela: toda saída a habilita de novo.
        If Me.Owner IsNot Nothing Then
            Me.Owner.Enabled = True
            Me.Owner.BringToFront()
        End If
    End Sub

    Private Sub frmConfiguracoesEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+S saves and Escape closes, both through the buttons so their handlers run.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

End Class
