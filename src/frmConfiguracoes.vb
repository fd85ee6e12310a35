' Shows the rows of the `configuracao` table in a ListView, filtered by the search box, and lets
' the user add, edit or delete parameters. Each keystroke restarts timerPesquisa, and only its
' tick reloads the list, so the query runs once the user pauses typing. Adding and editing disable
' this form and open frmConfiguracoesEdit owned by it, with novoParametro and parametro set before
' Show. Deletion sends a DELETE through Executar and then drops the selected item from the list
' without re-querying.
Imports ADODB


Public Class frmConfiguracoes

    Private Sub frmConfiguracoes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
    End Sub

    Private Sub frmConfiguracoes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Suppressing the key keeps Escape from reaching the focused control, and
                    ' closing goes through btFechar so it follows the same path as a click.
                    e.SuppressKeyPress = True
                    Me.btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmConfiguracoes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Applies the Win32 "explorer" visual theme to the list's native window.
        SetWindowTheme(lvParametros.Handle, "explorer", Nothing)
        encheListView()
    End Sub

    Private Sub txtLocalizar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocalizar.TextChanged
        ' Turning the timer off and on restarts its interval, so each new keystroke pushes the
        ' reload further back.
        timerPesquisa.Enabled = False
        timerPesquisa.Enabled = True
    End Sub

    Sub encheListView()
        Dim regCont As Recordset
        Dim sql As String = ""
        
        regCont = New Recordset
        sql = "SELECT * "
        sql &= "FROM `configuracao` "
        ' Backslashes and single quotes are doubled so the typed text stays inside the quoted
        ' literal, e.g. O'Brien becomes O''Brien. Empty text gives '%%', which matches every
        ' non-null parametro.
        sql &= "WHERE `parametro` LIKE ('%" & Replace(Replace(txtLocalizar.Text, "\", "\\"), "'", "''") & "%') "
        sql &= "ORDER BY `parametro` "

        Call Consultar(sql, regCont)
        With regCont
            lvParametros.Items.Clear()

            If .RecordCount > 0 Then
                .MoveLast()
                ' Returns the cursor to the first record before the loop reads the rows in order.
                .MoveFirst()

                While Not .EOF
                    lvParametros.Items.Add(.Fields("parametro").Value, 0)
                    ' Concatenating "" turns a database null into an empty string, so null valor
                    ' or descricao fields still yield text.
                    lvParametros.Items.Item(lvParametros.Items.Count - 1).SubItems.Add(.Fields("valor").Value & "")
                    lvParametros.Items.Item(lvParametros.Items.Count - 1).ToolTipText = .Fields("descricao").Value & ""
                    ' Counts after the add, so rows 2, 4, 6 and so on get the stripe colour.
                    If lvParametros.Items.Count Mod 2 = 0 Then lvParametros.Items.Item(lvParametros.Items.Count - 1).BackColor = Color.WhiteSmoke
                    regCont.MoveNext()
                End While
            End If

        End With

    End Sub

    Private Sub timerPesquisa_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerPesquisa.Tick
        ' Disabled first so one pause in typing causes exactly one reload.
        timerPesquisa.Enabled = False

        encheListView()


    End Sub

    Private Sub btLimpar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btLimpar.Click
        txtLocalizar.Text = ""
        encheListView()
    End Sub

    Private Sub lvParametros_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvParametros.DoubleClick
        Me.Enabled = False
        frmConfiguracoesEdit.novoParametro = False
        ' The first column holds the parameter name, which is the key the editor receives.
        frmConfiguracoesEdit.parametro = lvParametros.SelectedItems.Item(0).SubItems(0).Text
        frmConfiguracoesEdit.Show(Me)
    End Sub

    Private Sub btAdicionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btAdicionar.Click
        Me.Enabled = False
        frmConfiguracoesEdit.novoParametro = True
        frmConfiguracoesEdit.Show(Me)
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btRemover_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRemover.Click
        If lvParametros.SelectedItems.Count > 0 Then
            If MsgBox("Tem certeza de que deseja excluir o parâmetro selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim sql As String = ""

                ' Uses the same escaping as the search, with the row's name as the key of the
                ' record to delete.
                sql = "DELETE FROM configuracao WHERE parametro = '" & Replace(Replace(lvParametros.SelectedItems.Item(0).SubItems(0).Text, "\", "\\"), "'", "''") & "' "
                Call Executar(sql, True)
                lvParametros.SelectedItems.Item(0).Remove()

            End If

        End If
    End Sub

    Private Sub lvParametros_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lvParametros.KeyDown
        ' Enter mirrors the double-click, and Delete mirrors btRemover. Both act only when a row
        ' is selected.
        If e.KeyValue = Keys.Enter Then
            If lvParametros.SelectedItems.Count > 0 Then
                Me.Enabled = False
                frmConfiguracoesEdit.novoParametro = False
                frmConfiguracoesEdit.parametro = lvParametros.SelectedItems.Item(0).SubItems(0).Text
                frmConfiguracoesEdit.Show(Me)
            End If

        ElseIf e.KeyValue = Keys.Delete Then
            If lvParametros.SelectedItems.Count > 0 Then
                If MsgBox("Tem certeza de que deseja excluir o parâmetro selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim sql As String = ""

                    sql = "DELETE FROM configuracao WHERE parametro = '" & Replace(Replace(lvParametros.SelectedItems.Item(0).SubItems(0).Text, "\", "\\"), "'", "''") & "' "
                    Call Executar(sql, True)
                    lvParametros.SelectedItems.Item(0).Remove()

                End If

            End If
        End If


    End Sub

    Private Sub frmConfiguracoes_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Errors are ignored, so a resize that cannot size the columns leaves them unchanged.
        On Error Resume Next
        With lvParametros
            ' Each column gets half of the list width minus a margin. For a width of 400: 378 *
            ' 0.5 = 189 and 379 * 0.5 = 189.5, which rounds to 190. That leaves 21 pixels free.
            .Columns.Item(0).Width = (.Width - 22) * 0.5
            .Columns.Item(1).Width = (.Width - 21) * 0.5
        End With
    End Sub

 
End Class
