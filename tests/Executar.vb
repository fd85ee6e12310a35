' Ponto de entrada dos testes: roda o xunit neste processo, para que o executável dos testes
' seja a "entry assembly" e a pasta do programa (My.Application.Info.DirectoryPath) seja a
' pasta onde estão o programa e seus arquivos, como na instalação.
Module Executar
    ' Sai sem esperar o encerramento do Mono, que pode travar com as janelas e threads deixadas pelos testes
    Private Declare Sub SairImediatamente Lib "libc" Alias "_exit" (ByVal codigo As Integer)

    Function Main(ByVal args As String()) As Integer
        Dim passaram, falharam As Integer
        ' Como nas máquinas dos usuários: números e datas no formato brasileiro (1.234,56 e dd/MM/yyyy)
        Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("pt-BR")
        Dim fim As New Threading.ManualResetEvent(False)
        Using runner = Xunit.Runners.AssemblyRunner.WithoutAppDomain(GetType(Executar).Assembly.Location)
            Dim atual As String = "", inicio As Date = Now
            runner.OnTestStarting = Sub(i)
                                        atual = i.TestDisplayName
                                        inicio = Now
                                    End Sub
            runner.OnTestPassed = Sub(i) passaram += 1
            runner.OnTestFailed = Sub(i)
                                      falharam += 1
                                      Console.WriteLine("[FALHOU] " & i.TestDisplayName & ": " & i.ExceptionMessage & vbLf & i.ExceptionStackTrace)
                                  End Sub
            runner.OnExecutionComplete = Sub(i) fim.Set()
            runner.Start(If(args.Length > 0, args(0), Nothing), parallel:=False)
            ' Um teste parado (uma janela modal sem resposta) encerra a execução com falha
            While Not fim.WaitOne(1000)
                If Now > inicio.AddMinutes(3) Then
                    Console.WriteLine("[FALHOU] " & atual & ": parado há mais de 3 minutos")
                    Console.WriteLine(passaram & " passed, " & falharam + 1 & " failed")
                    Console.Out.Flush()
                    SairImediatamente(1)
                End If
            End While
            While runner.Status <> Xunit.Runners.AssemblyRunnerStatus.Idle
                Threading.Thread.Sleep(50)
            End While
        End Using
        Console.WriteLine(passaram & " passed, " & falharam & " failed")
        Console.Out.Flush()
        SairImediatamente(If(falharam = 0 And passaram > 0, 0, 1))
        Return 1
    End Function
End Module
