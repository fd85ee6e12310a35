''' <summary>
''' A splash form that needs its Owner set before it is shown, because loading and closing both use
''' it. On load it centers itself on the owner, shows "v" plus the product version and disables the
''' owner. A click, Escape or Enter closes it, and then it re-enables the owner, brings it to the
''' front and disposes itself.
''' </summary>
Public NotInheritable Class frmSplashScreen


    Private Sub frmSplashScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Close()
    End Sub

    Private Sub frmSplashScreen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.Enabled = True
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmSplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        centerFormByOwner(Me, Me.Owner)
        Me.lbVersao.Text = "v" + Application.ProductVersion
        Me.Owner.Enabled = False
    End Sub

    Private Sub frmSplashScreen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape, Keys.Enter
                Me.Close()
        End Select
    End Sub

End Class
