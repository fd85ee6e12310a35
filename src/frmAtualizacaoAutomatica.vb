''' <summary>
''' Downloads newer program files from the update server and hands their installation to a batch
''' script. ExecutarAtualizacao fetches update.dat and downloads each valid, outdated entry into a
''' fresh Update folder. It then writes update.bat, which stops the running executable, copies the
''' files over the program folder and starts it again. Any failure, or nothing to download, shows a
''' message and closes the form. Closing brings the owner forward and disposes the form.
''' </summary>
Public Class frmAtualizacaoAutomatica

    ' Sub - ExecutarAtualizacao
    ' Description - Baixa do servidor de atualização (strRemotePath) os arquivos do update.dat mais novos que os do
    '               programa para a pasta Update e grava o update.bat que os copia, como na atualização pela rede
    Public Sub ExecutarAtualizacao()
        Dim pastaUpdate As String = My.Application.Info.DirectoryPath + "\Update"
        Dim urlBase As String = strRemotePath + strAssemblyName + "/"
        Dim proxyHost As String = GetProxyHost()
        Dim dados As IO.Stream
        Dim linhas() As String
        Dim nomeArquivo As String
        Dim erro As String
        Dim updInfo As String
        Dim exe As String = strAssemblyName + ".exe"
        Dim baixados As New List(Of String)

        ' GetProxyHost and GetProxyPort combine into host:port, or the bare host when no port is
        ' set, and that value is used for every download below.
        If GetProxyPort() <> "" Then proxyHost = proxyHost + ":" + GetProxyPort()

        lblArquivo.Text = "Verificando atualizações..."
        Application.DoEvents()

        ' This overload returns the list as a stream, or Nothing on failure, which ends the update
        ' before any folder is touched.
        dados = DownloadFile(urlBase + "update.dat", GetProxyStatus(), proxyHost, GetProxyUser(), GetProxyPass())
        If dados Is Nothing Then
            MsgBox("Não foi possível obter o arquivo `" + urlBase + "update.dat`!", MsgBoxStyle.Critical)
            Me.Close()
            Return
        End If
        ' Lines may end in CRLF or LF; blank lines are dropped so each entry describes one file.
        linhas = New IO.StreamReader(dados).ReadToEnd().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)

        ' The Update folder is recreated empty so the batch copies only files fetched in this run.
        If IO.Directory.Exists(pastaUpdate) Then IO.Directory.Delete(pastaUpdate, True)
        IO.Directory.CreateDirectory(pastaUpdate)

        For Each linha In linhas
            nomeArquivo = linha.Split(";"c)(0)
            ' The first semicolon field is the file name; the whole line goes to
            ' ArquivoDesatualizado, which decides whether the local copy is older.
            If Not NomeArquivoValido(nomeArquivo) OrElse Not ArquivoDesatualizado(linha) Then Continue For

            erro = DownloadFile(urlBase + nomeArquivo, pastaUpdate + "\" + nomeArquivo, ProgressBar1, lblArquivo, lblProgresso, GetProxyStatus(), proxyHost, GetProxyUser(), GetProxyPass())
            ' This overload returns an error text, empty on success, and one failed file aborts
            ' the whole update.
            If erro <> "" Then
                MsgBox("Ocorreu um erro ao baixar o arquivo `" + nomeArquivo + "`!" + vbCrLf + vbCrLf + erro, MsgBoxStyle.Critical)
                Me.Close()
                Return
            End If
            baixados.Add(nomeArquivo)
        Next

        If baixados.Count = 0 Then
            MsgBox("O sistema já está atualizado!", MsgBoxStyle.Information)
            Me.Close()
            Return
        End If

        ''Arquivo de lote que espera o sistema ser finalizado, copia os arquivos baixados e o inicia novamente.
        updInfo = "@ECHO OFF" + vbCrLf + vbCrLf + ":loop" + vbCrLf
        ' The batch loops: it kills the executable, then FIND sets ERRORLEVEL 0 while TASKLIST
        ' still shows it, so copying starts only after the program has exited.
        updInfo = updInfo + "TASKKILL /IM " + exe + vbCrLf
        updInfo = updInfo + "TASKLIST /FI ""IMAGENAME eq " + exe + """ 2>NUL | FIND /I /N """ + exe + """>NUL" + vbCrLf
        updInfo += "IF ""%ERRORLEVEL%""==""0"" GOTO loop" + vbCrLf + vbCrLf + ":copia" + vbCrLf
        For Each nomeArquivo In baixados
            updInfo = updInfo + "COPY """ + pastaUpdate + "\" + nomeArquivo + """ """ + My.Application.Info.DirectoryPath + "\" + nomeArquivo + """" + vbCrLf
        Next
        updInfo += vbCrLf + ":inicia" + vbCrLf
        updInfo = updInfo + "CD """ + My.Application.Info.DirectoryPath + """" + vbCrLf
        updInfo = updInfo + "START " + exe
        IO.File.WriteAllText(My.Application.Info.DirectoryPath + "\update.bat", updInfo, System.Text.Encoding.Default)

        lblArquivo.Text = "Atualização baixada: " & baixados.Count & " arquivo(s)."
        MsgBox("As atualizações foram baixadas." + vbCrLf + vbCrLf + _
               "Clique em OK para que o sistema seja finalizado e atualizado. Ao término do processo, o sistema será iniciado novamente.", MsgBoxStyle.Information)

        ''O arquivo de lote só é executado no Windows.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            ' Shell does not wait, so this method returns while the batch kills this program,
            ' copies the files and restarts it.
            Shell(My.Application.Info.DirectoryPath + "\update.bat", AppWinStyle.NormalFocus, False)
        End If
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmAtualizacaoAutomatica_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmAtualizacaoAutomatica_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.SuppressKeyPress = True
                Me.btFechar.PerformClick()
        End Select
    End Sub

End Class
