' ESQUELETO - a completar
Public Class frmLocalizarFaturas
    Inherits System.Windows.Forms.Form
    Public formQueChamou As String
End Class
