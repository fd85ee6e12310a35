' ESQUELETO - a completar
Public Class frmListagemFaturasCanceladas
    Inherits System.Windows.Forms.Form
End Class
