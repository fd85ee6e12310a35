' ESQUELETO - a completar
Public Class frmMotivoCancelamento
    Inherits System.Windows.Forms.Form
    Public formQueChamou As String
End Class
