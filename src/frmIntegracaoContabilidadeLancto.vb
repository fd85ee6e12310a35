' ESQUELETO - a completar
Public Class frmIntegracaoContabilidadeLancto
    Inherits System.Windows.Forms.Form
End Class
