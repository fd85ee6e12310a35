Imports System.IO
Imports System.Text

Module modAutoUpdateLan

    ''' <summary>
    ''' Reads the update folder from config and does nothing if it is empty or missing. If the first
    ''' line of the list carries a higher version, it stages the files in a local Update folder,
    ''' writes a batch that closes the app, copies them over and restarts it, and starts that batch.
    ''' Otherwise it removes leftovers from an earlier update.
    ''' </summary>
    Sub CheckUpdate()
        ' Função responsável pela atualização automática do Software

        Dim remotePath As String
        remotePath = getConfig("AutoUpdate.RemotePath")

        If remotePath = "" Then Exit Sub

        ' pegando versão atual do sistema
        Dim sysVersion As Integer
        ' Versions are compared as whole numbers, so ProductVersion must convert to an Integer.
        sysVersion = Application.ProductVersion

        ' pegando versão do Update.dat lido na rede --- evitando notação científica
        Dim updVersion As Integer
        updVersion = 0

        ' controles de arquivos
        Dim remoteFile As String
        Dim updFile As String
        Dim updInfo As String

        remoteFile = ""
        updFile = ""

        updInfo = ""

        ' está aqui --- verificando se diretório de atualização existe
        If Directory.Exists(remotePath) Then

            If File.Exists(remotePath + "\" + System.Reflection.Assembly.GetEntryAssembly().GetName().Name + "\update.dat") = True Then

                Dim updLinhas() As String
                Dim linha As String

                updLinhas = File.ReadAllLines(remotePath + "\" + System.Reflection.Assembly.GetEntryAssembly().GetName().Name + "\update.dat")
                ' The first line must contain a "|", and the text before it is the list's version:
                ' "12|app.exe" gives 12.
                updVersion = Left(updLinhas(0), InStr(updLinhas(0), "|") - 1)

                If updVersion > sysVersion Then
                    ' existe uma nova versão --- informando ao usuário
                    MsgBox("Existe uma atualização disponível." + vbCrLf + _
                           vbCrLf + _
                           "Clique em OK para que o sistema seja finalizado e atualizado. Ao término do processo, o sistema será iniciado novamente.", MsgBoxStyle.Information)

                    ' começando o "arregaço" da porrada
                    If Directory.Exists(My.Application.Info.DirectoryPath + "\Update") Then Directory.Delete(My.Application.Info.DirectoryPath + "\Update", True)

                    ' The Update folder is deleted and recreated before copying because File.Copy
                    ' without overwrite throws when the target already exists.
                    Directory.CreateDirectory(My.Application.Info.DirectoryPath + "\Update")

                    updInfo = "@ECHO OFF" + vbCrLf + vbCrLf
                    updInfo += ":loop" + vbCrLf
                    ' TASKKILL asks the running app to close, and TASKLIST piped to FIND sets
                    ' ERRORLEVEL to 0 while the exe is still listed, so the batch loops until it
                    ' has exited; a running exe cannot be overwritten.
                    updInfo = updInfo + "TASKKILL /IM " + System.Reflection.Assembly.GetEntryAssembly().GetName().Name + ".exe" + vbCrLf
                    updInfo = updInfo + "TASKLIST /FI ""IMAGENAME eq " + System.Reflection.Assembly.GetEntryAssembly().GetName().Name + ".exe"" 2>NUL | FIND /I /N """ + System.Reflection.Assembly.GetEntryAssembly().GetName().Name + ".exe"">NUL" + vbCrLf
                    updInfo += "IF ""%ERRORLEVEL%""==""0"" GOTO loop" + vbCrLf + vbCrLf
                    updInfo += ":copia" + vbCrLf

                    For Each linha In updLinhas
                        Dim nomeArquivo As String
                        ' The name is the text after the first "|", or else the whole line, so the
                        ' first line's version prefix is stripped and its file is copied too:
                        ' "12|app.exe" gives "app.exe".
                        If InStr(linha, "|") > 0 Then
                            nomeArquivo = Mid(linha, InStr(linha, "|") + 1)
                        Else
                            nomeArquivo = linha
                        End If

                        ' A rejected name is neither copied nor written into the batch.
                        If Not NomeArquivoValido(nomeArquivo) Then Continue For

                        remoteFile = remotePath + "\" + System.Reflection.Assembly.GetEntryAssembly().GetName().Name + "\" + nomeArquivo
                        updFile = My.Application.Info.DirectoryPath + "\Update\" + nomeArquivo

                        File.Copy(remoteFile, updFile)

                        ' Both paths are quoted so that folders with spaces survive as single COPY
                        ' arguments.
                        updInfo = updInfo + "COPY """ + updFile + """ """ + My.Application.Info.DirectoryPath + "\" + nomeArquivo + """" + vbCrLf
                    Next

                    updInfo += vbCrLf
                    updInfo += ":inicia" + vbCrLf
                    updInfo = updInfo + "CD """ + My.Application.Info.DirectoryPath + """" + vbCrLf
                    updInfo = updInfo + "START " + System.Reflection.Assembly.GetEntryAssembly().GetName().Name + ".exe"

                    File.WriteAllText(My.Application.Info.DirectoryPath + "\update.bat", updInfo, System.Text.Encoding.Default)
                    ' With Wait set to False, Shell returns at once, so the batch runs alongside
                    ' this process and its TASKKILL loop is what closes the app.
                    Shell(My.Application.Info.DirectoryPath + "\update.bat", AppWinStyle.NormalFocus, False)

                Else

                    ' No newer version exists, so a staging folder and batch left by an earlier
                    ' update are cleared.
                    If Directory.Exists(My.Application.Info.DirectoryPath + "\Update") Then Directory.Delete(My.Application.Info.DirectoryPath + "\Update", True)
                    If File.Exists(My.Application.Info.DirectoryPath + "\update.bat") Then File.Delete(My.Application.Info.DirectoryPath + "\update.bat")

                End If

            Else

                ' With the list missing, answering No runs End, which stops the application at
                ' once; Yes carries on without updating.
                If MsgBox("Houve um problema na execução da atualização automática!" + vbCrLf + _
                          vbCrLf + _
                          "Descrição do erro:" + vbCrLf + _
                          " - O arquivo `" + remotePath + "\" + System.Reflection.Assembly.GetEntryAssembly().GetName().Name + "\update.dat` não existe!" + vbCrLf + _
                          vbCrLf + _
                          "Deseja continuar executando o sistema sem verificar as atualizações automáticas?", _
                          MsgBoxStyle.Critical + _
                          MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    End

                End If


            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts only a plain file name that is safe to place in the batch.
    ''' </summary>
    Friend Function NomeArquivoValido(ByVal nome As String) As Boolean
        ' aceita apenas um nome de arquivo simples, sem diretórios nem caracteres especiais do lote
        If String.IsNullOrEmpty(nome) Then Return False
        ' Characters invalid in file names include the path separators, so "..\x.dll" is rejected.
        If nome.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then Return False
        ' "%" would be expanded by the batch interpreter, so "a%b.dll" is rejected.
        If nome.IndexOf("%"c) >= 0 Then Return False
        ' Rejects names made only of dots and spaces, such as "..", which would point at a folder
        ' rather than a file.
        If nome.Trim(" "c, "."c) = "" Then Return False
        Return True
    End Function

End Module
