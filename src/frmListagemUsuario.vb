' Lists the program's users in a Crystal Reports report. Printing builds a query over the prefixed
' usuarios table, sorted by the chosen radio buttons, and when rows come back it loads the report
' file from the application folder and opens it in a viewer owned by this form. Ctrl+P prints,
' Escape closes, and closing brings the owner form back to the front.
Imports GemBox.Spreadsheet
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmListagemUsuario

    Private Sub imprimir()

        'FORMA UM DOS DIALOGOS ATRAVÉS DE RECORDSETS
        Dim rpt As ReportDocument
        Dim rsConsulta As ADODB.Recordset
        Dim strSQL As String = ""

        rsConsulta = New ADODB.Recordset
        rpt = New ReportDocument

        'COMANDO SQL
        strSQL = "SELECT id, nome, login, ultimo_acesso "
        strSQL &= "FROM " & strPrefixoTabelas & ".usuarios "

        If rbOrdenarCodigo.Checked = True Then
            'ORDENAÇÃO POR CODIGO DO USUARIO
            strSQL &= "ORDER BY id "
        End If

        If rbOrdenarNomeCompleto.Checked = True Then
            'ORDENAÇÃO POR NOME COMPLETO
            strSQL &= "ORDER BY nome "
        End If

        If rbOrdenarNomeUsuario.Checked = True Then
            'ORDENAÇÃO POR NOME DE USUARIO
            strSQL &= "ORDER BY login "
        End If

        If rbOrdenarDataAcesso.Checked = True Then
            'ORDENAÇÃO POR DATA DO ULTIMO ACESSO
            strSQL &= "ORDER BY ultimo_acesso "
        End If


        If rbOrdemCrescente.Checked = True Then
            strSQL &= "ASC "
        Else
            strSQL &= "DESC "
        End If

        ' Nothing is shown, and no message appears, when the query fails or returns zero rows.
        If Consultar(strSQL, rsConsulta) AndAlso rsConsulta.RecordCount > 0 Then
            Dim fVisualizadorRelatorio As frmRelatorio
            Try
                rpt.Load(My.Application.Info.DirectoryPath & "\repListagemUsuarios.rpt")

            Catch ex As Exception
                ' The recordset is closed here because it never reaches the report when the .rpt
                ' file cannot be loaded.
                MsgBox("Não foi possível localizar o arquivo .RPT!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                rsConsulta.Close()
                Exit Sub
            End Try

            rpt.SetDataSource(rsConsulta)
            ' The standard header subreport gets its own data source, built from the report title.
            rpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("Listagem de Usuários"))
            fVisualizadorRelatorio = New frmRelatorio
            fVisualizadorRelatorio.Text = "Listagem de Usuários"
            fVisualizadorRelatorio.cryRpt = rpt
            fVisualizadorRelatorio.Show(Me)
        End If
   
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        ' The wait form stays up only while imprimir runs and is disposed once it returns, whether
        ' or not a viewer opened.
        frmAguarde.Show()
        Call imprimir()

        frmAguarde.Dispose()
    End Sub

    Private Sub frmListagemUsuario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'FAZ COM QUE A FORM PAI SEJA TRAZIDA PARA FRENTE QUANDO ESTA FECHAR
        Me.Owner.BringToFront()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmListagemUsuario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.Control Then

            Select Case e.KeyCode

                Case Keys.P

                    'CASO TECLE CTRL+P IRÁ EXECUTAR O IMPRIMIR
                    e.SuppressKeyPress = True
                    ' PerformClick sends the shortcut through the button's handler, so the wait
                    ' form is shown as well.
                    btImprimir.PerformClick()

            End Select

        Else
            Select Case e.KeyCode

                Case Keys.Escape

                    'CASO TECLE ESC IRÁ EXECUTAR O SAIR
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()

            End Select

        End If

    End Sub

    Private Sub frmListagemUsuario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
