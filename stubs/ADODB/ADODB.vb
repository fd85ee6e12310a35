' Stand-in for the ADODB COM library (ActiveX Data Objects), which can't be had here.
' Only the members this program calls; the work is handed on to MySqlConnector. A Recordset
' reads the whole result on the client when it opens, as a static client-side cursor does.

Public Class Connection
    Friend Conexao As MySqlConnection

    ' 1 = aberta (adStateOpen), 0 = fechada (adStateClosed)
    Public ReadOnly Property State As Integer
        Get
            If Conexao IsNot Nothing AndAlso Conexao.State = System.Data.ConnectionState.Open Then Return 1
            Return 0
        End Get
    End Property

    Public Sub Open(ByVal ConnectionString As String)
        Conexao = New MySqlConnection(ConnectionString)
        Conexao.Open()
    End Sub

    Public Sub Close()
        If Conexao IsNot Nothing Then Conexao.Close()
        Conexao = Nothing
    End Sub
End Class

Public Class Parameter
    Public Value As Object
End Class

Public Class Parameters
    Friend Lista As New List(Of Parameter)

    Public Sub Append(ByVal Item As Parameter)
        Lista.Add(Item)
    End Sub
End Class

Public Class Command
    Public ActiveConnection As Connection
    Public CommandText As String = ""
    Public ReadOnly Parameters As New Parameters

    Public Function CreateParameter(Optional ByVal Name As String = "", Optional ByVal Type As Integer = 0, Optional ByVal Direction As Integer = 1, Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
        ' Name, Type, Direction and Size are ignored and only Value is kept. In ADO, these
        ' arguments set the new parameter's properties.
        Return New Parameter With {.Value = Value}
    End Function

    Friend Function Preparar() As MySqlCommand
        Dim cmd As New MySqlCommand(CommandText, ActiveConnection.Conexao)
        For Each p In Parameters.Lista
            cmd.Parameters.Add(New MySqlParameter() With {.Value = If(p.Value Is Nothing, DBNull.Value, p.Value)})
        Next
        Return cmd
    End Function

    ' Executa um comando que não retorna linhas
    Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing) As Recordset
        Using cmd = Preparar()
            ' The command always runs as a non-query and an empty Recordset comes back. In ADO,
            ' Execute returns the rows of a row-returning command.
            RecordsAffected = cmd.ExecuteNonQuery()
        End Using
        Return New Recordset
    End Function
End Class

Public Class Field
    Private ReadOnly rs As Recordset
    Private ReadOnly indice As Integer

    Friend Sub New(ByVal pRs As Recordset, ByVal pIndice As Integer)
        rs = pRs
        indice = pIndice
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return rs.Nomes(indice)
        End Get
    End Property

    Public ReadOnly Property Value As Object
        Get
            If rs.EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Return rs.Linhas(rs.Posicao)(indice)
        End Get
    End Property
End Class

Public Class Fields
    Private ReadOnly rs As Recordset

    Friend Sub New(ByVal pRs As Recordset)
        rs = pRs
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return rs.Nomes.Length
        End Get
    End Property

    ' Pelo nome (sem diferenciar maiúsculas; com nomes repetidos vale o primeiro) ou pela posição
    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            If TypeOf Index Is String Then
                For i = 0 To rs.Nomes.Length - 1
                    If String.Equals(rs.Nomes(i), CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return New Field(rs, i)
                Next
                Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & CStr(Index))
            End If
            Dim n As Integer = CInt(Index)
            If n < 0 OrElse n >= rs.Nomes.Length Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & n)
            Return New Field(rs, n)
        End Get
    End Property
End Class

Public Class Recordset
    Friend Nomes As String() = New String() {}
    Friend Linhas As New List(Of Object())
    Friend Posicao As Integer = 0

    Public ReadOnly Property Fields As Fields
        Get
            Return New Fields(Me)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            Return Fields(Index)
        End Get
    End Property

    Public ReadOnly Property RecordCount As Integer
        Get
            Return Linhas.Count
        End Get
    End Property

    Public ReadOnly Property EOF As Boolean
        Get
            Return Posicao >= Linhas.Count
        End Get
    End Property

    ' Posição 1-based do registro atual; -3 (adPosEOF) depois do último
    Public ReadOnly Property AbsolutePosition As Integer
        Get
            If EOF Then Return -3
            Return Posicao + 1
        End Get
    End Property

    ' Source: texto SQL (com ActiveConnection) ou um Command
    Public Sub Open(ByVal Source As Object, Optional ByVal ActiveConnection As Connection = Nothing)
        Dim comando As Command = TryCast(Source, Command)
        If comando Is Nothing Then comando = New Command With {.ActiveConnection = ActiveConnection, .CommandText = CStr(Source)}
        ' A recordset that is already open is emptied and reopened here. ADO raises an error when
        ' Open is called on an open recordset.
        Close()
        Using cmd = comando.Preparar(), leitor = cmd.ExecuteReader()
            Dim colunas(leitor.FieldCount - 1) As String
            For i = 0 To leitor.FieldCount - 1
                colunas(i) = leitor.GetName(i)
            Next
            While leitor.Read()
                Dim valores(leitor.FieldCount - 1) As Object
                leitor.GetValues(valores)
                Linhas.Add(valores)
            End While
            Nomes = colunas
        End Using
    End Sub

    Public Sub Close()
        Nomes = New String() {}
        Linhas = New List(Of Object())
        Posicao = 0
    End Sub

    ' Como no ADO, MoveFirst e MoveLast num recordset vazio (BOF e EOF) são um erro
    Public Sub MoveFirst()
        If Linhas.Count = 0 Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
        Posicao = 0
    End Sub

    Public Sub MoveLast()
        If Linhas.Count = 0 Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
        Posicao = Linhas.Count - 1
    End Sub

    Public Sub MoveNext()
        ' At EOF this does nothing, unlike ADO, which raises an error when MoveNext is called with
        ' EOF already True.
        If Not EOF Then Posicao += 1
    End Sub
End Class
