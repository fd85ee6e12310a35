<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroFaturas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroFaturas))
        Me.gbInfoFatura = New System.Windows.Forms.GroupBox
        Me.txtNFe = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNumFatura = New System.Windows.Forms.TextBox
        Me.lbNumeroFatura = New System.Windows.Forms.Label
        Me.dtpDataEmissao = New System.Windows.Forms.DateTimePicker
        Me.lbDataEmissao = New System.Windows.Forms.Label
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.lbMesAno = New System.Windows.Forms.Label
        Me.dtpAtual = New System.Windows.Forms.DateTimePicker
        Me.dtpAnterior = New System.Windows.Forms.DateTimePicker
        Me.gbComposicaoFatura = New System.Windows.Forms.GroupBox
        Me.lvComposicao = New System.Windows.Forms.ListView
        Me.colDescricao = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colValorIcms = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colValorTotal = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colQuantidade = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colValorUnitario = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colCfop = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colUnidade = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colBaseIcms = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colAliquotaIcms = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colIdTipoItem = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.btRemItemFatura = New System.Windows.Forms.Button
        Me.btAddItemFatura = New System.Windows.Forms.Button
        Me.txtAliquotaIcms = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtValorIcms = New System.Windows.Forms.TextBox
        Me.lbValorIcms = New System.Windows.Forms.Label
        Me.txtValorTotal = New System.Windows.Forms.TextBox
        Me.lbValorTotal = New System.Windows.Forms.Label
        Me.gbCliente = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFinalCnpj = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkRetencao = New System.Windows.Forms.CheckBox
        Me.txtIdCliente = New System.Windows.Forms.TextBox
        Me.btProcurarCliente = New System.Windows.Forms.Button
        Me.btAtualizar = New System.Windows.Forms.Button
        Me.lbRazaoSocial = New System.Windows.Forms.Label
        Me.txtRazaoSocial = New System.Windows.Forms.TextBox
        Me.gbParcelasFatura = New System.Windows.Forms.GroupBox
        Me.lvParcelas = New System.Windows.Forms.ListView
        Me.colParcela = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colVencimento = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colValorParcela = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.gbRetencoes = New System.Windows.Forms.GroupBox
        Me.lvRetencao = New System.Windows.Forms.ListView
        Me.colImposto = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colValorImposto = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tsMenuPrincipal = New WelroRa.NET.ToolStripEx
        Me.botaoNova = New System.Windows.Forms.ToolStripButton
        Me.botaoSalvar = New System.Windows.Forms.ToolStripButton
        Me.botaoCancelar = New System.Windows.Forms.ToolStripButton
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator
        Me.btCalcular = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.botaoProcurar = New System.Windows.Forms.ToolStripButton
        Me.separador2 = New System.Windows.Forms.ToolStripSeparator
        Me.botaoFechar = New System.Windows.Forms.ToolStripButton
        Me.txtAliquotaRetencao = New System.Windows.Forms.TextBox
        Me.txtContrato = New System.Windows.Forms.TextBox
        Me.txtUf = New System.Windows.Forms.TextBox
        Me.lbStatus = New System.Windows.Forms.Label
        Me.chkParcelaUnica = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.optComercializacao = New System.Windows.Forms.RadioButton
        Me.optGeracaoPropria = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.optSuprimento = New System.Windows.Forms.RadioButton
        Me.optFornecimento = New System.Windows.Forms.RadioButton
        Me.txtIcms = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.gbInfoFatura.SuspendLayout()
        Me.gbComposicaoFatura.SuspendLayout()
        Me.gbCliente.SuspendLayout()
        Me.gbParcelasFatura.SuspendLayout()
        Me.gbRetencoes.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbInfoFatura
        '
        Me.gbInfoFatura.Controls.Add(Me.txtNFe)
        Me.gbInfoFatura.Controls.Add(Me.Label3)
        Me.gbInfoFatura.Controls.Add(Me.txtNumFatura)
        Me.gbInfoFatura.Controls.Add(Me.lbNumeroFatura)
        Me.gbInfoFatura.Controls.Add(Me.dtpDataEmissao)
        Me.gbInfoFatura.Controls.Add(Me.lbDataEmissao)
        Me.gbInfoFatura.Controls.Add(Me.dtpCompetencia)
        Me.gbInfoFatura.Controls.Add(Me.lbMesAno)
        Me.gbInfoFatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbInfoFatura.Location = New System.Drawing.Point(12, 57)
        Me.gbInfoFatura.Name = "gbInfoFatura"
        Me.gbInfoFatura.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gbInfoFatura.Size = New System.Drawing.Size(557, 75)
        Me.gbInfoFatura.TabIndex = 0
        Me.gbInfoFatura.TabStop = False
        Me.gbInfoFatura.Text = "Informações da Fatura"
        '
        'txtNFe
        '
        Me.txtNFe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNFe.Location = New System.Drawing.Point(119, 45)
        Me.txtNFe.Name = "txtNFe"
        Me.txtNFe.Size = New System.Drawing.Size(50, 20)
        Me.txtNFe.TabIndex = 1
        Me.txtNFe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(25, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Número da NF-e:"
        '
        'txtNumFatura
        '
        Me.txtNumFatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumFatura.Location = New System.Drawing.Point(119, 19)
        Me.txtNumFatura.Name = "txtNumFatura"
        Me.txtNumFatura.Size = New System.Drawing.Size(50, 20)
        Me.txtNumFatura.TabIndex = 0
        Me.txtNumFatura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbNumeroFatura
        '
        Me.lbNumeroFatura.AutoSize = True
        Me.lbNumeroFatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNumeroFatura.Location = New System.Drawing.Point(18, 22)
        Me.lbNumeroFatura.Name = "lbNumeroFatura"
        Me.lbNumeroFatura.Size = New System.Drawing.Size(95, 13)
        Me.lbNumeroFatura.TabIndex = 9
        Me.lbNumeroFatura.Text = "Número da Fatura:"
        '
        'dtpDataEmissao
        '
        Me.dtpDataEmissao.CustomFormat = "dd/MM/yyyy"
        Me.dtpDataEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataEmissao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDataEmissao.Location = New System.Drawing.Point(281, 45)
        Me.dtpDataEmissao.Name = "dtpDataEmissao"
        Me.dtpDataEmissao.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataEmissao.TabIndex = 4
        '
        'lbDataEmissao
        '
        Me.lbDataEmissao.AutoSize = True
        Me.lbDataEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDataEmissao.Location = New System.Drawing.Point(185, 48)
        Me.lbDataEmissao.Name = "lbDataEmissao"
        Me.lbDataEmissao.Size = New System.Drawing.Size(90, 13)
        Me.lbDataEmissao.TabIndex = 7
        Me.lbDataEmissao.Text = "Data da Emissão:"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(281, 19)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(68, 20)
        Me.dtpCompetencia.TabIndex = 3
        Me.dtpCompetencia.Value = New Date(2010, 1, 1, 0, 0, 0, 0)
        '
        'lbMesAno
        '
        Me.lbMesAno.AutoSize = True
        Me.lbMesAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMesAno.Location = New System.Drawing.Point(221, 22)
        Me.lbMesAno.Name = "lbMesAno"
        Me.lbMesAno.Size = New System.Drawing.Size(54, 13)
        Me.lbMesAno.TabIndex = 0
        Me.lbMesAno.Text = "Mês/Ano:"
        '
        'dtpAtual
        '
        Me.dtpAtual.CustomFormat = "MM/yyyy"
        Me.dtpAtual.Enabled = False
        Me.dtpAtual.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAtual.Location = New System.Drawing.Point(500, 12)
        Me.dtpAtual.Name = "dtpAtual"
        Me.dtpAtual.ShowUpDown = True
        Me.dtpAtual.Size = New System.Drawing.Size(69, 20)
        Me.dtpAtual.TabIndex = 15
        Me.dtpAtual.Visible = False
        '
        'dtpAnterior
        '
        Me.dtpAnterior.CustomFormat = "MM/yyyy"
        Me.dtpAnterior.Enabled = False
        Me.dtpAnterior.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAnterior.Location = New System.Drawing.Point(425, 12)
        Me.dtpAnterior.Name = "dtpAnterior"
        Me.dtpAnterior.ShowUpDown = True
        Me.dtpAnterior.Size = New System.Drawing.Size(69, 20)
        Me.dtpAnterior.TabIndex = 14
        Me.dtpAnterior.Visible = False
        '
        'gbComposicaoFatura
        '
        Me.gbComposicaoFatura.Controls.Add(Me.lvComposicao)
        Me.gbComposicaoFatura.Controls.Add(Me.btRemItemFatura)
        Me.gbComposicaoFatura.Controls.Add(Me.btAddItemFatura)
        Me.gbComposicaoFatura.Controls.Add(Me.txtAliquotaIcms)
        Me.gbComposicaoFatura.Controls.Add(Me.Label5)
        Me.gbComposicaoFatura.Controls.Add(Me.txtValorIcms)
        Me.gbComposicaoFatura.Controls.Add(Me.lbValorIcms)
        Me.gbComposicaoFatura.Controls.Add(Me.txtValorTotal)
        Me.gbComposicaoFatura.Controls.Add(Me.lbValorTotal)
        Me.gbComposicaoFatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbComposicaoFatura.Location = New System.Drawing.Point(12, 294)
        Me.gbComposicaoFatura.Name = "gbComposicaoFatura"
        Me.gbComposicaoFatura.Size = New System.Drawing.Size(557, 160)
        Me.gbComposicaoFatura.TabIndex = 9
        Me.gbComposicaoFatura.TabStop = False
        Me.gbComposicaoFatura.Text = "Composição da Fatura"
        '
        'lvComposicao
        '
        Me.lvComposicao.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDescricao, Me.colValorIcms, Me.colValorTotal, Me.colQuantidade, Me.colValorUnitario, Me.colCfop, Me.colUnidade, Me.colBaseIcms, Me.colAliquotaIcms, Me.colIdTipoItem})
        Me.lvComposicao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvComposicao.FullRowSelect = True
        Me.lvComposicao.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvComposicao.HideSelection = False
        Me.lvComposicao.Location = New System.Drawing.Point(6, 19)
        Me.lvComposicao.MultiSelect = False
        Me.lvComposicao.Name = "lvComposicao"
        Me.lvComposicao.ShowItemToolTips = True
        Me.lvComposicao.Size = New System.Drawing.Size(545, 96)
        Me.lvComposicao.TabIndex = 7
        Me.lvComposicao.UseCompatibleStateImageBehavior = False
        Me.lvComposicao.View = System.Windows.Forms.View.Details
        '
        'colDescricao
        '
        Me.colDescricao.Text = "Descrição"
        Me.colDescricao.Width = 183
        '
        'colValorIcms
        '
        Me.colValorIcms.DisplayIndex = 4
        Me.colValorIcms.Text = "ICMS (R$)"
        Me.colValorIcms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorIcms.Width = 80
        '
        'colValorTotal
        '
        Me.colValorTotal.DisplayIndex = 5
        Me.colValorTotal.Text = "Valor (R$)"
        Me.colValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorTotal.Width = 80
        '
        'colQuantidade
        '
        Me.colQuantidade.DisplayIndex = 2
        Me.colQuantidade.Text = "Qtde"
        Me.colQuantidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colQuantidade.Width = 70
        '
        'colValorUnitario
        '
        Me.colValorUnitario.DisplayIndex = 3
        Me.colValorUnitario.Text = "Unit (R$)"
        Me.colValorUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorUnitario.Width = 72
        '
        'colCfop
        '
        Me.colCfop.DisplayIndex = 1
        Me.colCfop.Text = "CFOP"
        Me.colCfop.Width = 39
        '
        'colUnidade
        '
        Me.colUnidade.Text = "unidade"
        Me.colUnidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colUnidade.Width = 0
        '
        'colBaseIcms
        '
        Me.colBaseIcms.Text = "base_icms"
        Me.colBaseIcms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colBaseIcms.Width = 0
        '
        'colAliquotaIcms
        '
        Me.colAliquotaIcms.Text = "aliquota_icms"
        Me.colAliquotaIcms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colAliquotaIcms.Width = 0
        '
        'colIdTipoItem
        '
        Me.colIdTipoItem.Text = "id_tipo_item"
        Me.colIdTipoItem.Width = 0
        '
        'btRemItemFatura
        '
        Me.btRemItemFatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemItemFatura.Image = CType(resources.GetObject("btRemItemFatura.Image"), System.Drawing.Image)
        Me.btRemItemFatura.Location = New System.Drawing.Point(28, 115)
        Me.btRemItemFatura.Name = "btRemItemFatura"
        Me.btRemItemFatura.Size = New System.Drawing.Size(24, 24)
        Me.btRemItemFatura.TabIndex = 6
        Me.btRemItemFatura.UseVisualStyleBackColor = True
        '
        'btAddItemFatura
        '
        Me.btAddItemFatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddItemFatura.Image = CType(resources.GetObject("btAddItemFatura.Image"), System.Drawing.Image)
        Me.btAddItemFatura.Location = New System.Drawing.Point(5, 115)
        Me.btAddItemFatura.Name = "btAddItemFatura"
        Me.btAddItemFatura.Size = New System.Drawing.Size(24, 24)
        Me.btAddItemFatura.TabIndex = 5
        Me.btAddItemFatura.UseVisualStyleBackColor = True
        '
        'txtAliquotaIcms
        '
        Me.txtAliquotaIcms.BackColor = System.Drawing.SystemColors.Window
        Me.txtAliquotaIcms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliquotaIcms.Location = New System.Drawing.Point(164, 134)
        Me.txtAliquotaIcms.Name = "txtAliquotaIcms"
        Me.txtAliquotaIcms.ReadOnly = True
        Me.txtAliquotaIcms.Size = New System.Drawing.Size(125, 20)
        Me.txtAliquotaIcms.TabIndex = 1
        Me.txtAliquotaIcms.Text = "0"
        Me.txtAliquotaIcms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(164, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Alíquota do ICMS (%):"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtValorIcms
        '
        Me.txtValorIcms.BackColor = System.Drawing.SystemColors.Window
        Me.txtValorIcms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorIcms.Location = New System.Drawing.Point(295, 134)
        Me.txtValorIcms.Name = "txtValorIcms"
        Me.txtValorIcms.ReadOnly = True
        Me.txtValorIcms.Size = New System.Drawing.Size(125, 20)
        Me.txtValorIcms.TabIndex = 2
        Me.txtValorIcms.Text = "0,00"
        Me.txtValorIcms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbValorIcms
        '
        Me.lbValorIcms.AutoSize = True
        Me.lbValorIcms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbValorIcms.Location = New System.Drawing.Point(295, 118)
        Me.lbValorIcms.Name = "lbValorIcms"
        Me.lbValorIcms.Size = New System.Drawing.Size(101, 13)
        Me.lbValorIcms.TabIndex = 2
        Me.lbValorIcms.Text = "Valor do ICMS (R$):"
        Me.lbValorIcms.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtValorTotal
        '
        Me.txtValorTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtValorTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotal.Location = New System.Drawing.Point(426, 134)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.ReadOnly = True
        Me.txtValorTotal.Size = New System.Drawing.Size(125, 20)
        Me.txtValorTotal.TabIndex = 3
        Me.txtValorTotal.Text = "0,00"
        Me.txtValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbValorTotal
        '
        Me.lbValorTotal.AutoSize = True
        Me.lbValorTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbValorTotal.Location = New System.Drawing.Point(426, 118)
        Me.lbValorTotal.Name = "lbValorTotal"
        Me.lbValorTotal.Size = New System.Drawing.Size(101, 13)
        Me.lbValorTotal.TabIndex = 1
        Me.lbValorTotal.Text = "Valor Total (R$):"
        Me.lbValorTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbCliente
        '
        Me.gbCliente.Controls.Add(Me.Label7)
        Me.gbCliente.Controls.Add(Me.txtFinalCnpj)
        Me.gbCliente.Controls.Add(Me.Label4)
        Me.gbCliente.Controls.Add(Me.chkRetencao)
        Me.gbCliente.Controls.Add(Me.txtIdCliente)
        Me.gbCliente.Controls.Add(Me.btProcurarCliente)
        Me.gbCliente.Controls.Add(Me.btAtualizar)
        Me.gbCliente.Controls.Add(Me.lbRazaoSocial)
        Me.gbCliente.Controls.Add(Me.txtRazaoSocial)
        Me.gbCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCliente.Location = New System.Drawing.Point(12, 138)
        Me.gbCliente.Name = "gbCliente"
        Me.gbCliente.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gbCliente.Size = New System.Drawing.Size(557, 75)
        Me.gbCliente.TabIndex = 2
        Me.gbCliente.TabStop = False
        Me.gbCliente.Text = "Cliente"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(163, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Final do CNPJ:"
        '
        'txtFinalCnpj
        '
        Me.txtFinalCnpj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFinalCnpj.Location = New System.Drawing.Point(246, 19)
        Me.txtFinalCnpj.MaxLength = 6
        Me.txtFinalCnpj.Name = "txtFinalCnpj"
        Me.txtFinalCnpj.Size = New System.Drawing.Size(50, 20)
        Me.txtFinalCnpj.TabIndex = 1
        Me.txtFinalCnpj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(48, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Código:"
        '
        'chkRetencao
        '
        Me.chkRetencao.AutoSize = True
        Me.chkRetencao.Enabled = False
        Me.chkRetencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRetencao.Location = New System.Drawing.Point(413, 21)
        Me.chkRetencao.Name = "chkRetencao"
        Me.chkRetencao.Size = New System.Drawing.Size(73, 17)
        Me.chkRetencao.TabIndex = 3
        Me.chkRetencao.Text = "Retenção"
        Me.chkRetencao.UseVisualStyleBackColor = True
        '
        'txtIdCliente
        '
        Me.txtIdCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdCliente.Location = New System.Drawing.Point(97, 19)
        Me.txtIdCliente.Name = "txtIdCliente"
        Me.txtIdCliente.Size = New System.Drawing.Size(50, 20)
        Me.txtIdCliente.TabIndex = 0
        Me.txtIdCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btProcurarCliente
        '
        Me.btProcurarCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcurarCliente.Image = CType(resources.GetObject("btProcurarCliente.Image"), System.Drawing.Image)
        Me.btProcurarCliente.Location = New System.Drawing.Point(492, 42)
        Me.btProcurarCliente.Name = "btProcurarCliente"
        Me.btProcurarCliente.Size = New System.Drawing.Size(24, 24)
        Me.btProcurarCliente.TabIndex = 4
        Me.btProcurarCliente.UseVisualStyleBackColor = True
        '
        'btAtualizar
        '
        Me.btAtualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAtualizar.Image = CType(resources.GetObject("btAtualizar.Image"), System.Drawing.Image)
        Me.btAtualizar.Location = New System.Drawing.Point(515, 42)
        Me.btAtualizar.Name = "btAtualizar"
        Me.btAtualizar.Size = New System.Drawing.Size(24, 24)
        Me.btAtualizar.TabIndex = 5
        Me.btAtualizar.UseVisualStyleBackColor = True
        '
        'lbRazaoSocial
        '
        Me.lbRazaoSocial.AutoSize = True
        Me.lbRazaoSocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRazaoSocial.Location = New System.Drawing.Point(18, 48)
        Me.lbRazaoSocial.Name = "lbRazaoSocial"
        Me.lbRazaoSocial.Size = New System.Drawing.Size(73, 13)
        Me.lbRazaoSocial.TabIndex = 2
        Me.lbRazaoSocial.Text = "Razão Social:"
        '
        'txtRazaoSocial
        '
        Me.txtRazaoSocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocial.Location = New System.Drawing.Point(97, 45)
        Me.txtRazaoSocial.Name = "txtRazaoSocial"
        Me.txtRazaoSocial.ReadOnly = True
        Me.txtRazaoSocial.Size = New System.Drawing.Size(389, 20)
        Me.txtRazaoSocial.TabIndex = 2
        '
        'gbParcelasFatura
        '
        Me.gbParcelasFatura.Controls.Add(Me.lvParcelas)
        Me.gbParcelasFatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbParcelasFatura.Location = New System.Drawing.Point(218, 460)
        Me.gbParcelasFatura.Name = "gbParcelasFatura"
        Me.gbParcelasFatura.Size = New System.Drawing.Size(351, 104)
        Me.gbParcelasFatura.TabIndex = 11
        Me.gbParcelasFatura.TabStop = False
        Me.gbParcelasFatura.Text = "Parcelas da Fatura"
        '
        'lvParcelas
        '
        Me.lvParcelas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colParcela, Me.colVencimento, Me.colValorParcela})
        Me.lvParcelas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvParcelas.FullRowSelect = True
        Me.lvParcelas.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvParcelas.HideSelection = False
        Me.lvParcelas.Location = New System.Drawing.Point(6, 19)
        Me.lvParcelas.Name = "lvParcelas"
        Me.lvParcelas.Size = New System.Drawing.Size(339, 79)
        Me.lvParcelas.TabIndex = 0
        Me.lvParcelas.UseCompatibleStateImageBehavior = False
        Me.lvParcelas.View = System.Windows.Forms.View.Details
        '
        'colParcela
        '
        Me.colParcela.Text = "Parcela"
        Me.colParcela.Width = 111
        '
        'colVencimento
        '
        Me.colVencimento.Text = "Vencimento"
        Me.colVencimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colVencimento.Width = 112
        '
        'colValorParcela
        '
        Me.colValorParcela.Text = "Valor (R$)"
        Me.colValorParcela.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorParcela.Width = 112
        '
        'gbRetencoes
        '
        Me.gbRetencoes.Controls.Add(Me.lvRetencao)
        Me.gbRetencoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbRetencoes.Location = New System.Drawing.Point(12, 460)
        Me.gbRetencoes.Name = "gbRetencoes"
        Me.gbRetencoes.Size = New System.Drawing.Size(200, 138)
        Me.gbRetencoes.TabIndex = 10
        Me.gbRetencoes.TabStop = False
        Me.gbRetencoes.Text = "Retenções"
        '
        'lvRetencao
        '
        Me.lvRetencao.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colImposto, Me.colValorImposto})
        Me.lvRetencao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRetencao.FullRowSelect = True
        Me.lvRetencao.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvRetencao.HideSelection = False
        Me.lvRetencao.Location = New System.Drawing.Point(6, 19)
        Me.lvRetencao.Name = "lvRetencao"
        Me.lvRetencao.Size = New System.Drawing.Size(188, 113)
        Me.lvRetencao.TabIndex = 0
        Me.lvRetencao.UseCompatibleStateImageBehavior = False
        Me.lvRetencao.View = System.Windows.Forms.View.Details
        '
        'colImposto
        '
        Me.colImposto.Text = "Descrição"
        Me.colImposto.Width = 92
        '
        'colValorImposto
        '
        Me.colValorImposto.Text = "Valor (R$)"
        Me.colValorImposto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorImposto.Width = 92
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoNova, Me.botaoSalvar, Me.botaoCancelar, Me.separador1, Me.btCalcular, Me.ToolStripSeparator1, Me.botaoProcurar, Me.separador2, Me.botaoFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(581, 54)
        Me.tsMenuPrincipal.TabIndex = 13
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'botaoNova
        '
        Me.botaoNova.Image = CType(resources.GetObject("botaoNova.Image"), System.Drawing.Image)
        Me.botaoNova.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoNova.Name = "botaoNova"
        Me.botaoNova.Size = New System.Drawing.Size(39, 51)
        Me.botaoNova.Text = "Nova"
        Me.botaoNova.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoNova.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'botaoCancelar
        '
        Me.botaoCancelar.Image = CType(resources.GetObject("botaoCancelar.Image"), System.Drawing.Image)
        Me.botaoCancelar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoCancelar.Name = "botaoCancelar"
        Me.botaoCancelar.Size = New System.Drawing.Size(57, 51)
        Me.botaoCancelar.Text = "Cancelar"
        Me.botaoCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 54)
        '
        'btCalcular
        '
        Me.btCalcular.Image = CType(resources.GetObject("btCalcular.Image"), System.Drawing.Image)
        Me.btCalcular.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btCalcular.Name = "btCalcular"
        Me.btCalcular.Size = New System.Drawing.Size(54, 51)
        Me.btCalcular.Text = "Calcular"
        Me.btCalcular.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btCalcular.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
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
        'txtAliquotaRetencao
        '
        Me.txtAliquotaRetencao.Enabled = False
        Me.txtAliquotaRetencao.Location = New System.Drawing.Point(118, 604)
        Me.txtAliquotaRetencao.Name = "txtAliquotaRetencao"
        Me.txtAliquotaRetencao.Size = New System.Drawing.Size(100, 20)
        Me.txtAliquotaRetencao.TabIndex = 4
        Me.txtAliquotaRetencao.Visible = False
        '
        'txtContrato
        '
        Me.txtContrato.Enabled = False
        Me.txtContrato.Location = New System.Drawing.Point(12, 604)
        Me.txtContrato.Name = "txtContrato"
        Me.txtContrato.Size = New System.Drawing.Size(100, 20)
        Me.txtContrato.TabIndex = 3
        Me.txtContrato.Visible = False
        '
        'txtUf
        '
        Me.txtUf.Enabled = False
        Me.txtUf.Location = New System.Drawing.Point(224, 604)
        Me.txtUf.Name = "txtUf"
        Me.txtUf.Size = New System.Drawing.Size(100, 20)
        Me.txtUf.TabIndex = 5
        Me.txtUf.Visible = False
        '
        'lbStatus
        '
        Me.lbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStatus.ForeColor = System.Drawing.Color.Red
        Me.lbStatus.Location = New System.Drawing.Point(218, 575)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(351, 17)
        Me.lbStatus.TabIndex = 12
        Me.lbStatus.Text = "-"
        Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkParcelaUnica
        '
        Me.chkParcelaUnica.AutoSize = True
        Me.chkParcelaUnica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkParcelaUnica.Location = New System.Drawing.Point(18, 19)
        Me.chkParcelaUnica.Name = "chkParcelaUnica"
        Me.chkParcelaUnica.Size = New System.Drawing.Size(91, 17)
        Me.chkParcelaUnica.TabIndex = 7
        Me.chkParcelaUnica.Text = "Parcela única"
        Me.chkParcelaUnica.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optComercializacao)
        Me.GroupBox2.Controls.Add(Me.optGeracaoPropria)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 219)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(138, 69)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Origem da Energia"
        '
        'optComercializacao
        '
        Me.optComercializacao.AutoSize = True
        Me.optComercializacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optComercializacao.Location = New System.Drawing.Point(18, 42)
        Me.optComercializacao.Name = "optComercializacao"
        Me.optComercializacao.Size = New System.Drawing.Size(102, 17)
        Me.optComercializacao.TabIndex = 1
        Me.optComercializacao.Text = "Comercialização"
        Me.optComercializacao.UseVisualStyleBackColor = True
        '
        'optGeracaoPropria
        '
        Me.optGeracaoPropria.AutoSize = True
        Me.optGeracaoPropria.Checked = True
        Me.optGeracaoPropria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGeracaoPropria.Location = New System.Drawing.Point(18, 19)
        Me.optGeracaoPropria.Name = "optGeracaoPropria"
        Me.optGeracaoPropria.Size = New System.Drawing.Size(102, 17)
        Me.optGeracaoPropria.TabIndex = 0
        Me.optGeracaoPropria.TabStop = True
        Me.optGeracaoPropria.Text = "Geração Própria"
        Me.optGeracaoPropria.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.optSuprimento)
        Me.GroupBox3.Controls.Add(Me.optFornecimento)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(156, 219)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(214, 69)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Destino da Energia"
        '
        'optSuprimento
        '
        Me.optSuprimento.AutoSize = True
        Me.optSuprimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSuprimento.Location = New System.Drawing.Point(18, 42)
        Me.optSuprimento.Name = "optSuprimento"
        Me.optSuprimento.Size = New System.Drawing.Size(161, 17)
        Me.optSuprimento.TabIndex = 1
        Me.optSuprimento.Text = "Suprimento (Comercializador)"
        Me.optSuprimento.UseVisualStyleBackColor = True
        '
        'optFornecimento
        '
        Me.optFornecimento.AutoSize = True
        Me.optFornecimento.Checked = True
        Me.optFornecimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFornecimento.Location = New System.Drawing.Point(18, 19)
        Me.optFornecimento.Name = "optFornecimento"
        Me.optFornecimento.Size = New System.Drawing.Size(178, 17)
        Me.optFornecimento.TabIndex = 0
        Me.optFornecimento.TabStop = True
        Me.optFornecimento.Text = "Fornecimento (Consumidor Final)"
        Me.optFornecimento.UseVisualStyleBackColor = True
        '
        'txtIcms
        '
        Me.txtIcms.Enabled = False
        Me.txtIcms.Location = New System.Drawing.Point(330, 604)
        Me.txtIcms.Name = "txtIcms"
        Me.txtIcms.Size = New System.Drawing.Size(100, 20)
        Me.txtIcms.TabIndex = 19
        Me.txtIcms.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkParcelaUnica)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(376, 219)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(193, 69)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Outras Opções"
        '
        'frmCadastroFaturas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(581, 610)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtIcms)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gbComposicaoFatura)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.txtUf)
        Me.Controls.Add(Me.txtContrato)
        Me.Controls.Add(Me.txtAliquotaRetencao)
        Me.Controls.Add(Me.dtpAtual)
        Me.Controls.Add(Me.dtpAnterior)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Controls.Add(Me.gbRetencoes)
        Me.Controls.Add(Me.gbParcelasFatura)
        Me.Controls.Add(Me.gbCliente)
        Me.Controls.Add(Me.gbInfoFatura)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCadastroFaturas"
        Me.ShowInTaskbar = False
        Me.Text = "Cadastro de Faturas de Venda de Energia Elétrica"
        Me.gbInfoFatura.ResumeLayout(False)
        Me.gbInfoFatura.PerformLayout()
        Me.gbComposicaoFatura.ResumeLayout(False)
        Me.gbComposicaoFatura.PerformLayout()
        Me.gbCliente.ResumeLayout(False)
        Me.gbCliente.PerformLayout()
        Me.gbParcelasFatura.ResumeLayout(False)
        Me.gbRetencoes.ResumeLayout(False)
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbInfoFatura As System.Windows.Forms.GroupBox
    Friend WithEvents lbMesAno As System.Windows.Forms.Label
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAtual As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAnterior As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbComposicaoFatura As System.Windows.Forms.GroupBox
    Friend WithEvents lbValorTotal As System.Windows.Forms.Label
    Friend WithEvents txtValorTotal As System.Windows.Forms.TextBox
    Friend WithEvents gbCliente As System.Windows.Forms.GroupBox
    Friend WithEvents txtRazaoSocial As System.Windows.Forms.TextBox
    Friend WithEvents lbRazaoSocial As System.Windows.Forms.Label
    Friend WithEvents btProcurarCliente As System.Windows.Forms.Button
    Friend WithEvents btAtualizar As System.Windows.Forms.Button
    Friend WithEvents gbParcelasFatura As System.Windows.Forms.GroupBox
    Friend WithEvents lvParcelas As System.Windows.Forms.ListView
    Friend WithEvents colParcela As System.Windows.Forms.ColumnHeader
    Friend WithEvents colVencimento As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorParcela As System.Windows.Forms.ColumnHeader
    Friend WithEvents gbRetencoes As System.Windows.Forms.GroupBox
    Friend WithEvents lvRetencao As System.Windows.Forms.ListView
    Friend WithEvents colImposto As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorImposto As System.Windows.Forms.ColumnHeader
    Friend WithEvents tsMenuPrincipal As WelroRa.NET.ToolStripEx
    Friend WithEvents botaoNova As System.Windows.Forms.ToolStripButton
    Friend WithEvents botaoSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents botaoCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botaoProcurar As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botaoFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpDataEmissao As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbDataEmissao As System.Windows.Forms.Label
    Friend WithEvents txtNumFatura As System.Windows.Forms.TextBox
    Friend WithEvents lbNumeroFatura As System.Windows.Forms.Label
    Friend WithEvents chkRetencao As System.Windows.Forms.CheckBox
    Friend WithEvents txtAliquotaRetencao As System.Windows.Forms.TextBox
    Friend WithEvents txtContrato As System.Windows.Forms.TextBox
    Friend WithEvents txtUf As System.Windows.Forms.TextBox
    Friend WithEvents lbStatus As System.Windows.Forms.Label
    Friend WithEvents txtValorIcms As System.Windows.Forms.TextBox
    Friend WithEvents lbValorIcms As System.Windows.Forms.Label
    Friend WithEvents txtNFe As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkParcelaUnica As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAliquotaIcms As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optComercializacao As System.Windows.Forms.RadioButton
    Friend WithEvents optGeracaoPropria As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optSuprimento As System.Windows.Forms.RadioButton
    Friend WithEvents optFornecimento As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIdCliente As System.Windows.Forms.TextBox
    Friend WithEvents txtFinalCnpj As System.Windows.Forms.TextBox
    Friend WithEvents txtIcms As System.Windows.Forms.TextBox
    Friend WithEvents btRemItemFatura As System.Windows.Forms.Button
    Friend WithEvents btAddItemFatura As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btCalcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lvComposicao As System.Windows.Forms.ListView
    Friend WithEvents colDescricao As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorIcms As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorTotal As System.Windows.Forms.ColumnHeader
    Friend WithEvents colQuantidade As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorUnitario As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCfop As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUnidade As System.Windows.Forms.ColumnHeader
    Friend WithEvents colBaseIcms As System.Windows.Forms.ColumnHeader
    Friend WithEvents colIdTipoItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAliquotaIcms As System.Windows.Forms.ColumnHeader
End Class
