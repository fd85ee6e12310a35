''' <summary>
''' Drives the Tools and Help menus of the main window end to end: database back-up and restore,
''' replacing clients from a spreadsheet, and checking for updates over HTTP or on a network folder.
''' Servidor starts a loopback HttpListener, serves the given files under /&lt;assembly&gt;/ and
''' points strRemotePath at it. The shared pedidos list records every name asked for, so a test can
''' see which files were downloaded. Esperar pumps Windows messages until the asynchronous update
''' check has shown its messages. Planilha writes a minimal .xlsx that the import screen reads.
''' </summary>
Public Class FerramentasTests

    <Fact>
    Public Sub BackUpERestauracaoTrazemDeVoltaALinhaAlterada()
        Dim principal = Entrar()
        Dim arquivo = IO.Path.Combine(IO.Path.GetTempPath(), "fatg3_backup_teste.sql")
        ' File.Delete does not fail when the file is absent. It only clears a back-up left by an
        ' earlier run, so the assertion reflects this run.
        IO.File.Delete(arquivo)
        principal.MenuCriarBackUp.PerformClick()
        Dim backUp = Aberta(Of frmMySqlBackUp)()
        ' Called before the button opens the file dialog, so the chosen path is already set when
        ' the dialog asks.
        EscolherArquivo(arquivo)
        backUp.btProcurarArquivo.PerformClick()
        backUp.btExecutar.PerformClick()
        Assert.Contains("Back-up concluído!" & vbNewLine & vbNewLine & "Arquivo: " & arquivo, Mensagens)

        ' The company name is changed after the back-up. Only a real restore can bring the old
        ' name back.
        modDatabase.Executar("UPDATE `empresa` SET `nome` = ?", True, "Alterada")
        principal.MenuRestaurarBackUp.PerformClick()
        Dim restore = Aberta(Of frmMySqlRestore)()
        EscolherArquivo(arquivo)
        restore.btProcurarArquivo.PerformClick()
        Responder(MsgBoxResult.Yes)
        restore.btExecutar.PerformClick()
        Assert.Contains("Back-up restaurado!", Mensagens)
        Assert.NotEqual("Alterada", NomeEmpresa())
    End Sub

    <Fact>
    Public Sub RestauracaoDeArquivoInexistenteNaoMudaNada()
        Dim principal = Entrar()
        modDatabase.Executar("UPDATE `empresa` SET `nome` = ?", True, "Alterada")
        principal.MenuRestaurarBackUp.PerformClick()
        Dim restore = Aberta(Of frmMySqlRestore)()
        restore.txtArquivo.Text = IO.Path.Combine(IO.Path.GetTempPath(), "nao_existe.sql")
        restore.btExecutar.PerformClick()
        ' This must be the only message, and the altered name must survive, so the restore stops
        ' before touching the database.
        Assert.Equal({"O arquivo de back-up informado não existe!"}, Mensagens)
        Assert.Equal("Alterada", NomeEmpresa())
    End Sub

    <Fact>
    Public Sub ImportacaoDeClientesSubstituiOsClientesPelosDaPlanilha()
        Dim principal = Entrar()
        modDatabase.Executar("INSERT INTO `clientes` (`nome`) VALUES (?)", True, "Antigo")
        ' A municipality whose name has an apostrophe. The import must match it to get both the
        ' municipality code and the UF code.
        modDatabase.Executar("INSERT INTO `cod_uf_municipio` (`cod_uf`, `uf`, `cod_municipio`, `nome_municipio`) VALUES (15, 'PA', 1505502, ?)", True, "Pau D'Arco")
        Dim arquivo = Planilha({"Nº", "Contrato", "Nome", "Unidade", "CNPJ", "IE", "Endereço", "Número", "CEP", "Complemento", "Bairro", "Município", "UF", "Conta", "Contato", "Telefone", "E-mail"},
                               {"1", "CT-01", "Cliente", "Usina", "12345678000195", "123", "Rua A", "10", "12345678", "Sala 1", "Centro", "Pau D'Arco", "PA", "1.1.01", "Fulano", "01133334444", "a@x.com - b@x.com"})
        principal.MenuFerramentasImportacaoClientes.PerformClick()
        Dim frm = Aberta(Of frmImportacaoClientes)()
        EscolherArquivo(arquivo)
        frm.btProcurarArquivo.PerformClick()
        frm.btAnalisar.PerformClick()
        Assert.Contains("Concluído!", Mensagens)
        Dim rs As New ADODB.Recordset
        Consultar("SELECT c.`nome`, c.`cnpj`, c.`uf`, c.`cod_municipio`, c.`cod_uf`, k.`telefone`, k.`email_alternativo` FROM `clientes` c JOIN `contatos` k ON k.`id` = c.`id_contato`", rs)
        Assert.Equal(1, rs.RecordCount)
        ' Name and unit are joined with " - ". The CNPJ and phone are formatted with punctuation,
        ' the UF code comes from `cod_uf_municipio`, and the alternative e-mail is the second
        ' address in the cell.
        Assert.Equal({"Cliente - Usina", "12.345.678/0001-95", "PA", "1505502", "15", "(11) 3333-4444", "b@x.com"}, Enumerable.Range(0, 7).Select(Function(i) CStr(rs.Fields(i).Value)))
    End Sub

    <Fact>
    Public Sub ImportacaoSemArquivoNaoMudaNada()
        Dim principal = Entrar()
        modDatabase.Executar("INSERT INTO `clientes` (`nome`) VALUES (?)", True, "Antigo")
        principal.MenuFerramentasImportacaoClientes.PerformClick()
        Aberta(Of frmImportacaoClientes)().btAnalisar.PerformClick()
        Dim rs As New ADODB.Recordset
        Consultar("SELECT `nome` FROM `clientes`", rs)
        Assert.Equal(1, rs.RecordCount)
        ' With no file chosen, Analisar shows no message and leaves the single client in place.
        Assert.Empty(Mensagens)
    End Sub

    <Fact>
    Public Sub VerificarAtualizacoesBaixaOArquivoNovoParaAPastaUpdate()
        Dim principal = Entrar()
        ' com e sem o tamanho da resposta (Content-Length); a versão 10 é mais nova que a 2.x do MySqlConnector.dll do programa
        For Each semTamanho In {False, True}
            Mensagens.Clear()
            Dim conteudo = Guid.NewGuid().ToString()
            ' Each line of update.dat is name;version;date, with the date in the current culture.
            ' Leaving the Using disposes the listener, which stops it and ends the serving loop.
            Using http = Servidor(New Dictionary(Of String, String) From {{"update.dat", "novo.txt;0.0.0.0;" & CStr(Date.UtcNow) & vbCrLf & "MySqlConnector.dll;10.0.0.0;" & CStr(Date.UtcNow)}, {"novo.txt", conteudo}, {"MySqlConnector.dll", conteudo}}, semTamanho)
                Responder(MsgBoxResult.Yes)
                principal.MenuAjudaVerificarAtualizacoes.PerformClick()
                ' The check runs asynchronously: one message asks to update and a second follows
                ' the downloads. Esperar gives up after 15 seconds, so a timeout shows as a failed
                ' assertion.
                Esperar(Function() Mensagens.Count >= 2)
            End Using
            Assert.Equal("Existem atualizações disponíveis!" & vbNewLine & vbNewLine & "Deseja atualizar o sistema agora?", Mensagens(0))
            Assert.Equal(conteudo, IO.File.ReadAllText(IO.Path.Combine(My.Application.Info.DirectoryPath, "Update", "novo.txt")))
            Assert.Equal(conteudo, IO.File.ReadAllText(IO.Path.Combine(My.Application.Info.DirectoryPath, "Update", "MySqlConnector.dll")))
        Next
    End Sub

    <Fact>
    Public Sub VerificarAtualizacoesSemNadaMaisNovoInformaQueEstaAtualizado()
        Dim principal = Entrar()
        ' uma lista sem nada mais novo, e uma com uma linha sem versão nem data
        For Each lista In {"schema.sql;0.0.0.0;" & CStr(New Date(2000, 1, 1)), "novo.txt"}
            Mensagens.Clear()
            ' pedidos is shared by every server in this class, so it is cleared on each pass
            ' before checking that only update.dat was requested.
            pedidos.Clear()
            Using http = Servidor(New Dictionary(Of String, String) From {{"update.dat", lista}})
                Responder(MsgBoxResult.Ok)
                principal.MenuAjudaVerificarAtualizacoes.PerformClick()
                Esperar(Function() Mensagens.Count >= 1)
            End Using
            Assert.Equal({"update.dat"}, pedidos)
            Assert.Equal({"O sistema já está atualizado!"}, Mensagens)
            ' Nothing newer was found, so the automatic update window must not be open.
            Assert.Null(Aberta(Of frmAtualizacaoAutomatica)())
        Next
    End Sub

    <Fact>
    Public Sub VerificacaoNaRedeAoEntrarSemVersaoNovaLimpaAPastaUpdate()
        Dim principal = Entrar()
        Dim rede = IO.Path.Combine(IO.Path.GetTempPath(), "rede-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(rede, strAssemblyName))
        ' The network folder mirrors the HTTP layout, with update.dat inside a subfolder named
        ' after the assembly.
        IO.File.WriteAllLines(IO.Path.Combine(rede, strAssemblyName, "update.dat"), {"2|novo.txt"})
        IO.Directory.CreateDirectory(IO.Path.Combine(My.Application.Info.DirectoryPath, "Update"))
        setConfig("AutoUpdate.RemotePath", rede)
        ' Switching user goes through the login again. There the network check runs, finds nothing
        ' newer and deletes the Update folder created above.
        principal.MenuTrocarUsuário.PerformClick()
        Dim login = Aberta(Of frmLogin)()
        login.txtUsuario.Text = "admin"
        login.txtSenha.Text = "admin"
        login.btOk.PerformClick()
        Assert.NotNull(Aberta(Of frmPrincipal)())
        Assert.Empty(Mensagens)
        Assert.False(IO.Directory.Exists(IO.Path.Combine(My.Application.Info.DirectoryPath, "Update")))
    End Sub

    Private Function NomeEmpresa() As String
        Dim rs As New ADODB.Recordset
        Consultar("SELECT `nome` FROM `empresa`", rs)
        Return CStr(rs.Fields("nome").Value)
    End Function

    Private Sub Esperar(ByVal condicao As Func(Of Boolean))
        ' Polls every 20 ms while calling DoEvents, so UI-thread work can progress. It returns
        ' silently after 15 seconds whether or not the condition holds.
        Dim limite = Now.AddSeconds(15)
        While Not condicao() AndAlso Now < limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Filled from the listener's background task and read or cleared by the tests.
    ''' </summary>
    Private ReadOnly pedidos As New List(Of String)

    ' Function - Servidor
    ' Description - Servidor de atualização local (loopback) com os arquivos dados em /<assembly>/, sem Content-Length
    '               (resposta em partes) se pedido; aponta strRemotePath para ele
    Private Function Servidor(ByVal arquivos As Dictionary(Of String, String), Optional ByVal semTamanho As Boolean = False) As System.Net.HttpListener
        ' Binding to port 0 lets the system pick a free loopback port. The port is read and
        ' released so the HttpListener can take it next.
        Dim livre As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        livre.Start()
        Dim porta = CType(livre.LocalEndpoint, System.Net.IPEndPoint).Port
        livre.Stop()
        Dim http As New System.Net.HttpListener
        http.Prefixes.Add("http://localhost:" & porta & "/")
        http.Start()
        Threading.Tasks.Task.Run(Sub()
                                     While http.IsListening
                                         Try
                                             ' GetContext throws once the listener is closed. The
                                             ' empty Catch swallows that, and IsListening then
                                             ' ends the loop.
                                             Dim ctx = http.GetContext()
                                             ' Removes the /<assembly>/ prefix so the request path
                                             ' matches the dictionary keys. Unknown names get a
                                             ' 404.
                                             Dim nome = ctx.Request.Url.AbsolutePath.Replace("/" & strAssemblyName & "/", "")
                                             pedidos.Add(nome)
                                             If arquivos.ContainsKey(nome) Then
                                                 Dim dados = Text.Encoding.UTF8.GetBytes(arquivos(nome))
                                                 ' Without ContentLength64 the response is sent in
                                                 ' chunks, which exercises the download path that has
                                                 ' no declared size.
                                                 If Not semTamanho Then ctx.Response.ContentLength64 = dados.Length
                                                 ctx.Response.OutputStream.Write(dados, 0, dados.Length)
                                             Else
                                                 ctx.Response.StatusCode = 404
                                             End If
                                             ctx.Response.Close()
                                         Catch ex As Exception
                                         End Try
                                     End While
                                 End Sub)
        strRemotePath = "http://localhost:" & porta & "/"
        Return http
    End Function

    ' Function - Planilha
    ' Description - Grava um .xlsx mínimo (uma planilha, células de texto) com as linhas dadas e devolve o caminho
    Private Function Planilha(ByVal ParamArray linhas()() As String) As String
        ' The same temporary path is used on every call, and File.Create truncates whatever is
        ' there.
        Dim arquivo = IO.Path.Combine(IO.Path.GetTempPath(), "fatg3_clientes_teste.xlsx")
        Dim rel = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
        Dim partes As New Dictionary(Of String, String) From {
            {"xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""" & rel & """><sheets><sheet name=""Clientes"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""" & rel & "/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>" &
                String.Concat(linhas.Select(Function(l, r) "<row r=""" & (r + 1) & """>" & String.Concat(l.Select(Function(v, c) "<c r=""" & ChrW(65 + c) & (r + 1) & """ t=""inlineStr""><is><t>" & Security.SecurityElement.Escape(v) & "</t></is></c>")) & "</row>")) &
                "</sheetData></worksheet>"}}
        ' Disposing the archive writes the zip's central directory. The file is only complete
        ' after the Using ends.
        Using zip As New IO.Compression.ZipArchive(IO.File.Create(arquivo), IO.Compression.ZipArchiveMode.Create)
            For Each parte In partes
                Using escrita As New IO.StreamWriter(zip.CreateEntry(parte.Key).Open())
                    escrita.Write(parte.Value)
                End Using
            Next
        End Using
        Return arquivo
    End Function
End Class
