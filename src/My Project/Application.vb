Namespace My

    Partial Friend Class MyApplication

        Public Sub New()
            Me.EnableVisualStyles = True
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            ' Closing the login form does not end the program; it ends once every open form has
            ' closed.
            Me.ShutdownStyle = ApplicationServices.ShutdownMode.AfterAllFormsClose
            Me.MainForm = Global.WelroRa.NET.frmLogin
        End Sub

    End Class

End Namespace
