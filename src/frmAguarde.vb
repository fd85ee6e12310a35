' ESQUELETO - a completar
Public Class frmAguarde
    Inherits System.Windows.Forms.Form
End Class
