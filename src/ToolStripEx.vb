' Class - ToolStripEx
' Description - Barra de ferramentas usada nas telas do sistema
Public Class ToolStripEx
    Inherits System.Windows.Forms.ToolStrip

    Public Sub New()
        MyBase.New()
    End Sub
End Class

' Class - MenuStripEx
' Description - Barra de menus da tela principal
Public Class MenuStripEx
    Inherits System.Windows.Forms.MenuStrip

    Public Sub New()
        MyBase.New()
    End Sub
End Class
