''' <summary>
''' Restores a backup file into the current company's database by feeding the file to the mysql
''' client as standard input through ExecutarClienteMySql. btProcurarArquivo fills txtArquivo from
''' the open dialog. btExecutar requires that the file exist and that the user confirm the
''' replacement, then shows frmAguarde while the client runs and reports success or the client's
''' error text. Ctrl+E runs the restore and Esc closes the window; closing brings the owner forward
''' and disposes the form.
''' </summary>
Public Class frmMySqlRestore

    Private Sub btProcurarArquivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurarArquivo.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtArquivo.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ' Sub - btExecutar_Click
    ' Description - Após a confirmação, lê o arquivo de back-up no banco de dados da empresa atual, com o cliente mysql
    Private Sub btExecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExecutar.Click
        Dim erro As String

        ' File.Exists returns False for an empty path too, so this single check also covers a
        ' blank field.
        If Not IO.File.Exists(txtArquivo.Text) Then
            MsgBox("O arquivo de back-up informado não existe!", MsgBoxStyle.Exclamation)
            Return
        End If

        ' Answering No returns before anything is run.
        If MsgBox("Os dados atuais do banco de dados `" & strBancoDados & "` serão substituídos pelos do back-up." & vbNewLine & vbNewLine & "Deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Return
        End If

        ''Mostra a tela de Aguarde
        frmAguarde.Show(Me)

        ' Here strBancoDados is the whole argument list, so mysql uses it as the default database
        ' and runs the file's statements there.
        erro = ExecutarClienteMySql("mysql", strBancoDados, txtArquivo.Text)

        ''Esconde a tela de Aguarde
        frmAguarde.Close()

        If erro = "" Then
            MsgBox("Back-up restaurado!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao restaurar o back-up!" & vbNewLine & vbNewLine & erro, MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmMySqlRestore_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmMySqlRestore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.E
                    e.SuppressKeyPress = True
                    Me.btExecutar.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    Me.btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmMySqlRestore_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.gbArquivo.Text = "Arquivo de Back-Up (" & strBancoDados & ")"
    End Sub

End Class
