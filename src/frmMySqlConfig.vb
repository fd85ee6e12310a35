' ESQUELETO - a completar
Public Class frmMySqlConfig
    Inherits System.Windows.Forms.Form
End Class
