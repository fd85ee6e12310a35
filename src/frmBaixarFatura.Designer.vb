<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaixarFatura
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaixarFatura))
        Me.ToolStrip1 = New WelroRa.NET.ToolStripEx()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btAnalisar = New System.Windows.Forms.ToolStripButton()
        Me.btBaixar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtpDataBaixa = New System.Windows.Forms.DateTimePicker()
        Me.txtDadosBanco = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btLimpaBanco = New System.Windows.Forms.Button()
        Me.btPesqBanco = New System.Windows.Forms.Button()
        Me.txtCodigoBanco = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkRetencao = New System.Windows.Forms.CheckBox()
        Me.txtNomeCliente = New System.Windows.Forms.TextBox()
        Me.btPesqCliente = New System.Windows.Forms.Button()
        Me.txtCodigoCliente = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTotalLiquido = New System.Windows.Forms.TextBox()
        Me.txtTotalRetencao = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtValorTotal = New System.Windows.Forms.TextBox()
        Me.txtQuantidadeFaturas = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.listRetencao = New System.Windows.Forms.ListView()
        Me.colEncargo = New System.Windows.Forms.ColumnHeader()
        Me.colValorEncargo = New System.Windows.Forms.ColumnHeader()
        Me.listFaturas = New System.Windows.Forms.ListView()
        Me.colFatura = New System.Windows.Forms.ColumnHeader()
        Me.colCompetencia = New System.Windows.Forms.ColumnHeader()
        Me.colParcela = New System.Windows.Forms.ColumnHeader()
        Me.colDataVencimento = New System.Windows.Forms.ColumnHeader()
        Me.colValorFatura = New System.Windows.Forms.ColumnHeader()
        Me.gbCliente = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFinalCnpj = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btAtualizar = New System.Windows.Forms.Button()
        Me.lbRazaoSocial = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbCliente.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.ToolStripSeparator2, Me.btAnalisar, Me.btBaixar, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(651, 54)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"), System.Drawing.Image)
        Me.btNovo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btNovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(40, 51)
        Me.btNovo.Text = "Novo"
        Me.btNovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btAnalisar
        '
        Me.btAnalisar.Image = CType(resources.GetObject("btAnalisar.Image"), System.Drawing.Image)
        Me.btAnalisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btAnalisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btAnalisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAnalisar.Name = "btAnalisar"
        Me.btAnalisar.Size = New System.Drawing.Size(53, 51)
        Me.btAnalisar.Text = "Analisar"
        Me.btAnalisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btAnalisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btBaixar
        '
        Me.btBaixar.Enabled = False
        Me.btBaixar.Image = CType(resources.GetObject("btBaixar.Image"), System.Drawing.Image)
        Me.btBaixar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btBaixar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btBaixar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btBaixar.Name = "btBaixar"
        Me.btBaixar.Size = New System.Drawing.Size(42, 51)
        Me.btBaixar.Text = "Baixar"
        Me.btBaixar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btBaixar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtpDataBaixa)
        Me.GroupBox1.Controls.Add(Me.txtDadosBanco)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btLimpaBanco)
        Me.GroupBox1.Controls.Add(Me.btPesqBanco)
        Me.GroupBox1.Controls.Add(Me.txtCodigoBanco)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(627, 75)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados Bancários/Contábil"
        '
        'dtpDataBaixa
        '
        Me.dtpDataBaixa.CustomFormat = "dd/MM/yyyy"
        Me.dtpDataBaixa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataBaixa.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDataBaixa.Location = New System.Drawing.Point(101, 19)
        Me.dtpDataBaixa.Name = "dtpDataBaixa"
        Me.dtpDataBaixa.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataBaixa.TabIndex = 0
        '
        'txtDadosBanco
        '
        Me.txtDadosBanco.Enabled = False
        Me.txtDadosBanco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDadosBanco.Location = New System.Drawing.Point(251, 45)
        Me.txtDadosBanco.Name = "txtDadosBanco"
        Me.txtDadosBanco.ReadOnly = True
        Me.txtDadosBanco.Size = New System.Drawing.Size(305, 20)
        Me.txtDadosBanco.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(170, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Dados Banco:"
        '
        'btLimpaBanco
        '
        Me.btLimpaBanco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimpaBanco.Image = CType(resources.GetObject("btLimpaBanco.Image"), System.Drawing.Image)
        Me.btLimpaBanco.Location = New System.Drawing.Point(585, 42)
        Me.btLimpaBanco.Name = "btLimpaBanco"
        Me.btLimpaBanco.Size = New System.Drawing.Size(24, 24)
        Me.btLimpaBanco.TabIndex = 4
        Me.btLimpaBanco.UseVisualStyleBackColor = True
        '
        'btPesqBanco
        '
        Me.btPesqBanco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqBanco.Image = CType(resources.GetObject("btPesqBanco.Image"), System.Drawing.Image)
        Me.btPesqBanco.Location = New System.Drawing.Point(562, 42)
        Me.btPesqBanco.Name = "btPesqBanco"
        Me.btPesqBanco.Size = New System.Drawing.Size(24, 24)
        Me.btPesqBanco.TabIndex = 3
        Me.btPesqBanco.UseVisualStyleBackColor = True
        '
        'txtCodigoBanco
        '
        Me.txtCodigoBanco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoBanco.Location = New System.Drawing.Point(102, 45)
        Me.txtCodigoBanco.Name = "txtCodigoBanco"
        Me.txtCodigoBanco.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoBanco.TabIndex = 2
        Me.txtCodigoBanco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(54, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Banco:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Data da Baixa:"
        '
        'chkRetencao
        '
        Me.chkRetencao.AutoSize = True
        Me.chkRetencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRetencao.Location = New System.Drawing.Point(483, 21)
        Me.chkRetencao.Name = "chkRetencao"
        Me.chkRetencao.Size = New System.Drawing.Size(73, 17)
        Me.chkRetencao.TabIndex = 4
        Me.chkRetencao.Text = "Retenção"
        Me.chkRetencao.UseVisualStyleBackColor = True
        '
        'txtNomeCliente
        '
        Me.txtNomeCliente.Enabled = False
        Me.txtNomeCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeCliente.Location = New System.Drawing.Point(102, 45)
        Me.txtNomeCliente.Name = "txtNomeCliente"
        Me.txtNomeCliente.ReadOnly = True
        Me.txtNomeCliente.Size = New System.Drawing.Size(454, 20)
        Me.txtNomeCliente.TabIndex = 3
        '
        'btPesqCliente
        '
        Me.btPesqCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqCliente.Image = CType(resources.GetObject("btPesqCliente.Image"), System.Drawing.Image)
        Me.btPesqCliente.Location = New System.Drawing.Point(562, 42)
        Me.btPesqCliente.Name = "btPesqCliente"
        Me.btPesqCliente.Size = New System.Drawing.Size(24, 24)
        Me.btPesqCliente.TabIndex = 1
        Me.btPesqCliente.UseVisualStyleBackColor = True
        '
        'txtCodigoCliente
        '
        Me.txtCodigoCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCliente.Location = New System.Drawing.Point(102, 19)
        Me.txtCodigoCliente.Name = "txtCodigoCliente"
        Me.txtCodigoCliente.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoCliente.TabIndex = 0
        Me.txtCodigoCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtTotalLiquido)
        Me.GroupBox3.Controls.Add(Me.txtTotalRetencao)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtValorTotal)
        Me.GroupBox3.Controls.Add(Me.txtQuantidadeFaturas)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.listRetencao)
        Me.GroupBox3.Controls.Add(Me.listFaturas)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 219)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(627, 229)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Faturas em Aberto"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(416, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Total Líquido:"
        '
        'txtTotalLiquido
        '
        Me.txtTotalLiquido.Enabled = False
        Me.txtTotalLiquido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalLiquido.Location = New System.Drawing.Point(509, 199)
        Me.txtTotalLiquido.Name = "txtTotalLiquido"
        Me.txtTotalLiquido.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalLiquido.TabIndex = 4
        Me.txtTotalLiquido.Text = "0,00"
        Me.txtTotalLiquido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalRetencao
        '
        Me.txtTotalRetencao.Enabled = False
        Me.txtTotalRetencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalRetencao.Location = New System.Drawing.Point(509, 147)
        Me.txtTotalRetencao.Name = "txtTotalRetencao"
        Me.txtTotalRetencao.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalRetencao.TabIndex = 2
        Me.txtTotalRetencao.Text = "0,00"
        Me.txtTotalRetencao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(469, 150)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Total:"
        '
        'txtValorTotal
        '
        Me.txtValorTotal.Enabled = False
        Me.txtValorTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotal.Location = New System.Drawing.Point(509, 173)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtValorTotal.TabIndex = 3
        Me.txtValorTotal.Text = "0,00"
        Me.txtValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtQuantidadeFaturas
        '
        Me.txtQuantidadeFaturas.Enabled = False
        Me.txtQuantidadeFaturas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantidadeFaturas.Location = New System.Drawing.Point(509, 121)
        Me.txtQuantidadeFaturas.Name = "txtQuantidadeFaturas"
        Me.txtQuantidadeFaturas.Size = New System.Drawing.Size(50, 20)
        Me.txtQuantidadeFaturas.TabIndex = 5
        Me.txtQuantidadeFaturas.Text = "0"
        Me.txtQuantidadeFaturas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(468, 176)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Bruto:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(432, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Qtde Faturas:"
        '
        'listRetencao
        '
        Me.listRetencao.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colEncargo, Me.colValorEncargo})
        Me.listRetencao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listRetencao.FullRowSelect = True
        Me.listRetencao.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listRetencao.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4})
        Me.listRetencao.Location = New System.Drawing.Point(430, 19)
        Me.listRetencao.Name = "listRetencao"
        Me.listRetencao.Size = New System.Drawing.Size(179, 96)
        Me.listRetencao.TabIndex = 1
        Me.listRetencao.UseCompatibleStateImageBehavior = False
        Me.listRetencao.View = System.Windows.Forms.View.Details
        '
        'colEncargo
        '
        Me.colEncargo.Text = "Encargo"
        Me.colEncargo.Width = 88
        '
        'colValorEncargo
        '
        Me.colValorEncargo.Text = "Valor"
        Me.colValorEncargo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorEncargo.Width = 87
        '
        'listFaturas
        '
        Me.listFaturas.CheckBoxes = True
        Me.listFaturas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFatura, Me.colCompetencia, Me.colParcela, Me.colDataVencimento, Me.colValorFatura})
        Me.listFaturas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listFaturas.FullRowSelect = True
        Me.listFaturas.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listFaturas.Location = New System.Drawing.Point(18, 19)
        Me.listFaturas.Name = "listFaturas"
        Me.listFaturas.Size = New System.Drawing.Size(406, 164)
        Me.listFaturas.TabIndex = 0
        Me.listFaturas.UseCompatibleStateImageBehavior = False
        Me.listFaturas.View = System.Windows.Forms.View.Details
        '
        'colFatura
        '
        Me.colFatura.Text = "Fatura"
        Me.colFatura.Width = 65
        '
        'colCompetencia
        '
        Me.colCompetencia.Text = "Mês/Ano"
        Me.colCompetencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'colParcela
        '
        Me.colParcela.Text = "Parc"
        Me.colParcela.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colParcela.Width = 35
        '
        'colDataVencimento
        '
        Me.colDataVencimento.Text = "Vecimento"
        Me.colDataVencimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colDataVencimento.Width = 75
        '
        'colValorFatura
        '
        Me.colValorFatura.Text = "Valor"
        Me.colValorFatura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorFatura.Width = 136
        '
        'gbCliente
        '
        Me.gbCliente.Controls.Add(Me.chkRetencao)
        Me.gbCliente.Controls.Add(Me.Label2)
        Me.gbCliente.Controls.Add(Me.txtCodigoCliente)
        Me.gbCliente.Controls.Add(Me.txtNomeCliente)
        Me.gbCliente.Controls.Add(Me.txtFinalCnpj)
        Me.gbCliente.Controls.Add(Me.Label10)
        Me.gbCliente.Controls.Add(Me.btPesqCliente)
        Me.gbCliente.Controls.Add(Me.btAtualizar)
        Me.gbCliente.Controls.Add(Me.lbRazaoSocial)
        Me.gbCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCliente.Location = New System.Drawing.Point(12, 138)
        Me.gbCliente.Name = "gbCliente"
        Me.gbCliente.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gbCliente.Size = New System.Drawing.Size(627, 75)
        Me.gbCliente.TabIndex = 5
        Me.gbCliente.TabStop = False
        Me.gbCliente.Text = "Cliente"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(168, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Final do CNPJ:"
        '
        'txtFinalCnpj
        '
        Me.txtFinalCnpj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFinalCnpj.Location = New System.Drawing.Point(251, 19)
        Me.txtFinalCnpj.MaxLength = 6
        Me.txtFinalCnpj.Name = "txtFinalCnpj"
        Me.txtFinalCnpj.Size = New System.Drawing.Size(50, 20)
        Me.txtFinalCnpj.TabIndex = 1
        Me.txtFinalCnpj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(53, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Código:"
        '
        'btAtualizar
        '
        Me.btAtualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAtualizar.Image = CType(resources.GetObject("btAtualizar.Image"), System.Drawing.Image)
        Me.btAtualizar.Location = New System.Drawing.Point(585, 42)
        Me.btAtualizar.Name = "btAtualizar"
        Me.btAtualizar.Size = New System.Drawing.Size(24, 24)
        Me.btAtualizar.TabIndex = 5
        Me.btAtualizar.UseVisualStyleBackColor = True
        '
        'lbRazaoSocial
        '
        Me.lbRazaoSocial.AutoSize = True
        Me.lbRazaoSocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRazaoSocial.Location = New System.Drawing.Point(23, 48)
        Me.lbRazaoSocial.Name = "lbRazaoSocial"
        Me.lbRazaoSocial.Size = New System.Drawing.Size(73, 13)
        Me.lbRazaoSocial.TabIndex = 2
        Me.lbRazaoSocial.Text = "Razão Social:"
        '
        'frmBaixarFatura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(651, 460)
        Me.Controls.Add(Me.gbCliente)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmBaixarFatura"
        Me.ShowInTaskbar = False
        Me.Text = "Baixar Faturas"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gbCliente.ResumeLayout(False)
        Me.gbCliente.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As WelroRa.NET.ToolStripEx
    Friend WithEvents btAnalisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDadosBanco As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btLimpaBanco As System.Windows.Forms.Button
    Friend WithEvents btPesqBanco As System.Windows.Forms.Button
    Friend WithEvents txtCodigoBanco As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNomeCliente As System.Windows.Forms.TextBox
    Friend WithEvents btPesqCliente As System.Windows.Forms.Button
    Friend WithEvents txtCodigoCliente As System.Windows.Forms.TextBox
    Friend WithEvents chkRetencao As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents colFatura As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCompetencia As System.Windows.Forms.ColumnHeader
    Friend WithEvents colParcela As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDataVencimento As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorFatura As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtValorTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtQuantidadeFaturas As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents colEncargo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorEncargo As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtTotalRetencao As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btBaixar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTotalLiquido As System.Windows.Forms.TextBox
    Friend WithEvents dtpDataBaixa As System.Windows.Forms.DateTimePicker
    Private WithEvents listFaturas As System.Windows.Forms.ListView
    Private WithEvents listRetencao As System.Windows.Forms.ListView
    Friend WithEvents gbCliente As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFinalCnpj As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btAtualizar As System.Windows.Forms.Button
    Friend WithEvents lbRazaoSocial As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
End Class
