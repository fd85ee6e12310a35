Module modDatabase

    Private cnConexao As New Connection
    Private ReadOnly chaveConexao As String = "HKEY_CURRENT_USER\Software\Fornecedor Exemplo\" & nomeSistema & "\MySQL"

    ' Sub - LerConexaoMySql
    ' Description - Lê do registro os parâmetros de conexão com o servidor MySQL
    Public Sub LerConexaoMySql()
        mySqlHostName = CStr(My.Computer.Registry.GetValue(chaveConexao, "Hostname", "localhost"))
        mySqlPort = CStr(My.Computer.Registry.GetValue(chaveConexao, "Port", "3306"))
        mySqlUserName = CStr(My.Computer.Registry.GetValue(chaveConexao, "Username", "fatg3"))
        mySqlPassWord = CStr(My.Computer.Registry.GetValue(chaveConexao, "Password", "fatg3"))
    End Sub

    ' Sub - GravarConexaoMySql
    ' Description - Grava no registro os parâmetros de conexão e reconecta com eles
    Public Function GravarConexaoMySql(ByVal host As String, ByVal porta As String, ByVal usuarioMySql As String, ByVal senha As String) As Boolean
        My.Computer.Registry.SetValue(chaveConexao, "Hostname", host)
        My.Computer.Registry.SetValue(chaveConexao, "Port", porta)
        My.Computer.Registry.SetValue(chaveConexao, "Username", usuarioMySql)
        My.Computer.Registry.SetValue(chaveConexao, "Password", senha)
        Call LerConexaoMySql()
        Desconectar()
        Return Conectar()
    End Function

    ' Function - Conectar
    ' Description - Abre a conexão com o servidor MySQL (dados de modPrincipal), se ainda não estiver aberta
    Public Function Conectar() As Boolean
        If cnConexao.State = 1 Then Return True
        Try
            cnConexao.Open("Server=" & mySqlHostName & ";Port=" & IIf(mySqlPort = "", "3306", mySqlPort) & ";" & _
                           "Uid=" & mySqlUserName & ";Pwd=" & mySqlPassWord & ";" & _
                           IIf(mySqlDataBase = "", "", "Database=" & mySqlDataBase & ";") & _
                           "CharSet=utf8;TreatTinyAsBoolean=false;Connection Timeout=5")
            Return True
        Catch ex As Exception
            cnConexao.Close()
            Return False
        End Try
    End Function

    ' Sub - Desconectar
    ' Description - Fecha a conexão; a próxima consulta conecta de novo
    Public Sub Desconectar()
        cnConexao.Close()
    End Sub

    Private Function NovoComando(ByVal sql As String, ByVal parametros() As Object) As Command
        Dim cmd As New Command
        cmd.ActiveConnection = cnConexao
        cmd.CommandText = sql
        For Each valor In parametros
            cmd.Parameters.Append(cmd.CreateParameter(Value:=valor))
        Next
        Return cmd
    End Function

    ' Function - Consultar
    ' Description - Executa uma consulta e devolve as linhas no recordset (vazio em caso de erro)
    ' Params - parametros - valores dos '?' do comando, em ordem
    Public Function Consultar(ByVal sql As String, ByRef rs As Recordset, ByVal ParamArray parametros() As Object) As Boolean
        If rs Is Nothing Then rs = New Recordset
        rs.Close()
        If Not Conectar() Then Return False
        Try
            rs.Open(NovoComando(sql, parametros))
            Return True
        Catch ex As Exception
            rs.Close()
            Return False
        End Try
    End Function

    ' Function - Executar
    ' Description - Executa um comando que não retorna linhas
    ' Params - mostrarErro - exibe a mensagem de erro
    '          parametros  - valores dos '?' do comando, em ordem
    Public Function Executar(ByVal sql As String, ByVal mostrarErro As Boolean, ByVal ParamArray parametros() As Object) As Boolean
        Try
            If Not Conectar() Then Throw New Exception("Não foi possível conectar ao servidor MySQL (" & mySqlHostName & ").")
            NovoComando(sql, parametros).Execute()
            Return True
        Catch ex As Exception
            If mostrarErro Then MsgBox("Erro ao executar o comando:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ' Function - GetLastInsertID
    ' Description - Retorna o id gerado pelo último INSERT desta conexão (0 quando desconhecido)
    Public Function GetLastInsertID(ByVal tabela As String) As Integer
        Dim rs As New Recordset
        If Consultar("SELECT LAST_INSERT_ID() AS `id` ", rs) AndAlso rs.RecordCount > 0 Then Return CInt(rs.Fields("id").Value)
        Return 0
    End Function

    ' Function - ExecutarClienteMySql
    ' Description - Executa um cliente do MariaDB/MySQL (mysqldump, mysql) com os parâmetros da conexão atual,
    '               lendo a entrada do arquivo dado (se houver); retorna "" se concluído ou a mensagem de erro
    Public Function ExecutarClienteMySql(ByVal programa As String, ByVal argumentos As String, Optional ByVal arquivoEntrada As String = "") As String
        Dim psi As New ProcessStartInfo(programa, "--protocol=TCP --host=""" & mySqlHostName & """ --port=" & IIf(mySqlPort = "", "3306", mySqlPort) & " --user=""" & mySqlUserName & """ " & argumentos)
        psi.UseShellExecute = False
        psi.CreateNoWindow = True
        psi.RedirectStandardInput = arquivoEntrada <> ""
        psi.RedirectStandardError = True
        psi.EnvironmentVariables("MYSQL_PWD") = mySqlPassWord
        Try
            Using p As Process = Process.Start(psi)
                Dim erros = p.StandardError.ReadToEndAsync()
                If arquivoEntrada <> "" Then
                    Using entrada As IO.Stream = IO.File.OpenRead(arquivoEntrada)
                        entrada.CopyTo(p.StandardInput.BaseStream)
                    End Using
                    p.StandardInput.Close()
                End If
                p.WaitForExit()
                If p.ExitCode <> 0 Then Return erros.Result.Trim()
            End Using
        Catch ex As Exception
            Return ex.Message
        End Try
        Return ""
    End Function

End Module
