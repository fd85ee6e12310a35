Imports System.Threading
Imports System.IO

Module modAutoUpdateInternet

    Public strRemotePath As String = "http://updates.example/update/"
    Public strAssemblyName As String = System.Reflection.Assembly.GetEntryAssembly().GetName().Name
    Public threadAutoUpdate As Thread
    Public strAtualizacaoDisponivel As String = ""
    Public bolVerificacaoInicial As Boolean = True

#Region " Update.dat Maker "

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

    Sub IniciaVerificacao()
        threadAutoUpdate = New Thread(AddressOf modAutoUpdateInternet.VerificaAtualizacao)
        threadAutoUpdate.IsBackground = True
        threadAutoUpdate.Start()
    End Sub

    Sub VerificaAtualizacao()
        Dim remUpdateFile As String
        Dim linhasUpdateFile() As String
        Dim linha As String
        Dim arrayLinha() As String
        Dim dateLocal As DateTime
        Dim versaoMobile() As String

        Dim bAtualizacaoDisp As Boolean = False

        Try
            File.Delete(My.Application.Info.DirectoryPath + "\update.dat")

            My.Computer.Network.DownloadFile(strRemotePath + strAssemblyName + "/update.dat", _
                                             My.Application.Info.DirectoryPath + "\update.dat")
        Catch
            strAtualizacaoDisponivel = "N"
            Return
        End Try

        linhasUpdateFile = File.ReadAllLines(My.Application.Info.DirectoryPath + "\update.dat")

        Try
            File.Delete(My.Application.Info.DirectoryPath + "\update.dat")
        Catch
        End Try

        remUpdateFile = ""
        For Each linha In linhasUpdateFile
            arrayLinha = linha.Split(";"c)
            remUpdateFile = arrayLinha(0)
            versaoMobile = arrayLinha(1).Split("."c)
            dateLocal = arrayLinha(2)

            If File.Exists(My.Application.Info.DirectoryPath + "\" + remUpdateFile) Then
                If versaoMobile(0) = "0" And versaoMobile(1) = "0" And versaoMobile(2) = "0" And versaoMobile(3) = "0" Then
                    ' pré formatação da versão inicial
                    If dateLocal >= File.GetLastWriteTimeUtc(My.Application.Info.DirectoryPath + "\" + remUpdateFile) Then
                        bAtualizacaoDisp = True
                    End If
                ElseIf arrayLinha(1) > modAutoUpdateInternet.GetFileVersion(My.Application.Info.DirectoryPath + "\" + remUpdateFile) Then
                    bAtualizacaoDisp = True
                End If
            Else
                bAtualizacaoDisp = True
            End If

        Next

        If bAtualizacaoDisp = True Then
            strAtualizacaoDisponivel = "S"
        Else
            strAtualizacaoDisponivel = "N"
        End If

    End Sub

#End Region

End Module
