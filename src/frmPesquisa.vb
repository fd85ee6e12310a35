' ESQUELETO - a completar
Public Class frmPesquisa
    Inherits System.Windows.Forms.Form
    Public pFormOrigem As Object
    Public pMetodoOrigem As String
    Public pTituloJanela As String
    Public Sub SetarDadosPesquisa(ByVal tabela As String, ByVal filtro As String)
    End Sub
End Class
