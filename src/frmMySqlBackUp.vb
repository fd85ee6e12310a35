''' <summary>
''' Backs up the current company's database (strBancoDados) to a .sql file by running mysqldump
''' through ExecutarClienteMySql, which adds the host, port and user of the current connection.
''' btProcurarArquivo proposes a file name and fills txtArquivo. btExecutar requires a path, shows
''' frmAguarde while the dump runs, and then reports success or the client's error text. Ctrl+E runs
''' the backup and Esc closes the window; on closing, the form brings its owner forward and disposes
''' itself.
''' </summary>
Public Class frmMySqlBackUp

    Private Sub btProcurarArquivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurarArquivo.Click
        ' The proposed name joins the database name with the current date and time as
        ' yyyyMMdd_HHmmss, so successive backups get distinct names.
        SaveFileDialog1.FileName = strBancoDados & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".sql"
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            txtArquivo.Text = SaveFileDialog1.FileName
        End If
    End Sub

    ' Sub - btExecutar_Click
    ' Description - Grava o banco de dados da empresa atual no arquivo escolhido, com o mysqldump
    Private Sub btExecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExecutar.Click
        Dim erro As String

        If txtArquivo.Text = "" Then
            MsgBox("Informe o arquivo onde o back-up será gravado!", MsgBoxStyle.Exclamation)
            Return
        End If

        ''Mostra a tela de Aguarde
        frmAguarde.Show(Me)

        erro = ExecutarClienteMySql("mysqldump", "--single-transaction --routines --result-file=""" & txtArquivo.Text & """ " & strBancoDados)

        ''Esconde a tela de Aguarde
        frmAguarde.Close()

        ' An empty string from ExecutarClienteMySql means the client exited with code 0.
        If erro = "" Then
            MsgBox("Back-up concluído!" & vbNewLine & vbNewLine & "Arquivo: " & txtArquivo.Text, MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao criar o back-up!" & vbNewLine & vbNewLine & erro, MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmMySqlBackUp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmMySqlBackUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    Private Sub frmMySqlBackUp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.gbArquivo.Text = "Arquivo de Back-Up (" & strBancoDados & ")"
    End Sub

End Class
