''' <summary>
''' Lista as faturas (canceladas inclusive) com o cliente de cada uma. A escolhida é aberta em
''' frmCadastroFaturas, que fica desabilitado enquanto esta janela está aberta.
''' </summary>
Public Class frmLocalizarFaturas

    Public formQueChamou As String

    Private Sub frmLocalizarFaturas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'reabilita a janela que chamou, com ou sem fatura escolhida
        Owner.Enabled = True
        Owner.BringToFront()

    End Sub

    Private Sub frmLocalizarFaturas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                ' SuppressKeyPress keeps the key from also reaching the focused control after the
                ' button acts.
                e.SuppressKeyPress = True
                botaoFechar.PerformClick()
            Case Keys.Enter
                e.SuppressKeyPress = True
                botaoSelecionar.PerformClick()
        End Select

    End Sub

    Private Sub frmLocalizarFaturas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim rsFaturas As New ADODB.Recordset
        Dim strSql As String

        ' Applies the Windows Explorer visual style to the list through the theme API; it changes
        ' only how the ListView looks.
        SetWindowTheme(lvFaturas.Handle, "explorer", Nothing)

        ' The LEFT JOIN keeps invoices whose client row is missing; their nome comes back null and
        ' the `& ""` below turns it into an empty column.
        strSql = "SELECT `f`.`id_fatura`, `f`.`id_nfe`, `f`.`mes_fatura`, `f`.`ano_fatura`, `f`.`data_emissao`, `f`.`valor_total`, `f`.`cancelada`, `c`.`nome` "
        strSql &= "FROM `faturas` `f` LEFT JOIN `clientes` `c` ON `c`.`id` = `f`.`id_cliente` "
        strSql &= "ORDER BY `f`.`id_fatura` DESC "

        lvFaturas.Items.Clear()

        If Consultar(strSql, rsFaturas) Then
            Do While Not rsFaturas.EOF
                ' The text pads the id to three digits (7 shows as "007"), while Tag keeps the raw
                ' id that botaoSelecionar_Click passes to frmCadastroFaturas.localizarFatura.
                With lvFaturas.Items.Add(Format(rsFaturas.Fields("id_fatura").Value, "000"))
                    .Tag = rsFaturas.Fields("id_fatura").Value
                    .SubItems.Add(rsFaturas.Fields("id_nfe").Value & "")
                    ' Month 3 is shown as "03/" followed by the year.
                    .SubItems.Add(Format(rsFaturas.Fields("mes_fatura").Value, "00") & "/" & rsFaturas.Fields("ano_fatura").Value)
                    .SubItems.Add(rsFaturas.Fields("nome").Value & "")
                    .SubItems.Add(Format(rsFaturas.Fields("data_emissao").Value, "dd/MM/yyyy"))
                    .SubItems.Add(Format(rsFaturas.Fields("valor_total").Value, "Standard"))
                    .SubItems.Add(IIf(rsFaturas.Fields("cancelada").Value = "S", "Cancelada", ""))
                    ' Count already includes the row just added, so the 2nd, 4th and later even
                    ' rows are shaded.
                    If lvFaturas.Items.Count Mod 2 = 0 Then .BackColor = Color.WhiteSmoke
                End With
                rsFaturas.MoveNext()
            Loop
        End If

        ' Rows come in descending id order, so the newest invoice is preselected and Enter opens
        ' it without a click.
        If lvFaturas.Items.Count > 0 Then lvFaturas.Items(0).Selected = True

    End Sub

    Private Sub lvFaturas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFaturas.DoubleClick
        botaoSelecionar.PerformClick()
    End Sub

    Private Sub botaoSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoSelecionar.Click

        ' With nothing selected the click does nothing and the window stays open.
        If lvFaturas.SelectedItems.Count = 0 Then Exit Sub

        'a janela que chamou volta a ficar habilitada antes de receber a fatura
        Owner.Enabled = True
        frmCadastroFaturas.localizarFatura(lvFaturas.SelectedItems(0).Tag)
        Me.Close()

    End Sub

    Private Sub botaoFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botaoFechar.Click
        Me.Close()
    End Sub

End Class
