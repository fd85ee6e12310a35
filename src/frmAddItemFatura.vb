' ESQUELETO - a completar
Public Class frmAddItemFatura
    Inherits System.Windows.Forms.Form
    Public novoItem As Boolean
    Friend cmbCfop, cmbUnidade, cmbTipoItem As New ComboBox
    Friend txtValorUnitario, txtQuantidade, txtDescricao As New TextBox
End Class
