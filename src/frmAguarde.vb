Public Class frmAguarde

    ' Sub - frmAguarde_VisibleChanged
    ' Description - Pinta a janela assim que aparece: quem a mostra segue trabalhando na mesma thread
    Private Sub frmAguarde_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Me.Refresh()
            lblMensagem.Update()
        End If
    End Sub

End Class
