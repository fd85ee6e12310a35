''' <summary>
''' Edits the company's registration data held in the `empresa` table. On load, the text boxes are
''' filled from the first row of an unfiltered SELECT. Saving checks the required fields, looks up
''' the municipality and state codes, validates the CNPJ, and writes one UPDATE built from values
''' escaped by textoSql. Separately, a state-specific tax registration is read and stored through
''' getConfig/setConfig under a key derived from the chosen combo item. Ctrl+S and Esc trigger the
''' save and close buttons, and closing brings the owner form forward.
''' </summary>
Public Class frmCadastroEmpresa

    ''' <summary>
    ''' Me.Owner is dereferenced directly, so this handler relies on the form having been shown with
    ''' an owner set.
    ''' </summary>
    Private Sub frmCadastroEmpresa_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        '---Coloca o form pai na frente---'
        Me.Owner.BringToFront()

    End Sub

    ''' <summary>
    ''' Doubles backslashes and then single quotes, so a value such as O'Neil\A becomes O''Neil\\A
    ''' and cannot end the quoted SQL literal early.
    ''' </summary>
    Private Function textoSql(ByVal valor As String) As String

        '---Escapa o texto para uso dentro de aspas simples no SQL---'
        Return Replace(Replace(valor, "\", "\\"), "'", "''")

    End Function

    Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click

        ' Both are declared as String but compared with -1 below, so VB converts them implicitly
        ' for the test.
        Dim codMunicipio As String
        Dim codUf As String
        Dim sql As String = ""

        '------VERIFICA SE AS INFORMAÇÕES OBRIGATÓRIAS FORAM PREENCHIDAS------'
        If Trim(txtRazaoSocial.Text) = "" Then
            MsgBox("Por favor, digite o nome do cliente!", MsgBoxStyle.Exclamation)
            txtRazaoSocial.Focus()
            Exit Sub
        End If

        ' The literal is the masked box's separator characters with no digits typed, which is how
        ' an empty CNPJ appears.
        If txtCnpj.Text = "  .   .   /    -" Then
            MsgBox("Por favor, digite o CNPJ do cliente!", MsgBoxStyle.Exclamation)
            txtCnpj.Focus()
            Exit Sub
        End If

        If Trim(txtEndereco.Text) = "" Then
            MsgBox("Por favor, digite o endereço do cliente!", MsgBoxStyle.Exclamation)
            txtEndereco.Focus()
            Exit Sub
        End If

        If Trim(txtBairro.Text) = "" Then
            MsgBox("Por favor, digite o bairro do cliente!", MsgBoxStyle.Exclamation)
            txtBairro.Focus()
            Exit Sub
        End If

        If Trim(txtMunicipio.Text) = "" Then
            MsgBox("Por favor, digite o município do cliente!", MsgBoxStyle.Exclamation)
            txtMunicipio.Focus()
            Exit Sub
        Else
            ' A result of -1 means no code was found; the UF box's text is passed here as typed,
            ' untrimmed.
            codMunicipio = getCodMunicipio(txtMunicipio.Text, txtUf.Text)

            If codMunicipio = -1 Then
                MsgBox("O sistema não pode encontrar o código do município digitado." & vbCrLf & vbCrLf & "Por favor, verifique o município e tente novamente.", MsgBoxStyle.Exclamation)
                txtMunicipio.Focus()
                Exit Sub
            End If
        End If

        If Trim(txtUf.Text) = "" Then
            MsgBox("Por favor, digite o UF do cliente!", MsgBoxStyle.Exclamation)
            txtUf.Focus()
            Exit Sub
        Else
            codUf = getCodUf(txtUf.Text)

            If codUf = -1 Then
                MsgBox("O sistema não pode encontrar o código da UF digitada." & vbCrLf & vbCrLf & "Por favor, verifique a UF e tente novamente.", MsgBoxStyle.Exclamation)
                txtUf.Focus()
                Exit Sub
            End If
        End If

        '----VERIFICA SE O CNPJ É VÁLIDO-----'
        If validaCnpj(txtCnpj.Text) = False Then
            MsgBox("O CNPJ digitado é inválido!" & vbCrLf & vbCrLf & "Por favor, digite um CNPJ válido.", MsgBoxStyle.Exclamation)
            txtCnpj.Focus()
            Exit Sub
        End If

        ' No WHERE clause is added, so the statement applies to every row of `empresa`, which
        ' matches the load reading the first row of an unfiltered SELECT.
        sql = "UPDATE `empresa` SET "
        sql &= "`nome` = '" & textoSql(txtRazaoSocial.Text.Trim()) & "', "
        sql &= "`cnpj` = '" & textoSql(txtCnpj.Text) & "', "
        sql &= "`ie` = '" & textoSql(txtInscricaoEstadual.Text.Trim()) & "', "
        sql &= "`im` = '" & textoSql(txtInscricaoMunicipal.Text.Trim()) & "', "
        sql &= "`endereco` = '" & textoSql(txtEndereco.Text.Trim()) & "', "
        sql &= "`numero` = '" & textoSql(txtNumero.Text.Trim()) & "', "
        ' The codes are looked up again with trimmed text rather than reusing the earlier results,
        ' and are inserted unquoted as numbers.
        sql &= "`cod_municipio` = " & getCodMunicipio(txtMunicipio.Text.Trim(), txtUf.Text.Trim()) & ", "
        sql &= "`municipio` = '" & textoSql(txtMunicipio.Text.Trim()) & "', "
        sql &= "`bairro` = '" & textoSql(txtBairro.Text.Trim()) & "', "
        sql &= "`cod_uf` = " & getCodUf(txtUf.Text.Trim()) & ", "
        sql &= "`uf` = '" & textoSql(txtUf.Text.Trim()) & "', "
        ' CEP, phone and fax are written untrimmed, so mask spacing is stored as shown in the
        ' boxes.
        sql &= "`cep` = '" & textoSql(txtCep.Text) & "', "
        sql &= "`fone` = '" & textoSql(txtTelefoneContato.Text) & "', "
        sql &= "`fax` = '" & textoSql(txtFaxContato.Text) & "' "

        ' On False only a warning is shown; the fields keep their edited text so the user can try
        ' again.
        If Executar(sql, True) Then
            MsgBox("Os dados da empresa foram alterados com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Houve um problema ao alterar os dados da empresa!", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' The id argument is not used in the query; the form shows whatever row comes first.
    ''' </summary>
    Private Sub getDadosEmpresa(ByVal id As Integer)

        Dim RS As New ADODB.Recordset

        If Consultar("SELECT * FROM `empresa` ", RS) Then
            ' Only the first row's fields are read; the recordset is closed only when Consultar
            ' returned True.
            If RS.RecordCount > 0 Then
                txtRazaoSocial.Text = IIf(IsDBNull(RS.Fields("nome").Value), "", RS.Fields("nome").Value)
                ' A null CNPJ or CEP is replaced by the mask's separator characters rather than an
                ' empty string, so the masked boxes get text in their own layout.
                txtCnpj.Text = IIf(IsDBNull(RS.Fields("cnpj").Value), "  .   .   /    -  ", RS.Fields("cnpj").Value)
                txtInscricaoEstadual.Text = IIf(IsDBNull(RS.Fields("ie").Value), "", RS.Fields("ie").Value)
                txtInscricaoMunicipal.Text = IIf(IsDBNull(RS.Fields("im").Value), "", RS.Fields("im").Value)
                txtEndereco.Text = IIf(IsDBNull(RS.Fields("endereco").Value), "", RS.Fields("endereco").Value)
                txtNumero.Text = IIf(IsDBNull(RS.Fields("numero").Value), "", RS.Fields("numero").Value)
                txtCep.Text = IIf(IsDBNull(RS.Fields("cep").Value), "     -   ", RS.Fields("cep").Value)
                txtBairro.Text = IIf(IsDBNull(RS.Fields("bairro").Value), "", RS.Fields("bairro").Value)
                txtMunicipio.Text = IIf(IsDBNull(RS.Fields("municipio").Value), "", RS.Fields("municipio").Value)
                txtUf.Text = IIf(IsDBNull(RS.Fields("uf").Value), "", RS.Fields("uf").Value)
                txtTelefoneContato.Text = IIf(IsDBNull(RS.Fields("fone").Value), "", RS.Fields("fone").Value)
                txtFaxContato.Text = IIf(IsDBNull(RS.Fields("fax").Value), "", RS.Fields("fax").Value)
            End If
            RS.Close()
        End If

    End Sub

    Private Sub frmCadastroEmpresa_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Ctrl+S saves and Esc (without Ctrl) closes; SuppressKeyPress stops the key from also
        ' reaching the focused control, so no 'S' is typed.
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

    Private Sub frmCadastroEmpresa_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Runs during Load, so the boxes are filled before the form first appears.
        getDadosEmpresa(1)

    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click

        '---fecha o form---'
        Me.Close()

    End Sub

    ''' <summary>
    ''' Each GotFocus handler selects the whole text, so typing replaces the current value instead
    ''' of inserting into it.
    ''' </summary>
    Private Sub txtRazaoSocial_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtRazaoSocial.GotFocus

        txtRazaoSocial.SelectAll()

    End Sub

    Private Sub txtCnpj_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCnpj.GotFocus

        txtCnpj.SelectAll()

    End Sub

    Private Sub txtInscricaoEstadual_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtInscricaoEstadual.GotFocus

        txtInscricaoEstadual.SelectAll()

    End Sub

    Private Sub txtInscricaoMunicipal_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtInscricaoMunicipal.GotFocus

        txtInscricaoMunicipal.SelectAll()

    End Sub

    Private Sub txtEndereco_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtEndereco.GotFocus

        txtEndereco.SelectAll()

    End Sub

    Private Sub txtNumero_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero.GotFocus

        txtNumero.SelectAll()

    End Sub

    Private Sub txtCep_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCep.GotFocus

        txtCep.SelectAll()

    End Sub

    Private Sub txtBairro_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtBairro.GotFocus

        txtBairro.SelectAll()

    End Sub

    Private Sub txtMunicipio_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtMunicipio.GotFocus

        txtMunicipio.SelectAll()

    End Sub

    Private Sub txtUf_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtUf.GotFocus

        txtUf.SelectAll()

    End Sub

    Private Sub txtTelefoneContato_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtTelefoneContato.GotFocus

        txtTelefoneContato.SelectAll()

    End Sub

    Private Sub txtFaxContato_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtFaxContato.GotFocus

        txtFaxContato.SelectAll()

    End Sub

    Private Sub cmbEstadosInscEstSubstTrib_DropDownClosed(sender As System.Object, e As System.EventArgs) Handles cmbEstadosInscEstSubstTrib.DropDownClosed

        ' After a state is picked from the list, focus moves to the registration box so it can be
        ' typed straight away.
        txtIeSubstTrib.Focus()

    End Sub

    Private Sub cmbEstadosInscEstSubstTrib_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbEstadosInscEstSubstTrib.SelectedIndexChanged
        ' The key ends with two characters taken by Mid starting at length minus 2: for an item of
        ' length 10 these are characters 8 and 9, lowercased. An item shorter than three
        ' characters gives a start below 1, which Mid rejects with an ArgumentException.
        txtIeSubstTrib.Text = getConfig("empresa.cadastro.inscricaoEstadualSubstitutoTributario." & LCase(Mid(CType(cmbEstadosInscEstSubstTrib.SelectedItem, String), cmbEstadosInscEstSubstTrib.SelectedItem.ToString.Length - 2, 2)))
    End Sub

    ''' <summary>
    ''' Uses the same key as the selection handler, so a saved value is shown again when that state
    ''' is picked. A state must be selected first; with none, nothing is saved.
    ''' </summary>
    Private Sub btSalvarIeSubstTrib_Click(sender As System.Object, e As System.EventArgs) Handles btSalvarIeSubstTrib.Click
        If cmbEstadosInscEstSubstTrib.SelectedItem Is Nothing Then
            MsgBox("Por favor, selecione um estado.", vbExclamation)
            cmbEstadosInscEstSubstTrib.Focus()
            Exit Sub
        End If
        '---Salva a Inscrição Estadual do Substituto Tributário---'
        Call setConfig("empresa.cadastro.inscricaoEstadualSubstitutoTributario." & LCase(Mid(CType(cmbEstadosInscEstSubstTrib.SelectedItem, String), cmbEstadosInscEstSubstTrib.SelectedItem.ToString.Length - 2, 2)), txtIeSubstTrib.Text, "Inscrição Estadual do Substituto Tributário - " & cmbEstadosInscEstSubstTrib.SelectedItem)
        MsgBox("Inscrição Estadual gravada com sucesso!", vbInformation)
        ' Focus returns to the box so another value can be typed for the same state.
        txtIeSubstTrib.Focus()
    End Sub

    Private Sub txtIeSubstTrib_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtIeSubstTrib.GotFocus
        txtIeSubstTrib.SelectAll()
    End Sub

    ''' <summary>
    ''' Each character typed into the registration boxes goes to somenteInteger, together with the
    ''' box and False, before the box handles it.
    ''' </summary>
    Private Sub txtInscricaoEstadual_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtInscricaoEstadual.KeyPress
        '---Evento para permitir apenas digitação de números---'
        somenteInteger(e.KeyChar, txtInscricaoEstadual, False)
    End Sub

    Private Sub txtInscricaoMunicipal_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtInscricaoMunicipal.KeyPress
        '---Evento para permitir apenas digitação de números---'
        somenteInteger(e.KeyChar, txtInscricaoMunicipal, False)
    End Sub

    Private Sub txtIeSubstTrib_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIeSubstTrib.KeyPress
        '---Evento para permitir apenas digitação de números---'
        somenteInteger(e.KeyChar, txtIeSubstTrib, False)
    End Sub
End Class
