' ESQUELETO - a completar
Public Class frmConfiguracoesEdit
    Inherits System.Windows.Forms.Form
    Public novoParametro As Boolean
    Public parametro As String
End Class
