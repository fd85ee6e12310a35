<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroClientes
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroClientes))
        Me.gBoxContatoPrincipal = New System.Windows.Forms.GroupBox
        Me.txtEmailAlternativoContato = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtFaxContato = New System.Windows.Forms.MaskedTextBox
        Me.txtCelularContato = New System.Windows.Forms.MaskedTextBox
        Me.txtTelefoneContato = New System.Windows.Forms.MaskedTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtIdContato = New System.Windows.Forms.TextBox
        Me.btProcurarContato = New System.Windows.Forms.Button
        Me.btRemoverContato = New System.Windows.Forms.Button
        Me.txtEmailContato = New System.Windows.Forms.TextBox
        Me.txtCepContato = New System.Windows.Forms.MaskedTextBox
        Me.txtUfContato = New System.Windows.Forms.TextBox
        Me.txtCidadeContato = New System.Windows.Forms.TextBox
        Me.txtEnderecoContato = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtNomeContato = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gBoxDadosDoCliente = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtIdCnpj = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtId = New System.Windows.Forms.TextBox
        Me.txtCnpj = New System.Windows.Forms.MaskedTextBox
        Me.txtInscricaoMunicipal = New System.Windows.Forms.TextBox
        Me.txtInscricaoEstadual = New System.Windows.Forms.TextBox
        Me.txtRazaoSocial = New System.Windows.Forms.TextBox
        Me.txtContrato = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtComplemento = New System.Windows.Forms.TextBox
        Me.txtNumero = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtBairro = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtConta = New System.Windows.Forms.MaskedTextBox
        Me.txtCep = New System.Windows.Forms.MaskedTextBox
        Me.txtUf = New System.Windows.Forms.TextBox
        Me.txtMunicipio = New System.Windows.Forms.TextBox
        Me.txtEndereco = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtCentroCustoGeracaoPropria = New System.Windows.Forms.TextBox
        Me.gBoxRetencaoDeImpostos = New System.Windows.Forms.GroupBox
        Me.rbNaoReter = New System.Windows.Forms.RadioButton
        Me.rb945 = New System.Windows.Forms.RadioButton
        Me.rb585 = New System.Windows.Forms.RadioButton
        Me.gBoxCalcularIcms = New System.Windows.Forms.GroupBox
        Me.rbIcmsDiferido = New System.Windows.Forms.RadioButton
        Me.rbIcmsNao = New System.Windows.Forms.RadioButton
        Me.rbIcmsSim = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtCentroCustoComercializacao = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.tsMenuPrincipal = New WelroRa.NET.ToolStripEx
        Me.botaoNovo = New System.Windows.Forms.ToolStripButton
        Me.botaoSalvar = New System.Windows.Forms.ToolStripButton
        Me.botaoExcluir = New System.Windows.Forms.ToolStripButton
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator
        Me.botaoProcurar = New System.Windows.Forms.ToolStripButton
        Me.separador2 = New System.Windows.Forms.ToolStripSeparator
        Me.botaoFechar = New System.Windows.Forms.ToolStripButton
        Me.gBoxContatoPrincipal.SuspendLayout()
        Me.gBoxDadosDoCliente.SuspendLayout()
        Me.gBoxRetencaoDeImpostos.SuspendLayout()
        Me.gBoxCalcularIcms.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'gBoxContatoPrincipal
        '
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtEmailAlternativoContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label30)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label5)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtFaxContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtCelularContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtTelefoneContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label4)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label3)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtIdContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.btProcurarContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.btRemoverContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtEmailContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtCepContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtUfContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtCidadeContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtEnderecoContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label9)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label8)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label2)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label7)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label6)
        Me.gBoxContatoPrincipal.Controls.Add(Me.txtNomeContato)
        Me.gBoxContatoPrincipal.Controls.Add(Me.Label1)
        Me.gBoxContatoPrincipal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gBoxContatoPrincipal.Location = New System.Drawing.Point(12, 413)
        Me.gBoxContatoPrincipal.Name = "gBoxContatoPrincipal"
        Me.gBoxContatoPrincipal.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gBoxContatoPrincipal.Size = New System.Drawing.Size(618, 200)
        Me.gBoxContatoPrincipal.TabIndex = 6
        Me.gBoxContatoPrincipal.TabStop = False
        Me.gBoxContatoPrincipal.Text = "Dados do Contato"
        '
        'txtEmailAlternativoContato
        '
        Me.txtEmailAlternativoContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmailAlternativoContato.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmailAlternativoContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailAlternativoContato.Location = New System.Drawing.Point(111, 167)
        Me.txtEmailAlternativoContato.Name = "txtEmailAlternativoContato"
        Me.txtEmailAlternativoContato.ReadOnly = True
        Me.txtEmailAlternativoContato.Size = New System.Drawing.Size(489, 23)
        Me.txtEmailAlternativoContato.TabIndex = 22
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(43, 170)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(62, 15)
        Me.Label30.TabIndex = 21
        Me.Label30.Text = "E-mail Alt:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(265, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 15)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Fax:"
        '
        'txtFaxContato
        '
        Me.txtFaxContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtFaxContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaxContato.HidePromptOnLeave = True
        Me.txtFaxContato.Location = New System.Drawing.Point(298, 80)
        Me.txtFaxContato.Mask = "(99) 0000-0000"
        Me.txtFaxContato.Name = "txtFaxContato"
        Me.txtFaxContato.ReadOnly = True
        Me.txtFaxContato.Size = New System.Drawing.Size(115, 23)
        Me.txtFaxContato.TabIndex = 10
        '
        'txtCelularContato
        '
        Me.txtCelularContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtCelularContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCelularContato.HidePromptOnLeave = True
        Me.txtCelularContato.Location = New System.Drawing.Point(485, 80)
        Me.txtCelularContato.Mask = "(99) 00000-0000"
        Me.txtCelularContato.Name = "txtCelularContato"
        Me.txtCelularContato.ReadOnly = True
        Me.txtCelularContato.Size = New System.Drawing.Size(115, 23)
        Me.txtCelularContato.TabIndex = 12
        '
        'txtTelefoneContato
        '
        Me.txtTelefoneContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtTelefoneContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefoneContato.HidePromptOnLeave = True
        Me.txtTelefoneContato.Location = New System.Drawing.Point(111, 80)
        Me.txtTelefoneContato.Mask = "(99) 0000-0000"
        Me.txtTelefoneContato.Name = "txtTelefoneContato"
        Me.txtTelefoneContato.ReadOnly = True
        Me.txtTelefoneContato.Size = New System.Drawing.Size(115, 23)
        Me.txtTelefoneContato.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(432, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 15)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Celular:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(49, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 15)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Telefone:"
        '
        'txtIdContato
        '
        Me.txtIdContato.Enabled = False
        Me.txtIdContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdContato.Location = New System.Drawing.Point(431, 0)
        Me.txtIdContato.Name = "txtIdContato"
        Me.txtIdContato.Size = New System.Drawing.Size(116, 23)
        Me.txtIdContato.TabIndex = 0
        Me.txtIdContato.Visible = False
        '
        'btProcurarContato
        '
        Me.btProcurarContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcurarContato.Image = CType(resources.GetObject("btProcurarContato.Image"), System.Drawing.Image)
        Me.btProcurarContato.Location = New System.Drawing.Point(553, 21)
        Me.btProcurarContato.Name = "btProcurarContato"
        Me.btProcurarContato.Size = New System.Drawing.Size(24, 24)
        Me.btProcurarContato.TabIndex = 3
        Me.btProcurarContato.UseVisualStyleBackColor = True
        '
        'btRemoverContato
        '
        Me.btRemoverContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoverContato.Image = CType(resources.GetObject("btRemoverContato.Image"), System.Drawing.Image)
        Me.btRemoverContato.Location = New System.Drawing.Point(576, 21)
        Me.btRemoverContato.Name = "btRemoverContato"
        Me.btRemoverContato.Size = New System.Drawing.Size(24, 24)
        Me.btRemoverContato.TabIndex = 4
        Me.btRemoverContato.UseVisualStyleBackColor = True
        '
        'txtEmailContato
        '
        Me.txtEmailContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmailContato.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmailContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailContato.Location = New System.Drawing.Point(111, 51)
        Me.txtEmailContato.Name = "txtEmailContato"
        Me.txtEmailContato.ReadOnly = True
        Me.txtEmailContato.Size = New System.Drawing.Size(489, 23)
        Me.txtEmailContato.TabIndex = 6
        '
        'txtCepContato
        '
        Me.txtCepContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtCepContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCepContato.HidePromptOnLeave = True
        Me.txtCepContato.Location = New System.Drawing.Point(111, 138)
        Me.txtCepContato.Mask = "00000-999"
        Me.txtCepContato.Name = "txtCepContato"
        Me.txtCepContato.ReadOnly = True
        Me.txtCepContato.Size = New System.Drawing.Size(65, 23)
        Me.txtCepContato.TabIndex = 16
        '
        'txtUfContato
        '
        Me.txtUfContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtUfContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUfContato.Location = New System.Drawing.Point(556, 138)
        Me.txtUfContato.MaxLength = 2
        Me.txtUfContato.Name = "txtUfContato"
        Me.txtUfContato.ReadOnly = True
        Me.txtUfContato.Size = New System.Drawing.Size(44, 23)
        Me.txtUfContato.TabIndex = 20
        '
        'txtCidadeContato
        '
        Me.txtCidadeContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtCidadeContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidadeContato.Location = New System.Drawing.Point(245, 138)
        Me.txtCidadeContato.Name = "txtCidadeContato"
        Me.txtCidadeContato.ReadOnly = True
        Me.txtCidadeContato.Size = New System.Drawing.Size(265, 23)
        Me.txtCidadeContato.TabIndex = 18
        '
        'txtEnderecoContato
        '
        Me.txtEnderecoContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnderecoContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoContato.Location = New System.Drawing.Point(111, 109)
        Me.txtEnderecoContato.Name = "txtEnderecoContato"
        Me.txtEnderecoContato.ReadOnly = True
        Me.txtEnderecoContato.Size = New System.Drawing.Size(489, 23)
        Me.txtEnderecoContato.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(526, 141)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 15)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "UF:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(192, 141)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 15)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Cidade:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(61, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "E-mail:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(74, 141)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 15)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "CEP:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(46, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 15)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Endereço:"
        '
        'txtNomeContato
        '
        Me.txtNomeContato.BackColor = System.Drawing.SystemColors.Window
        Me.txtNomeContato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeContato.Location = New System.Drawing.Point(111, 22)
        Me.txtNomeContato.Name = "txtNomeContato"
        Me.txtNomeContato.ReadOnly = True
        Me.txtNomeContato.Size = New System.Drawing.Size(436, 23)
        Me.txtNomeContato.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(62, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Nome:"
        '
        'gBoxDadosDoCliente
        '
        Me.gBoxDadosDoCliente.Controls.Add(Me.Label16)
        Me.gBoxDadosDoCliente.Controls.Add(Me.txtIdCnpj)
        Me.gBoxDadosDoCliente.Controls.Add(Me.Label13)
        Me.gBoxDadosDoCliente.Controls.Add(Me.txtId)
        Me.gBoxDadosDoCliente.Controls.Add(Me.txtCnpj)
        Me.gBoxDadosDoCliente.Controls.Add(Me.txtInscricaoMunicipal)
        Me.gBoxDadosDoCliente.Controls.Add(Me.txtInscricaoEstadual)
        Me.gBoxDadosDoCliente.Controls.Add(Me.txtRazaoSocial)
        Me.gBoxDadosDoCliente.Controls.Add(Me.txtContrato)
        Me.gBoxDadosDoCliente.Controls.Add(Me.Label25)
        Me.gBoxDadosDoCliente.Controls.Add(Me.Label24)
        Me.gBoxDadosDoCliente.Controls.Add(Me.Label23)
        Me.gBoxDadosDoCliente.Controls.Add(Me.Label21)
        Me.gBoxDadosDoCliente.Controls.Add(Me.Label19)
        Me.gBoxDadosDoCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gBoxDadosDoCliente.Location = New System.Drawing.Point(12, 57)
        Me.gBoxDadosDoCliente.Name = "gBoxDadosDoCliente"
        Me.gBoxDadosDoCliente.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gBoxDadosDoCliente.Size = New System.Drawing.Size(618, 113)
        Me.gBoxDadosDoCliente.TabIndex = 0
        Me.gBoxDadosDoCliente.TabStop = False
        Me.gBoxDadosDoCliente.Text = "Dados do Cliente"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(185, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 15)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Id CNPJ:"
        '
        'txtIdCnpj
        '
        Me.txtIdCnpj.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdCnpj.Location = New System.Drawing.Point(242, 22)
        Me.txtIdCnpj.MaxLength = 6
        Me.txtIdCnpj.Name = "txtIdCnpj"
        Me.txtIdCnpj.Size = New System.Drawing.Size(100, 23)
        Me.txtIdCnpj.TabIndex = 3
        Me.txtIdCnpj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(56, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Código:"
        '
        'txtId
        '
        Me.txtId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId.Location = New System.Drawing.Point(111, 22)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(58, 23)
        Me.txtId.TabIndex = 1
        Me.txtId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCnpj
        '
        Me.txtCnpj.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCnpj.HidePromptOnLeave = True
        Me.txtCnpj.Location = New System.Drawing.Point(111, 80)
        Me.txtCnpj.Mask = "00,000,000/0000-00"
        Me.txtCnpj.Name = "txtCnpj"
        Me.txtCnpj.Size = New System.Drawing.Size(115, 23)
        Me.txtCnpj.TabIndex = 9
        '
        'txtInscricaoMunicipal
        '
        Me.txtInscricaoMunicipal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInscricaoMunicipal.Location = New System.Drawing.Point(453, 80)
        Me.txtInscricaoMunicipal.Name = "txtInscricaoMunicipal"
        Me.txtInscricaoMunicipal.Size = New System.Drawing.Size(147, 23)
        Me.txtInscricaoMunicipal.TabIndex = 13
        '
        'txtInscricaoEstadual
        '
        Me.txtInscricaoEstadual.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInscricaoEstadual.Location = New System.Drawing.Point(267, 80)
        Me.txtInscricaoEstadual.Name = "txtInscricaoEstadual"
        Me.txtInscricaoEstadual.Size = New System.Drawing.Size(140, 23)
        Me.txtInscricaoEstadual.TabIndex = 11
        '
        'txtRazaoSocial
        '
        Me.txtRazaoSocial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocial.Location = New System.Drawing.Point(111, 51)
        Me.txtRazaoSocial.Name = "txtRazaoSocial"
        Me.txtRazaoSocial.Size = New System.Drawing.Size(489, 23)
        Me.txtRazaoSocial.TabIndex = 7
        '
        'txtContrato
        '
        Me.txtContrato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContrato.Location = New System.Drawing.Point(421, 22)
        Me.txtContrato.Name = "txtContrato"
        Me.txtContrato.Size = New System.Drawing.Size(179, 23)
        Me.txtContrato.TabIndex = 5
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(423, 83)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 15)
        Me.Label25.TabIndex = 12
        Me.Label25.Text = "IM:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(242, 83)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(19, 15)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "IE:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(67, 83)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 15)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "CNPJ:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(30, 54)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 15)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Razão Social:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(358, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 15)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Contrato:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Complemento:"
        '
        'txtComplemento
        '
        Me.txtComplemento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplemento.Location = New System.Drawing.Point(111, 51)
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.Size = New System.Drawing.Size(371, 23)
        Me.txtComplemento.TabIndex = 5
        '
        'txtNumero
        '
        Me.txtNumero.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Location = New System.Drawing.Point(535, 22)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(65, 23)
        Me.txtNumero.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(475, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 15)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Número:"
        '
        'txtBairro
        '
        Me.txtBairro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairro.Location = New System.Drawing.Point(111, 80)
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.Size = New System.Drawing.Size(150, 23)
        Me.txtBairro.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(64, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 15)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Bairro:"
        '
        'txtConta
        '
        Me.txtConta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConta.HidePromptOnLeave = True
        Me.txtConta.Location = New System.Drawing.Point(18, 22)
        Me.txtConta.Mask = "###,##,#,#,##,##,###"
        Me.txtConta.Name = "txtConta"
        Me.txtConta.Size = New System.Drawing.Size(130, 23)
        Me.txtConta.TabIndex = 0
        '
        'txtCep
        '
        Me.txtCep.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCep.HidePromptOnLeave = True
        Me.txtCep.Location = New System.Drawing.Point(535, 51)
        Me.txtCep.Mask = "00000-999"
        Me.txtCep.Name = "txtCep"
        Me.txtCep.Size = New System.Drawing.Size(65, 23)
        Me.txtCep.TabIndex = 7
        '
        'txtUf
        '
        Me.txtUf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUf.Location = New System.Drawing.Point(556, 80)
        Me.txtUf.MaxLength = 2
        Me.txtUf.Name = "txtUf"
        Me.txtUf.Size = New System.Drawing.Size(44, 23)
        Me.txtUf.TabIndex = 13
        '
        'txtMunicipio
        '
        Me.txtMunicipio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMunicipio.Location = New System.Drawing.Point(347, 80)
        Me.txtMunicipio.Name = "txtMunicipio"
        Me.txtMunicipio.Size = New System.Drawing.Size(163, 23)
        Me.txtMunicipio.TabIndex = 11
        '
        'txtEndereco
        '
        Me.txtEndereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(111, 22)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(348, 23)
        Me.txtEndereco.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(526, 83)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 15)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "UF:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(277, 83)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 15)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "Município:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(498, 54)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(31, 15)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "CEP:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(46, 25)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 15)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Endereço:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(18, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 15)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Geração Própria:"
        '
        'txtCentroCustoGeracaoPropria
        '
        Me.txtCentroCustoGeracaoPropria.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCentroCustoGeracaoPropria.Location = New System.Drawing.Point(119, 22)
        Me.txtCentroCustoGeracaoPropria.Name = "txtCentroCustoGeracaoPropria"
        Me.txtCentroCustoGeracaoPropria.Size = New System.Drawing.Size(100, 23)
        Me.txtCentroCustoGeracaoPropria.TabIndex = 1
        '
        'gBoxRetencaoDeImpostos
        '
        Me.gBoxRetencaoDeImpostos.Controls.Add(Me.rbNaoReter)
        Me.gBoxRetencaoDeImpostos.Controls.Add(Me.rb945)
        Me.gBoxRetencaoDeImpostos.Controls.Add(Me.rb585)
        Me.gBoxRetencaoDeImpostos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gBoxRetencaoDeImpostos.Location = New System.Drawing.Point(12, 356)
        Me.gBoxRetencaoDeImpostos.Name = "gBoxRetencaoDeImpostos"
        Me.gBoxRetencaoDeImpostos.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gBoxRetencaoDeImpostos.Size = New System.Drawing.Size(355, 51)
        Me.gBoxRetencaoDeImpostos.TabIndex = 4
        Me.gBoxRetencaoDeImpostos.TabStop = False
        Me.gBoxRetencaoDeImpostos.Text = "Retenção de Impostos"
        '
        'rbNaoReter
        '
        Me.rbNaoReter.AutoSize = True
        Me.rbNaoReter.Checked = True
        Me.rbNaoReter.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNaoReter.Location = New System.Drawing.Point(18, 22)
        Me.rbNaoReter.Name = "rbNaoReter"
        Me.rbNaoReter.Size = New System.Drawing.Size(77, 19)
        Me.rbNaoReter.TabIndex = 0
        Me.rbNaoReter.TabStop = True
        Me.rbNaoReter.Text = "Não Reter"
        Me.rbNaoReter.UseVisualStyleBackColor = True
        '
        'rb945
        '
        Me.rb945.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rb945.AutoSize = True
        Me.rb945.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb945.Location = New System.Drawing.Point(251, 22)
        Me.rb945.Name = "rb945"
        Me.rb945.Size = New System.Drawing.Size(86, 19)
        Me.rb945.TabIndex = 2
        Me.rb945.Text = "Reter 9,45%"
        Me.rb945.UseVisualStyleBackColor = True
        '
        'rb585
        '
        Me.rb585.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rb585.AutoSize = True
        Me.rb585.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb585.Location = New System.Drawing.Point(130, 22)
        Me.rb585.Name = "rb585"
        Me.rb585.Size = New System.Drawing.Size(86, 19)
        Me.rb585.TabIndex = 1
        Me.rb585.Text = "Reter 5,85%"
        Me.rb585.UseVisualStyleBackColor = True
        '
        'gBoxCalcularIcms
        '
        Me.gBoxCalcularIcms.Controls.Add(Me.rbIcmsDiferido)
        Me.gBoxCalcularIcms.Controls.Add(Me.rbIcmsNao)
        Me.gBoxCalcularIcms.Controls.Add(Me.rbIcmsSim)
        Me.gBoxCalcularIcms.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gBoxCalcularIcms.Location = New System.Drawing.Point(373, 356)
        Me.gBoxCalcularIcms.Name = "gBoxCalcularIcms"
        Me.gBoxCalcularIcms.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gBoxCalcularIcms.Size = New System.Drawing.Size(257, 51)
        Me.gBoxCalcularIcms.TabIndex = 5
        Me.gBoxCalcularIcms.TabStop = False
        Me.gBoxCalcularIcms.Text = "Calcular ICMS"
        '
        'rbIcmsDiferido
        '
        Me.rbIcmsDiferido.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbIcmsDiferido.AutoSize = True
        Me.rbIcmsDiferido.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbIcmsDiferido.Location = New System.Drawing.Point(172, 22)
        Me.rbIcmsDiferido.Name = "rbIcmsDiferido"
        Me.rbIcmsDiferido.Size = New System.Drawing.Size(67, 19)
        Me.rbIcmsDiferido.TabIndex = 2
        Me.rbIcmsDiferido.TabStop = True
        Me.rbIcmsDiferido.Text = "Diferido"
        Me.rbIcmsDiferido.UseVisualStyleBackColor = True
        '
        'rbIcmsNao
        '
        Me.rbIcmsNao.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rbIcmsNao.AutoSize = True
        Me.rbIcmsNao.Checked = True
        Me.rbIcmsNao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbIcmsNao.Location = New System.Drawing.Point(94, 22)
        Me.rbIcmsNao.Name = "rbIcmsNao"
        Me.rbIcmsNao.Size = New System.Drawing.Size(47, 19)
        Me.rbIcmsNao.TabIndex = 1
        Me.rbIcmsNao.TabStop = True
        Me.rbIcmsNao.Text = "Não"
        Me.rbIcmsNao.UseVisualStyleBackColor = True
        '
        'rbIcmsSim
        '
        Me.rbIcmsSim.AutoSize = True
        Me.rbIcmsSim.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbIcmsSim.Location = New System.Drawing.Point(18, 22)
        Me.rbIcmsSim.Name = "rbIcmsSim"
        Me.rbIcmsSim.Size = New System.Drawing.Size(45, 19)
        Me.rbIcmsSim.TabIndex = 0
        Me.rbIcmsSim.Text = "Sim"
        Me.rbIcmsSim.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtCentroCustoComercializacao)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtCentroCustoGeracaoPropria)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(184, 295)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(446, 55)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Centros de Custo"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(225, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(97, 15)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Comercialização:"
        '
        'txtCentroCustoComercializacao
        '
        Me.txtCentroCustoComercializacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCentroCustoComercializacao.Location = New System.Drawing.Point(328, 22)
        Me.txtCentroCustoComercializacao.Name = "txtCentroCustoComercializacao"
        Me.txtCentroCustoComercializacao.Size = New System.Drawing.Size(100, 23)
        Me.txtCentroCustoComercializacao.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtNumero)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.txtComplemento)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.txtEndereco)
        Me.GroupBox2.Controls.Add(Me.txtMunicipio)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtUf)
        Me.GroupBox2.Controls.Add(Me.txtBairro)
        Me.GroupBox2.Controls.Add(Me.txtCep)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 176)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(618, 113)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Localização"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtConta)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 295)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(166, 55)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Conta Contábil"
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoNovo, Me.botaoSalvar, Me.botaoExcluir, Me.separador1, Me.botaoProcurar, Me.separador2, Me.botaoFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(642, 54)
        Me.tsMenuPrincipal.TabIndex = 7
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'botaoNovo
        '
        Me.botaoNovo.Image = CType(resources.GetObject("botaoNovo.Image"), System.Drawing.Image)
        Me.botaoNovo.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoNovo.Name = "botaoNovo"
        Me.botaoNovo.Size = New System.Drawing.Size(40, 51)
        Me.botaoNovo.Text = "Novo"
        Me.botaoNovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'botaoSalvar
        '
        Me.botaoSalvar.Image = CType(resources.GetObject("botaoSalvar.Image"), System.Drawing.Image)
        Me.botaoSalvar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoSalvar.Name = "botaoSalvar"
        Me.botaoSalvar.Size = New System.Drawing.Size(42, 51)
        Me.botaoSalvar.Text = "Salvar"
        Me.botaoSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'botaoExcluir
        '
        Me.botaoExcluir.Image = CType(resources.GetObject("botaoExcluir.Image"), System.Drawing.Image)
        Me.botaoExcluir.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoExcluir.Name = "botaoExcluir"
        Me.botaoExcluir.Size = New System.Drawing.Size(45, 51)
        Me.botaoExcluir.Text = "Excluir"
        Me.botaoExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 54)
        '
        'botaoProcurar
        '
        Me.botaoProcurar.Image = CType(resources.GetObject("botaoProcurar.Image"), System.Drawing.Image)
        Me.botaoProcurar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoProcurar.Name = "botaoProcurar"
        Me.botaoProcurar.Size = New System.Drawing.Size(56, 51)
        Me.botaoProcurar.Text = "Procurar"
        Me.botaoProcurar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoProcurar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador2
        '
        Me.separador2.Name = "separador2"
        Me.separador2.Size = New System.Drawing.Size(6, 54)
        '
        'botaoFechar
        '
        Me.botaoFechar.Image = CType(resources.GetObject("botaoFechar.Image"), System.Drawing.Image)
        Me.botaoFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoFechar.Name = "botaoFechar"
        Me.botaoFechar.Size = New System.Drawing.Size(46, 51)
        Me.botaoFechar.Text = "Fechar"
        Me.botaoFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmCadastroClientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 625)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gBoxCalcularIcms)
        Me.Controls.Add(Me.gBoxContatoPrincipal)
        Me.Controls.Add(Me.gBoxRetencaoDeImpostos)
        Me.Controls.Add(Me.gBoxDadosDoCliente)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCadastroClientes"
        Me.ShowInTaskbar = False
        Me.Text = "Cadastro de Clientes"
        Me.gBoxContatoPrincipal.ResumeLayout(False)
        Me.gBoxContatoPrincipal.PerformLayout()
        Me.gBoxDadosDoCliente.ResumeLayout(False)
        Me.gBoxDadosDoCliente.PerformLayout()
        Me.gBoxRetencaoDeImpostos.ResumeLayout(False)
        Me.gBoxRetencaoDeImpostos.PerformLayout()
        Me.gBoxCalcularIcms.ResumeLayout(False)
        Me.gBoxCalcularIcms.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMenuPrincipal As ToolStripEx
    Friend WithEvents botaoNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents botaoSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents botaoExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botaoProcurar As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botaoFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gBoxContatoPrincipal As System.Windows.Forms.GroupBox
    Friend WithEvents txtEmailContato As System.Windows.Forms.TextBox
    Friend WithEvents txtCepContato As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtUfContato As System.Windows.Forms.TextBox
    Friend WithEvents txtCidadeContato As System.Windows.Forms.TextBox
    Friend WithEvents txtEnderecoContato As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNomeContato As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btProcurarContato As System.Windows.Forms.Button
    Friend WithEvents btRemoverContato As System.Windows.Forms.Button
    Friend WithEvents gBoxDadosDoCliente As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtInscricaoMunicipal As System.Windows.Forms.TextBox
    Friend WithEvents txtInscricaoEstadual As System.Windows.Forms.TextBox
    Friend WithEvents txtRazaoSocial As System.Windows.Forms.TextBox
    Friend WithEvents txtContrato As System.Windows.Forms.TextBox
    Friend WithEvents txtCep As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtUf As System.Windows.Forms.TextBox
    Friend WithEvents txtMunicipio As System.Windows.Forms.TextBox
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtCnpj As System.Windows.Forms.MaskedTextBox
    Friend WithEvents gBoxRetencaoDeImpostos As System.Windows.Forms.GroupBox
    Friend WithEvents rb945 As System.Windows.Forms.RadioButton
    Friend WithEvents rb585 As System.Windows.Forms.RadioButton
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents txtIdContato As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFaxContato As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtCelularContato As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtTelefoneContato As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEmailAlternativoContato As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents rbNaoReter As System.Windows.Forms.RadioButton
    Friend WithEvents gBoxCalcularIcms As System.Windows.Forms.GroupBox
    Friend WithEvents rbIcmsNao As System.Windows.Forms.RadioButton
    Friend WithEvents rbIcmsSim As System.Windows.Forms.RadioButton
    Friend WithEvents txtConta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtBairro As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtComplemento As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCentroCustoGeracaoPropria As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCentroCustoComercializacao As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtIdCnpj As System.Windows.Forms.TextBox
    Friend WithEvents rbIcmsDiferido As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
