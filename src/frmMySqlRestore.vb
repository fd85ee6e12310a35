' ESQUELETO - a completar
Public Class frmMySqlRestore
    Inherits System.Windows.Forms.Form
End Class
