' ESQUELETO - a completar
Public Class frmCadastroInfoIcmsNfe
    Inherits System.Windows.Forms.Form
End Class
