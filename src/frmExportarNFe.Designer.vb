<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportarNFe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportarNFe))
        Me.lvFaturas = New System.Windows.Forms.ListView()
        Me.colIdFatura = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colNumeroFatura = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCliente = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDataEmissao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colValorIcms = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colValorTotal = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btMarcarNenhuma = New System.Windows.Forms.Button()
        Me.btMarcarTodas = New System.Windows.Forms.Button()
        Me.dtpAtual = New System.Windows.Forms.DateTimePicker()
        Me.dtpAnterior = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btProcurarPasta = New System.Windows.Forms.Button()
        Me.txtCaminhoTxt = New System.Windows.Forms.TextBox()
        Me.dialogCaminhoTxt = New System.Windows.Forms.FolderBrowserDialog()
        Me.tsMenuPrincipal = New WelroRa.NET.ToolStripEx()
        Me.btAnalisar = New System.Windows.Forms.ToolStripButton()
        Me.botaoExportar = New System.Windows.Forms.ToolStripButton()
        Me.separador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.botaoFechar = New System.Windows.Forms.ToolStripButton()
        Me.gbOpcoes = New System.Windows.Forms.GroupBox()
        Me.chkExibirDadosBancariosDanfe = New System.Windows.Forms.CheckBox()
        Me.chkExibirParcelasDanfe = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkExportarParcelas = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.tsMenuPrincipal.SuspendLayout
        Me.gbOpcoes.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.SuspendLayout
        '
        'lvFaturas
        '
        Me.lvFaturas.CheckBoxes = true
        Me.lvFaturas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colIdFatura, Me.colNumeroFatura, Me.colCliente, Me.colDataEmissao, Me.colValorIcms, Me.colValorTotal})
        Me.lvFaturas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lvFaturas.FullRowSelect = true
        Me.lvFaturas.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvFaturas.HideSelection = false
        Me.lvFaturas.Location = New System.Drawing.Point(6, 19)
        Me.lvFaturas.Name = "lvFaturas"
        Me.lvFaturas.Size = New System.Drawing.Size(663, 208)
        Me.lvFaturas.TabIndex = 1
        Me.lvFaturas.UseCompatibleStateImageBehavior = false
        Me.lvFaturas.View = System.Windows.Forms.View.Details
        '
        'colIdFatura
        '
        Me.colIdFatura.Text = ""
        Me.colIdFatura.Width = 24
        '
        'colNumeroFatura
        '
        Me.colNumeroFatura.Text = "Fatura"
        Me.colNumeroFatura.Width = 75
        '
        'colCliente
        '
        Me.colCliente.Text = "Cliente"
        Me.colCliente.Width = 200
        '
        'colDataEmissao
        '
        Me.colDataEmissao.Text = "Data de Emissão"
        Me.colDataEmissao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colDataEmissao.Width = 100
        '
        'colValorIcms
        '
        Me.colValorIcms.Text = "Valor do ICMS (R$)"
        Me.colValorIcms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorIcms.Width = 120
        '
        'colValorTotal
        '
        Me.colValorTotal.Text = "Valor Total (R$)"
        Me.colValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorTotal.Width = 120
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btMarcarNenhuma)
        Me.GroupBox1.Controls.Add(Me.btMarcarTodas)
        Me.GroupBox1.Controls.Add(Me.lvFaturas)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 162)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(675, 262)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Faturas encontradas no período selecionado"
        '
        'btMarcarNenhuma
        '
        Me.btMarcarNenhuma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btMarcarNenhuma.Location = New System.Drawing.Point(87, 233)
        Me.btMarcarNenhuma.Name = "btMarcarNenhuma"
        Me.btMarcarNenhuma.Size = New System.Drawing.Size(75, 23)
        Me.btMarcarNenhuma.TabIndex = 3
        Me.btMarcarNenhuma.Text = "Nenhuma"
        Me.btMarcarNenhuma.UseVisualStyleBackColor = true
        '
        'btMarcarTodas
        '
        Me.btMarcarTodas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btMarcarTodas.Location = New System.Drawing.Point(6, 233)
        Me.btMarcarTodas.Name = "btMarcarTodas"
        Me.btMarcarTodas.Size = New System.Drawing.Size(75, 23)
        Me.btMarcarTodas.TabIndex = 2
        Me.btMarcarTodas.Text = "Todas"
        Me.btMarcarTodas.UseVisualStyleBackColor = true
        '
        'dtpAtual
        '
        Me.dtpAtual.CustomFormat = "MM/yyyy"
        Me.dtpAtual.Enabled = false
        Me.dtpAtual.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAtual.Location = New System.Drawing.Point(618, 12)
        Me.dtpAtual.Name = "dtpAtual"
        Me.dtpAtual.ShowUpDown = true
        Me.dtpAtual.Size = New System.Drawing.Size(69, 20)
        Me.dtpAtual.TabIndex = 10
        Me.dtpAtual.Visible = false
        '
        'dtpAnterior
        '
        Me.dtpAnterior.CustomFormat = "MM/yyyy"
        Me.dtpAnterior.Enabled = false
        Me.dtpAnterior.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAnterior.Location = New System.Drawing.Point(543, 12)
        Me.dtpAnterior.Name = "dtpAnterior"
        Me.dtpAnterior.ShowUpDown = true
        Me.dtpAnterior.Size = New System.Drawing.Size(69, 20)
        Me.dtpAnterior.TabIndex = 9
        Me.dtpAnterior.Visible = false
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dtpCompetencia)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(148, 45)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Competência"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(66, 19)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = true
        Me.dtpCompetencia.Size = New System.Drawing.Size(76, 20)
        Me.dtpCompetencia.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mês/Ano:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btProcurarPasta)
        Me.GroupBox3.Controls.Add(Me.txtCaminhoTxt)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(166, 57)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(521, 45)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Pasta de gravação do arquivo exportado"
        '
        'btProcurarPasta
        '
        Me.btProcurarPasta.Image = CType(resources.GetObject("btProcurarPasta.Image"),System.Drawing.Image)
        Me.btProcurarPasta.Location = New System.Drawing.Point(491, 16)
        Me.btProcurarPasta.Name = "btProcurarPasta"
        Me.btProcurarPasta.Size = New System.Drawing.Size(24, 24)
        Me.btProcurarPasta.TabIndex = 4
        Me.btProcurarPasta.UseVisualStyleBackColor = true
        '
        'txtCaminhoTxt
        '
        Me.txtCaminhoTxt.Location = New System.Drawing.Point(6, 19)
        Me.txtCaminhoTxt.Name = "txtCaminhoTxt"
        Me.txtCaminhoTxt.Size = New System.Drawing.Size(479, 20)
        Me.txtCaminhoTxt.TabIndex = 0
        '
        'dialogCaminhoTxt
        '
        Me.dialogCaminhoTxt.Description = "Caminho de gravação do arquivo TXT..."
        Me.dialogCaminhoTxt.ShowNewFolderButton = false
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAnalisar, Me.botaoExportar, Me.separador2, Me.botaoFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(699, 54)
        Me.tsMenuPrincipal.TabIndex = 16
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'btAnalisar
        '
        Me.btAnalisar.Image = CType(resources.GetObject("btAnalisar.Image"),System.Drawing.Image)
        Me.btAnalisar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btAnalisar.Name = "btAnalisar"
        Me.btAnalisar.Size = New System.Drawing.Size(53, 51)
        Me.btAnalisar.Text = "Analisar"
        Me.btAnalisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btAnalisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'botaoExportar
        '
        Me.botaoExportar.Image = CType(resources.GetObject("botaoExportar.Image"),System.Drawing.Image)
        Me.botaoExportar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoExportar.Name = "botaoExportar"
        Me.botaoExportar.Size = New System.Drawing.Size(54, 51)
        Me.botaoExportar.Text = "Exportar"
        Me.botaoExportar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoExportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador2
        '
        Me.separador2.Name = "separador2"
        Me.separador2.Size = New System.Drawing.Size(6, 54)
        '
        'botaoFechar
        '
        Me.botaoFechar.Image = CType(resources.GetObject("botaoFechar.Image"),System.Drawing.Image)
        Me.botaoFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoFechar.Name = "botaoFechar"
        Me.botaoFechar.Size = New System.Drawing.Size(46, 51)
        Me.botaoFechar.Text = "Fechar"
        Me.botaoFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'gbOpcoes
        '
        Me.gbOpcoes.Controls.Add(Me.chkExibirDadosBancariosDanfe)
        Me.gbOpcoes.Controls.Add(Me.chkExibirParcelasDanfe)
        Me.gbOpcoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gbOpcoes.Location = New System.Drawing.Point(12, 108)
        Me.gbOpcoes.Name = "gbOpcoes"
        Me.gbOpcoes.Padding = New System.Windows.Forms.Padding(11, 6, 11, 6)
        Me.gbOpcoes.Size = New System.Drawing.Size(260, 48)
        Me.gbOpcoes.TabIndex = 17
        Me.gbOpcoes.TabStop = false
        Me.gbOpcoes.Text = "Opções do Campo `Info. Adicionais`"
        '
        'chkExibirDadosBancariosDanfe
        '
        Me.chkExibirDadosBancariosDanfe.AutoSize = true
        Me.chkExibirDadosBancariosDanfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkExibirDadosBancariosDanfe.Location = New System.Drawing.Point(114, 22)
        Me.chkExibirDadosBancariosDanfe.Name = "chkExibirDadosBancariosDanfe"
        Me.chkExibirDadosBancariosDanfe.Size = New System.Drawing.Size(132, 17)
        Me.chkExibirDadosBancariosDanfe.TabIndex = 1
        Me.chkExibirDadosBancariosDanfe.Text = "Exibir dados bancários"
        Me.chkExibirDadosBancariosDanfe.UseVisualStyleBackColor = true
        '
        'chkExibirParcelasDanfe
        '
        Me.chkExibirParcelasDanfe.AutoSize = true
        Me.chkExibirParcelasDanfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkExibirParcelasDanfe.Location = New System.Drawing.Point(14, 22)
        Me.chkExibirParcelasDanfe.Name = "chkExibirParcelasDanfe"
        Me.chkExibirParcelasDanfe.Size = New System.Drawing.Size(94, 17)
        Me.chkExibirParcelasDanfe.TabIndex = 0
        Me.chkExibirParcelasDanfe.Text = "Exibir parcelas"
        Me.chkExibirParcelasDanfe.UseVisualStyleBackColor = true
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkExportarParcelas)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(278, 108)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(11, 6, 11, 6)
        Me.GroupBox4.Size = New System.Drawing.Size(409, 48)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "Outras Opções"
        '
        'chkExportarParcelas
        '
        Me.chkExportarParcelas.AutoSize = true
        Me.chkExportarParcelas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkExportarParcelas.Location = New System.Drawing.Point(14, 22)
        Me.chkExportarParcelas.Name = "chkExportarParcelas"
        Me.chkExportarParcelas.Size = New System.Drawing.Size(109, 17)
        Me.chkExportarParcelas.TabIndex = 0
        Me.chkExportarParcelas.Text = "Exportar Parcelas"
        Me.chkExportarParcelas.UseVisualStyleBackColor = true
        '
        'frmExportarNFe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(699, 436)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.gbOpcoes)
        Me.Controls.Add(Me.dtpAtual)
        Me.Controls.Add(Me.dtpAnterior)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.Name = "frmExportarNFe"
        Me.ShowInTaskbar = false
        Me.Text = "Exportação de Arquivo Texto Para o Emissor de NF-e"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.tsMenuPrincipal.ResumeLayout(false)
        Me.tsMenuPrincipal.PerformLayout
        Me.gbOpcoes.ResumeLayout(false)
        Me.gbOpcoes.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents lvFaturas As System.Windows.Forms.ListView
    Friend WithEvents colIdFatura As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNumeroFatura As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCliente As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDataEmissao As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorIcms As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorTotal As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCaminhoTxt As System.Windows.Forms.TextBox
    Friend WithEvents btProcurarPasta As System.Windows.Forms.Button
    Friend WithEvents dialogCaminhoTxt As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents dtpAtual As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAnterior As System.Windows.Forms.DateTimePicker
    Friend WithEvents tsMenuPrincipal As ToolStripEx
    Friend WithEvents botaoExportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botaoFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btMarcarNenhuma As System.Windows.Forms.Button
    Friend WithEvents btMarcarTodas As System.Windows.Forms.Button
    Friend WithEvents gbOpcoes As System.Windows.Forms.GroupBox
    Friend WithEvents chkExibirParcelasDanfe As System.Windows.Forms.CheckBox
    Friend WithEvents chkExibirDadosBancariosDanfe As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkExportarParcelas As System.Windows.Forms.CheckBox
    Friend WithEvents btAnalisar As System.Windows.Forms.ToolStripButton
End Class
