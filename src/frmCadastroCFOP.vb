''' <summary>
''' Shows the CFOP table in a list view grouped by first digit, and lets a double-click switch a
''' code between active and inactive. On load, the list view gets the explorer theme and the rows
''' are read in two passes. The first pass makes groups from GRUPO rows, and the second adds
''' ordinary rows as items placed in those groups. Escape or the close button closes the form, and
''' closing brings the owner window forward and disposes the form.
''' </summary>
Public Class frmCadastroCFOP

    Private Sub frmCadastroCFOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
                Case Else
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    ' SuppressKeyPress keeps the Escape key from also reaching the focused
                    ' control.
                    e.SuppressKeyPress = True
                    Me.Close()
                Case Else
            End Select
        End If
    End Sub

    Private Sub frmCadastroCFOP_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call SetWindowTheme(lvCfop.Handle, "explorer", Nothing)
        Call CarregaCFOP()
    End Sub

    Private Sub CarregaCFOP()
        Dim query As String, Rs As New ADODB.Recordset

        query = "SELECT `cfop`, `descricao`, `aplicacao`, `ativo` " & _
                "FROM `cfop` " & _
                "ORDER BY `cfop` "

        lvCfop.Items.Clear()
        If Consultar(query, Rs) Then
            Rs.MoveFirst()
            Do While Not Rs.EOF
                ' All groups are created before any item, so every item's group key already exists
                ' in the second pass. For example, a GRUPO row whose code starts with 5 makes
                ' group key "5".
                If Rs.Fields("ativo").Value = "GRUPO" Then
                    lvCfop.Groups.Add(New ListViewGroup(Strings.Left(Rs.Fields("cfop").Value, 1), CStr(Rs.Fields("cfop").Value & " - " & Rs.Fields("descricao").Value)))
                End If
                Rs.MoveNext()
            Loop
            Rs.MoveFirst()
            Do While Not Rs.EOF
                ' GRUPO and SUBGRUPO rows are headings, not items, and SUBGRUPO rows create no
                ' group.
                If Rs.Fields("ativo").Value <> "GRUPO" And Rs.Fields("ativo").Value <> "SUBGRUPO" Then
                    lvCfop.Items.Add(Rs.Fields("cfop").Value)
                    lvCfop.Items(lvCfop.Items.Count - 1).SubItems.Add(Rs.Fields("descricao").Value & "")
                    ' Only "S" shows Sim; any other value shows Não. The double-click handler
                    ' reads this text.
                    lvCfop.Items(lvCfop.Items.Count - 1).SubItems.Add(IIf(Rs.Fields("ativo").Value = "S", "Sim", "Não"))
                    lvCfop.Items(lvCfop.Items.Count - 1).ToolTipText = Rs.Fields("aplicacao").Value & ""
                    lvCfop.Items(lvCfop.Items.Count - 1).Group = lvCfop.Groups(Strings.Left(Rs.Fields("cfop").Value, 1))
                End If
                Rs.MoveNext()
            Loop
            Rs.Close()
        End If
    End Sub

    Private Sub frmCadastroCFOP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' destroi o formulário e traz a janela principal pra frente
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub lvCfop_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvCfop.DoubleClick
        If lvCfop.SelectedItems.Count = 1 Then
            ' Backslashes and single quotes are doubled so the code fits inside the quoted SQL
            ' literal.
            Dim cfop As String = Replace(Replace(lvCfop.SelectedItems(0).Text, "\", "\\"), "'", "''")
            ' The shown text is flipped first, then the matching UPDATE writes N or S, so the list
            ' is not reloaded.
            If lvCfop.SelectedItems(0).SubItems(2).Text = "Sim" Then
                lvCfop.SelectedItems(0).SubItems(2).Text = "Não"
                Executar("UPDATE `cfop` SET `ativo` = 'N' WHERE `cfop` = '" & cfop & "' ", True)
            Else
                lvCfop.SelectedItems(0).SubItems(2).Text = "Sim"
                Executar("UPDATE `cfop` SET `ativo` = 'S' WHERE `cfop` = '" & cfop & "' ", True)
            End If
        End If
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
