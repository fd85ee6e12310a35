''' <summary>
''' Edits the ICMS texts added to NF-e additional information, which are kept as configuration
''' parameters. The two non-incidence texts load when the form opens. The final-consumer and trader
''' texts exist per state, under keys ending in the state's two-letter code, and reload whenever
''' another state is chosen. Saving writes them through setConfig and logs the change; Ctrl+S saves
''' and Escape closes.
''' </summary>
Public Class frmCadastroInfoIcmsNfe

    ' Function - ChaveEstado
    ' Description - Final da chave do estado escolhido: "Goiás (GO)" dá "go"
    Private Function ChaveEstado() As String
        Dim estado As String = CStr(cmbEstados.SelectedItem)
        ' Mid is 1-based, so starting at Length - 2 takes the two characters before the closing
        ' parenthesis; every item has to end in "(XX)" for this to work.
        Return LCase(Mid(estado, estado.Length - 2, 2))
    End Function

    Private Sub frmCadastroInfoIcmsNfe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtDentroEstado.Text = getConfig("nfe.infoAdicionais.icms.naoIncidencia.dentroEstado")
        txtForaEstado.Text = getConfig("nfe.infoAdicionais.icms.naoIncidencia.foraEstado")
    End Sub

    Private Sub cmbEstados_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEstados.SelectedIndexChanged
        ' Changing state replaces the boxes with the new state's stored texts, so unsaved edits
        ' for the previous state are lost.
        txtConsumidorFinal.Text = getConfig("nfe.infoAdicionais.icms.consumidorFinal." & ChaveEstado())
        txtComercializador.Text = getConfig("nfe.infoAdicionais.icms.comercializador." & ChaveEstado())
    End Sub

    ' Sub - btSalvar_Click
    ' Description - Grava os textos de não incidência e, com um estado escolhido, os textos desse estado
    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        setConfig("nfe.infoAdicionais.icms.naoIncidencia.dentroEstado", txtDentroEstado.Text, "Mensagem de isenção de ICMS em operações de venda de energia para dentro do estado.")
        setConfig("nfe.infoAdicionais.icms.naoIncidencia.foraEstado", txtForaEstado.Text, "Mensagem de isenção de ICMS em operações de venda de energia para fora do estado.")
        ' With no state chosen, only the non-incidence texts are written.
        If cmbEstados.SelectedIndex >= 0 Then
            setConfig("nfe.infoAdicionais.icms.consumidorFinal." & ChaveEstado(), txtConsumidorFinal.Text, "Informações adicionais da NF-e (ICMS), consumidor final - " & cmbEstados.SelectedItem)
            setConfig("nfe.infoAdicionais.icms.comercializador." & ChaveEstado(), txtComercializador.Text, "Informações adicionais da NF-e (ICMS), comercializador - " & cmbEstados.SelectedItem)
        End If
        ' The audit entry is written once per save, whatever was changed.
        GravaRastreamento("Alterou as informações adicionais da NF-e (ICMS).")
        MsgBox("Informações gravadas com sucesso!", MsgBoxStyle.Information)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroInfoIcmsNfe_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
    End Sub

    Private Sub frmCadastroInfoIcmsNfe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

End Class
