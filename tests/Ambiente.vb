' Ambiente comum dos testes: recria o banco MariaDB de database/schema.sql, entra no sistema
' pela tela de login como o usuário e responde às caixas de mensagem e janelas modais que as
' telas abrem (os testes enfileiram as respostas antes de clicar).
Public Module Ambiente
    Public ReadOnly PortaBanco As String = If(Environment.GetEnvironmentVariable("FATG3_DB_PORT"), "3306")
    Public ReadOnly Mensagens As New List(Of String)
    Private ReadOnly respostas As New Queue(Of Object) ' MsgBoxResult para a próxima mensagem, Action(Of Form) para a próxima janela modal
    Private ReadOnly atendidas As New HashSet(Of Form)
    Private ReadOnly aClicar As New List(Of Button()) ' botões que ainda não podiam ser clicados, tentados de novo no próximo tique
    <ThreadStatic> Private relogio As Timer
    Private iniciado As Boolean

    ' Sub - RecriarBanco
    ' Description - Apaga e recria os bancos a partir de database/schema.sql e dos stand-ins de stubs/databases
    Public Sub RecriarBanco()
        modDatabase.Desconectar()
        Using cn As New MySqlConnector.MySqlConnection("Server=localhost;Port=" & PortaBanco & ";Uid=fatg3;Pwd=fatg3;CharSet=utf8")
            cn.Open()
            For Each arquivo In {"schema.sql", "contabilidade.sql", "financeiro.sql", "parametros.sql"}
                Using cmd As New MySqlConnector.MySqlCommand(IO.File.ReadAllText(IO.Path.Combine(My.Application.Info.DirectoryPath, arquivo)), cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ' Function - Entrar
    ' Description - Recria o banco, abre o login como o programa (parâmetros de conexão no registro) e entra
    Public Function Entrar(Optional ByVal login As String = "admin", Optional ByVal senha As String = "admin") As frmPrincipal
        FecharTudo()
        Vigiar()
        If Not iniciado Then ' a inicialização do programa (estilos visuais), antes do primeiro login
            GetType(ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnInitialize", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(New Global.WelroRa.NET.My.MyApplication(), {New ObjectModel.ReadOnlyCollection(Of String)({"/nosplash"})})
            iniciado = True
        End If
        RecriarBanco()
        ' Status de atualização vazio, como num programa novo: o resultado de um teste anterior (mesmo
        ' processo) faria o TimerCheckUpdate do novo frmPrincipal mostrar uma mensagem
        strAtualizacaoDisponivel = ""
        GravarConexaoMySql("localhost", PortaBanco, "fatg3", "fatg3")
        Dim frm As frmLogin = Global.WelroRa.NET.My.MyProject.Forms.frmLogin
        frm.Show()
        frm.txtUsuario.Text = login
        frm.txtSenha.Text = senha
        frm.btOk.PerformClick()
        Application.DoEvents()
        Return Aberta(Of frmPrincipal)()
    End Function

    ' Sub - Responder
    ' Description - Resposta da próxima caixa de mensagem (sem resposta enfileirada: Sim/OK)
    Public Sub Responder(ByVal resposta As MsgBoxResult)
        Vigiar()
        respostas.Enqueue(resposta)
    End Sub

    ' Sub - AoAbrir
    ' Description - Ação sobre a próxima janela modal (ShowDialog, diálogos de arquivo) que não seja uma mensagem
    Public Sub AoAbrir(ByVal acao As Action(Of Form))
        Vigiar()
        respostas.Enqueue(acao)
    End Sub

    ' Sub - EscolherArquivo
    ' Description - Responde ao próximo diálogo de arquivo do Mono com o caminho dado
    Public Sub EscolherArquivo(ByVal caminho As String)
        IO.Directory.CreateDirectory(IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "Desktop")) ' pasta inicial do diálogo do Mono
        AoAbrir(Sub(f)
                    Dim dialogo As FileDialog = CType(f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f), FileDialog)
                    If dialogo IsNot Nothing Then
                        For Each c In Controles(f).OfType(Of ComboBox)()
                            c.Text = caminho
                        Next
                        For Each b In Controles(f).OfType(Of Button)()
                            If b.Text.Contains("Open") Or b.Text.Contains("Save") Or b.Text.Contains("OK") Then Clicar(b) : Exit For
                        Next
                    End If
                End Sub)
    End Sub

    ' Sub - Clicar
    ' Description - Clica nos botões de uma janela modal, em ordem, cada um assim que puder ser clicado
    '               (o Mono ignora PerformClick enquanto a janela ainda não aceita foco; repostar a tentativa
    '               de imediato ocuparia o laço de mensagens e o relógio não atenderia a mensagem por cima)
    Public Sub Clicar(ByVal ParamArray botoes() As Button)
        If botoes.Length = 0 OrElse botoes(0).FindForm() Is Nothing OrElse Not botoes(0).FindForm().Visible Then Return
        If botoes(0).CanSelect Then
            botoes(0).PerformClick()
            Clicar(botoes.Skip(1).ToArray())
        Else
            aClicar.Add(botoes)
        End If
    End Sub

    Private Function Controles(ByVal pai As Control) As IEnumerable(Of Control)
        Return pai.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controles(c)))
    End Function

    ' Function - Aberta
    ' Description - A janela aberta do tipo pedido (Nothing se nenhuma)
    Public Function Aberta(Of T As Form)() As T
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    ' Sub - FecharTudo
    ' Description - Fecha as janelas abertas e limpa as mensagens e respostas
    Public Sub FecharTudo()
        For Each f In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            Try
                f.Close()
            Catch ex As Exception
            End Try
            If Not f.IsDisposed Then f.Dispose()
        Next
        Application.DoEvents()
        Mensagens.Clear()
        respostas.Clear()
        atendidas.Clear()
        aClicar.Clear()
    End Sub

    Private Sub Vigiar()
        If relogio IsNot Nothing Then Return
        relogio = New Timer With {.Interval = 50}
        AddHandler relogio.Tick, AddressOf Atender
        relogio.Start()
    End Sub

    Private Sub Atender(ByVal sender As Object, ByVal e As EventArgs)
        For Each botoes In aClicar.ToList()
            aClicar.Remove(botoes)
            If botoes(0).IsHandleCreated Then botoes(0).BeginInvoke(New Action(Sub() Clicar(botoes)))
        Next
        atendidas.RemoveWhere(Function(f) Not f.Visible) ' uma janela reaproveitada (diálogo, instância padrão) é atendida de novo ao reabrir
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If atendidas.Contains(f) OrElse Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                atendidas.Add(f)
                Mensagens.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                Dim resposta As MsgBoxResult = MsgBoxResult.Yes
                If respostas.Count > 0 AndAlso TypeOf respostas.Peek() Is MsgBoxResult Then resposta = respostas.Dequeue()
                f.DialogResult = CType(resposta, DialogResult)
            ElseIf f.Modal AndAlso respostas.Count > 0 AndAlso TypeOf respostas.Peek() Is Action(Of Form) Then
                atendidas.Add(f)
                f.BeginInvoke(CType(respostas.Dequeue(), Action(Of Form)), f) ' fora do Tick, para o relógio atender as mensagens que a ação abrir
            End If
        Next
    End Sub
End Module
