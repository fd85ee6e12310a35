Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.ShutdownStyle = ApplicationServices.ShutdownMode.AfterAllFormsClose
            Me.MainForm = Global.WelroRa.NET.frmLogin
        End Sub

    End Class

End Namespace
