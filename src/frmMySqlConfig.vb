''' <summary>
''' Edits the MySQL connection parameters. On load it rereads them from the registry with
''' LerConexaoMySql. Salvar passes the trimmed host, port and user and the untrimmed password to
''' GravarConexaoMySql, which stores them and reconnects.
''' </summary>
Public Class frmMySqlConfig

    Private Sub frmMySqlConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LerConexaoMySql()
        txtHost.Text = mySqlHostName
        txtPorta.Text = mySqlPort
        txtUsuario.Text = mySqlUserName
        txtSenha.Text = mySqlPassWord
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        If GravarConexaoMySql(txtHost.Text.Trim, txtPorta.Text.Trim, txtUsuario.Text.Trim, txtSenha.Text) Then
            MsgBox("Parâmetros gravados. Conexão com o servidor MySQL estabelecida.", MsgBoxStyle.Information)
            Me.Close()
        Else
            ' The values stay saved even when connecting fails, and the window stays open for
            ' correction.
            MsgBox("Parâmetros gravados, mas não foi possível conectar ao servidor MySQL (" & mySqlHostName & ").", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        Me.Close()
    End Sub

End Class
