' ESQUELETO - a completar
Public Class frmAtualizacaoAutomatica
    Inherits System.Windows.Forms.Form
    Public Sub ExecutarAtualizacao()
    End Sub
End Class
