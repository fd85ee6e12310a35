Imports System.Threading
Imports System.IO

Module modAutoUpdateInternet

    ''' <summary>
    ''' Base address for the remote list: the file fetched is this base plus the entry assembly name
    ''' plus "/update.dat".
    ''' </summary>
    Public strRemotePath As String = "http://updates.example/update/"
    Public strAssemblyName As String = System.Reflection.Assembly.GetEntryAssembly().GetName().Name
    Public threadAutoUpdate As Thread
    ''' <summary>
    ''' Stays "" until a background check ends. It is then set to "S" if any listed file is missing
    ''' or newer here, and to "N" otherwise or after any failure, so other code can poll it.
    ''' </summary>
    Public strAtualizacaoDisponivel As String = ""
    Public bolVerificacaoInicial As Boolean = True

#Region " Update.dat Maker "

    ''' <summary>
    ''' Builds update.dat from the application directory, one line per file in the form
    ''' "name;version;UTC last write time", leaving out update.dat and version.dat. The old list is
    ''' deleted first, so a directory with no other files ends with no list at all.
    ''' </summary>
    Sub MontaUpdateDat()
        Dim infoDir As New DirectoryInfo(My.Application.Info.DirectoryPath)
        Dim infoFiles() As FileInfo
        Dim infoFile As FileInfo
        Dim linhaArquivo As String = ""

        Try
            File.Delete(My.Application.Info.DirectoryPath + "\update.dat")
        Catch ex As Exception
            MsgBox("Ocorreu um erro ao tentar excluir o arquivo `update.dat`!" + vbCrLf + _
                   vbCrLf + _
                   ex.Message, MsgBoxStyle.Critical)
            Return
        End Try

        infoFiles = infoDir.GetFiles

        For Each infoFile In infoFiles
            Select Case infoFile.Name
                Case "update.dat"
                    'ignora
                Case "version.dat"
                    'ignora
                Case Else
                    ' The date is written with CStr and read back in ArquivoDesatualizado by
                    ' implicit conversion, both in the current culture, so the list must be read
                    ' under the same date format it was built with.
                    linhaArquivo = linhaArquivo + infoFile.Name + ";" + modAutoUpdateInternet.GetFileVersion(infoFile.FullName) + ";" + _
                    CStr(infoFile.LastWriteTimeUtc) + vbCrLf
            End Select
        Next

        If linhaArquivo <> "" Then
            Try
                File.WriteAllText(My.Application.Info.DirectoryPath + "\update.dat", linhaArquivo)
            Catch ex As Exception
                MsgBox("Ocorreu um erro ao tentar gravar o arquivo `update.dat`!" + vbCrLf + _
                       vbCrLf + _
                       ex.Message, MsgBoxStyle.Critical)
                Return
            End Try
        End If

        MsgBox("Concluído!", MsgBoxStyle.Information)

    End Sub

    Function GetFileVersion(ByVal pArquivo As String) As String
        Dim myFileVersionInfo As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(pArquivo)

        GetFileVersion = myFileVersionInfo.FileMajorPart & "." & _
                         myFileVersionInfo.FileMinorPart & "." & _
                         myFileVersionInfo.FileBuildPart & "." & _
                         myFileVersionInfo.FilePrivatePart

    End Function

#End Region

#Region " Check Up-To-Date "

    ''' <summary>
    ''' Runs the check on a background thread so startup is not held up, and IsBackground lets the
    ''' process exit without waiting for it.
    ''' </summary>
    Sub IniciaVerificacao()
        threadAutoUpdate = New Thread(AddressOf modAutoUpdateInternet.VerificaAtualizacao)
        threadAutoUpdate.IsBackground = True
        threadAutoUpdate.Start()
    End Sub

    Sub VerificaAtualizacao()
        Dim linhasUpdateFile() As String
        Dim linha As String

        Dim bAtualizacaoDisp As Boolean = False

        Try
            ' The local copy is deleted before downloading, so a failed download cannot leave an
            ' earlier list to be read; any download error ends with "N".
            File.Delete(My.Application.Info.DirectoryPath + "\update.dat")

            My.Computer.Network.DownloadFile(strRemotePath + strAssemblyName + "/update.dat", _
                                             My.Application.Info.DirectoryPath + "\update.dat")
        Catch
            strAtualizacaoDisponivel = "N"
            Return
        End Try

        Try
            linhasUpdateFile = File.ReadAllLines(My.Application.Info.DirectoryPath + "\update.dat")

            ' The lines are already in memory, so a failure to delete the file is ignored.
            Try
                File.Delete(My.Application.Info.DirectoryPath + "\update.dat")
            Catch
            End Try

            For Each linha In linhasUpdateFile
                ' The loop does not stop at the first outdated file. A malformed line anywhere
                ' throws and falls into the Catch below, which gives "N" even if an earlier line
                ' had found an update.
                If ArquivoDesatualizado(linha) Then bAtualizacaoDisp = True
            Next
        Catch
            ' Lista ilegível ou com uma linha sem versão ou data válidas: como sem lista, nada a atualizar
            strAtualizacaoDisponivel = "N"
            Return
        End Try

        If bAtualizacaoDisp = True Then
            strAtualizacaoDisponivel = "S"
        Else
            strAtualizacaoDisponivel = "N"
        End If

    End Sub

    ' Function - ArquivoDesatualizado
    ' Description - Indica se o arquivo de uma linha do update.dat (nome;versão;data) falta no programa ou é mais novo que o dele
    Function ArquivoDesatualizado(ByVal linha As String) As Boolean
        ' Each line needs at least three ";" fields and a four-part version, otherwise indexing
        ' throws to the caller; the result stays False when no branch sets it.
        Dim arrayLinha() As String = linha.Split(";"c)
        Dim remUpdateFile As String = arrayLinha(0)
        Dim versaoRemota() As String = arrayLinha(1).Split("."c)
        Dim dataRemota As DateTime = arrayLinha(2)

        If File.Exists(My.Application.Info.DirectoryPath + "\" + remUpdateFile) Then
            If versaoRemota(0) = "0" And versaoRemota(1) = "0" And versaoRemota(2) = "0" And versaoRemota(3) = "0" Then
                ' pré formatação da versão inicial
                If dataRemota >= File.GetLastWriteTimeUtc(My.Application.Info.DirectoryPath + "\" + remUpdateFile) Then
                    ArquivoDesatualizado = True
                End If
            ElseIf New Version(arrayLinha(1)) > New Version(modAutoUpdateInternet.GetFileVersion(My.Application.Info.DirectoryPath + "\" + remUpdateFile)) Then
                ArquivoDesatualizado = True
            End If
        Else
            ' A listed file that does not exist locally always counts as outdated.
            ArquivoDesatualizado = True
        End If
    End Function

#End Region

End Module
