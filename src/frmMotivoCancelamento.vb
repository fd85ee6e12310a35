''' <summary>
''' Pede o motivo do cancelamento da fatura aberta em frmCadastroFaturas, que fica desabilitado
''' enquanto esta janela está aberta, e cancela a fatura com ele.
''' </summary>
Public Class frmMotivoCancelamento

    Public formQueChamou As String

    Private Sub frmMotivoCancelamento_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'reabilita a janela que chamou, com ou sem cancelamento
        Owner.Enabled = True
        Owner.BringToFront()

    End Sub

    Private Sub frmMotivoCancelamento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btCancelar.PerformClick()
        End If

    End Sub

    Private Sub frmMotivoCancelamento_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        'a janela é reaproveitada (instância padrão), então o motivo começa vazio a cada exibição
        If Visible Then
            txtMotivo.Text = ""
            txtMotivo.Focus()
        End If

    End Sub

    Private Sub btOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOk.Click

        If txtMotivo.Text.Trim = "" Then
            MsgBox("Por favor, informe o motivo do cancelamento.", vbExclamation)
            txtMotivo.Focus()
            Exit Sub
        End If

        'a janela que chamou volta a ficar habilitada antes de cancelar a fatura
        Owner.Enabled = True
        frmCadastroFaturas.cancelarFatura(txtMotivo.Text.Trim)
        Me.Close()

    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        Me.Close()
    End Sub

End Class
