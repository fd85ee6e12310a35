' Lets the user empty and/or optimize chosen MySQL tables in two schemas: the connection's default
' database and the schema named by strPrefixoTabelas. On load, ListarTabelas fills one checked
' list per schema with every table ticked, and each "select all" box sets every entry of its list.
' The run button walks the checked entries of both lists, issuing DELETE before OPTIMIZE for each
' table when both options are on, while a frmAguarde window is shown. Closing brings the owner
' forward, so the form is expected to be shown with an owner.
Imports System.Windows.Forms
Public Class frmManutencaoLimparTabelas

    Private Sub btExecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExecutar.Click
        Dim frm As frmAguarde
        Dim x As Integer

        ' Leaving here before the wait window is created means nothing has to be closed on this
        ' early exit.
        If Me.chkExcluir.Checked = False And Me.chkOtimizar.Checked = False Then
            MsgBox("Nada a fazer!", MsgBoxStyle.Information)
            Return
        End If

        frm = New frmAguarde
        frm.Show(Me)

        'Limpar e otimizar tabelas do banco de dados WELRORA
        For x = 0 To Me.listTabelas.CheckedItems.Count - 1
            If Me.chkExcluir.Checked = True Then
                ' Doubling backticks keeps a name that contains one inside the quoted identifier,
                ' e.g. a`b becomes `a``b`.
                Executar("DELETE FROM `" & Replace(CStr(Me.listTabelas.CheckedItems(x)), "`", "``") & "` ", True)
            End If
            If Me.chkOtimizar.Checked = True Then
                Executar("OPTIMIZE TABLE `" & Replace(CStr(Me.listTabelas.CheckedItems(x)), "`", "``") & "` ", True)
            End If
        Next

        'Limpar e otimizar tabelas do banco de dados PRINCIPAL
        For x = 0 To Me.listTabelasPrincipal.CheckedItems.Count - 1
            If Me.chkExcluir.Checked = True Then
                ' The table name is qualified with strPrefixoTabelas, so these statements target
                ' that schema rather than the default one.
                Executar("DELETE FROM " & strPrefixoTabelas & ".`" & Replace(CStr(Me.listTabelasPrincipal.CheckedItems(x)), "`", "``") & "` ", True)
            End If
            If Me.chkOtimizar.Checked = True Then
                Executar("OPTIMIZE TABLE " & strPrefixoTabelas & ".`" & Replace(CStr(Me.listTabelasPrincipal.CheckedItems(x)), "`", "``") & "` ", True)
            End If
        Next

        frm.Close()
        MsgBox("Manutenção concluída!", MsgBoxStyle.Information)

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub ListarTabelas()
        Dim strSQL As String = "", rs As New ADODB.Recordset

        Me.listTabelas.Items.Clear()
        Me.listTabelasPrincipal.Items.Clear()

        'Carregar no list as tabelas do banco de dados WELRORA
        strSQL = "SHOW TABLE STATUS "
        ' SHOW TABLE STATUS without FROM lists the connection's current database, and its Name
        ' column holds the table name.
        If Consultar(strSQL, rs) Then
            While rs.EOF = False
                Me.listTabelas.Items.Add(rs("name").Value)
                ' The item just added sits at index Count - 1, so every table starts checked.
                Me.listTabelas.SetItemChecked(Me.listTabelas.Items.Count - 1, True)
                rs.MoveNext()
            End While
            rs.Close()
        End If

        'Carregar no list as tabelas do banco de dados PRINCIPAL
        strSQL = "SELECT `TABLE_NAME` "
        strSQL = strSQL & "FROM `information_schema`.`TABLES` "
        ' Backslashes and single quotes are escaped for the string literal, e.g. O'x becomes
        ' 'O''x'.
        strSQL = strSQL & "WHERE `TABLE_SCHEMA` = '" & Replace(Replace(strPrefixoTabelas, "\", "\\"), "'", "''") & "' "
        If Consultar(strSQL, rs) Then
            While rs.EOF = False
                Me.listTabelasPrincipal.Items.Add(rs("TABLE_NAME").Value)
                Me.listTabelasPrincipal.SetItemChecked(Me.listTabelasPrincipal.Items.Count - 1, True)
                rs.MoveNext()
            End While
            rs.Close()
        End If

    End Sub

    Private Sub frmManutencaoLimparTabelas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        ' Disposing right after closing releases the form's resources.
        Me.Dispose()
    End Sub

    Private Sub frmManutencaoLimparTabelas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Suppressing the key keeps Escape from reaching the focused control before
                    ' the close button runs.
                    e.SuppressKeyPress = True
                    Me.btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmManutencaoLimparTabelas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.gbTabelas.Text = "Tabelas (" & strBancoDados & ")"
        Me.gbTabelasPrincipal.Text = "Tabelas (" & strPrefixoTabelas & ")"
        ListarTabelas()
    End Sub

    Private Sub chkSelTodas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelTodas.CheckedChanged
        Dim i As Integer
        For i = 0 To Me.listTabelas.Items.Count - 1
            ' Overwrites any individual ticks with the state of the box, so unchecking it clears
            ' the whole list.
            Me.listTabelas.SetItemChecked(i, Me.chkSelTodas.Checked)
        Next
    End Sub

    Private Sub chkSelTodasPrincipal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelTodasPrincipal.CheckedChanged
        Dim i As Integer
        For i = 0 To Me.listTabelasPrincipal.Items.Count - 1
            Me.listTabelasPrincipal.SetItemChecked(i, Me.chkSelTodasPrincipal.Checked)
        Next
    End Sub

End Class
