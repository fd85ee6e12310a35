<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCancelarBaixas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCancelarBaixas))
        Me.btCancelarBaixar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip1 = New WelroRa.NET.ToolStripEx
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCodigoCliente = New System.Windows.Forms.TextBox
        Me.btPesqCliente = New System.Windows.Forms.Button
        Me.btLimpaCliente = New System.Windows.Forms.Button
        Me.txtNomeCliente = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCodigoBanco = New System.Windows.Forms.TextBox
        Me.btPesqBanco = New System.Windows.Forms.Button
        Me.btLimpaBanco = New System.Windows.Forms.Button
        Me.txtDescricaoBanco = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDataInicial = New System.Windows.Forms.MaskedTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDataFinal = New System.Windows.Forms.MaskedTextBox
        Me.btLocalizar = New System.Windows.Forms.Button
        Me.gbDadosBusca = New System.Windows.Forms.GroupBox
        Me.listFaturas = New System.Windows.Forms.ListView
        Me.colFatura = New System.Windows.Forms.ColumnHeader
        Me.colParcela = New System.Windows.Forms.ColumnHeader
        Me.colCompetencia = New System.Windows.Forms.ColumnHeader
        Me.colDataVencimento = New System.Windows.Forms.ColumnHeader
        Me.colDataPagamento = New System.Windows.Forms.ColumnHeader
        Me.colBanco = New System.Windows.Forms.ColumnHeader
        Me.colValorParcela = New System.Windows.Forms.ColumnHeader
        Me.colValorRetencao = New System.Windows.Forms.ColumnHeader
        Me.colValorPago = New System.Windows.Forms.ColumnHeader
        Me.colCodBanco = New System.Windows.Forms.ColumnHeader
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtValorTotal = New System.Windows.Forms.TextBox
        Me.txtMotivo = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.gbFaturas = New System.Windows.Forms.GroupBox
        Me.txtQuantidade = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ToolStrip1.SuspendLayout()
        Me.gbDadosBusca.SuspendLayout()
        Me.gbFaturas.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btCancelarBaixar
        '
        Me.btCancelarBaixar.Enabled = False
        Me.btCancelarBaixar.Image = CType(resources.GetObject("btCancelarBaixar.Image"), System.Drawing.Image)
        Me.btCancelarBaixar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btCancelarBaixar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btCancelarBaixar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCancelarBaixar.Name = "btCancelarBaixar"
        Me.btCancelarBaixar.Size = New System.Drawing.Size(57, 51)
        Me.btCancelarBaixar.Text = "Cancelar"
        Me.btCancelarBaixar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btCancelarBaixar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btCancelarBaixar, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(765, 54)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Código:"
        '
        'txtCodigoCliente
        '
        Me.txtCodigoCliente.Location = New System.Drawing.Point(55, 19)
        Me.txtCodigoCliente.Name = "txtCodigoCliente"
        Me.txtCodigoCliente.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoCliente.TabIndex = 0
        Me.txtCodigoCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btPesqCliente
        '
        Me.btPesqCliente.Image = CType(resources.GetObject("btPesqCliente.Image"), System.Drawing.Image)
        Me.btPesqCliente.Location = New System.Drawing.Point(111, 16)
        Me.btPesqCliente.Name = "btPesqCliente"
        Me.btPesqCliente.Size = New System.Drawing.Size(24, 24)
        Me.btPesqCliente.TabIndex = 1
        Me.btPesqCliente.UseVisualStyleBackColor = True
        '
        'btLimpaCliente
        '
        Me.btLimpaCliente.Image = CType(resources.GetObject("btLimpaCliente.Image"), System.Drawing.Image)
        Me.btLimpaCliente.Location = New System.Drawing.Point(134, 16)
        Me.btLimpaCliente.Name = "btLimpaCliente"
        Me.btLimpaCliente.Size = New System.Drawing.Size(24, 24)
        Me.btLimpaCliente.TabIndex = 2
        Me.btLimpaCliente.UseVisualStyleBackColor = True
        '
        'txtNomeCliente
        '
        Me.txtNomeCliente.Enabled = False
        Me.txtNomeCliente.Location = New System.Drawing.Point(164, 19)
        Me.txtNomeCliente.Name = "txtNomeCliente"
        Me.txtNomeCliente.Size = New System.Drawing.Size(571, 20)
        Me.txtNomeCliente.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Código:"
        '
        'txtCodigoBanco
        '
        Me.txtCodigoBanco.Location = New System.Drawing.Point(55, 19)
        Me.txtCodigoBanco.Name = "txtCodigoBanco"
        Me.txtCodigoBanco.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoBanco.TabIndex = 0
        Me.txtCodigoBanco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btPesqBanco
        '
        Me.btPesqBanco.Image = CType(resources.GetObject("btPesqBanco.Image"), System.Drawing.Image)
        Me.btPesqBanco.Location = New System.Drawing.Point(111, 16)
        Me.btPesqBanco.Name = "btPesqBanco"
        Me.btPesqBanco.Size = New System.Drawing.Size(24, 24)
        Me.btPesqBanco.TabIndex = 1
        Me.btPesqBanco.UseVisualStyleBackColor = True
        '
        'btLimpaBanco
        '
        Me.btLimpaBanco.Image = CType(resources.GetObject("btLimpaBanco.Image"), System.Drawing.Image)
        Me.btLimpaBanco.Location = New System.Drawing.Point(134, 16)
        Me.btLimpaBanco.Name = "btLimpaBanco"
        Me.btLimpaBanco.Size = New System.Drawing.Size(24, 24)
        Me.btLimpaBanco.TabIndex = 2
        Me.btLimpaBanco.UseVisualStyleBackColor = True
        '
        'txtDescricaoBanco
        '
        Me.txtDescricaoBanco.Enabled = False
        Me.txtDescricaoBanco.Location = New System.Drawing.Point(164, 19)
        Me.txtDescricaoBanco.Name = "txtDescricaoBanco"
        Me.txtDescricaoBanco.Size = New System.Drawing.Size(226, 20)
        Me.txtDescricaoBanco.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Data Inicial:"
        '
        'txtDataInicial
        '
        Me.txtDataInicial.Location = New System.Drawing.Point(75, 19)
        Me.txtDataInicial.Mask = "00/00/0000"
        Me.txtDataInicial.Name = "txtDataInicial"
        Me.txtDataInicial.Size = New System.Drawing.Size(69, 20)
        Me.txtDataInicial.TabIndex = 0
        Me.txtDataInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDataInicial.ValidatingType = GetType(Date)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(150, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Data Final:"
        '
        'txtDataFinal
        '
        Me.txtDataFinal.Location = New System.Drawing.Point(214, 19)
        Me.txtDataFinal.Mask = "00/00/0000"
        Me.txtDataFinal.Name = "txtDataFinal"
        Me.txtDataFinal.Size = New System.Drawing.Size(68, 20)
        Me.txtDataFinal.TabIndex = 1
        Me.txtDataFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDataFinal.ValidatingType = GetType(Date)
        '
        'btLocalizar
        '
        Me.btLocalizar.Image = CType(resources.GetObject("btLocalizar.Image"), System.Drawing.Image)
        Me.btLocalizar.Location = New System.Drawing.Point(708, 108)
        Me.btLocalizar.Name = "btLocalizar"
        Me.btLocalizar.Size = New System.Drawing.Size(45, 45)
        Me.btLocalizar.TabIndex = 3
        Me.btLocalizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btLocalizar.UseVisualStyleBackColor = True
        '
        'gbDadosBusca
        '
        Me.gbDadosBusca.Controls.Add(Me.txtNomeCliente)
        Me.gbDadosBusca.Controls.Add(Me.btLimpaCliente)
        Me.gbDadosBusca.Controls.Add(Me.txtCodigoCliente)
        Me.gbDadosBusca.Controls.Add(Me.Label6)
        Me.gbDadosBusca.Controls.Add(Me.btPesqCliente)
        Me.gbDadosBusca.Location = New System.Drawing.Point(12, 57)
        Me.gbDadosBusca.Name = "gbDadosBusca"
        Me.gbDadosBusca.Size = New System.Drawing.Size(741, 45)
        Me.gbDadosBusca.TabIndex = 0
        Me.gbDadosBusca.TabStop = False
        Me.gbDadosBusca.Text = "Cliente"
        '
        'listFaturas
        '
        Me.listFaturas.CheckBoxes = True
        Me.listFaturas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFatura, Me.colParcela, Me.colCompetencia, Me.colDataVencimento, Me.colDataPagamento, Me.colBanco, Me.colValorParcela, Me.colValorRetencao, Me.colValorPago, Me.colCodBanco})
        Me.listFaturas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listFaturas.FullRowSelect = True
        Me.listFaturas.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listFaturas.HideSelection = False
        Me.listFaturas.Location = New System.Drawing.Point(6, 19)
        Me.listFaturas.MultiSelect = False
        Me.listFaturas.Name = "listFaturas"
        Me.listFaturas.Size = New System.Drawing.Size(729, 208)
        Me.listFaturas.TabIndex = 0
        Me.listFaturas.UseCompatibleStateImageBehavior = False
        Me.listFaturas.View = System.Windows.Forms.View.Details
        '
        'colFatura
        '
        Me.colFatura.Text = "Fatura"
        Me.colFatura.Width = 50
        '
        'colParcela
        '
        Me.colParcela.Text = "P"
        Me.colParcela.Width = 20
        '
        'colCompetencia
        '
        Me.colCompetencia.Text = "Mês/Ano"
        Me.colCompetencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colCompetencia.Width = 57
        '
        'colDataVencimento
        '
        Me.colDataVencimento.Text = "Vencimento"
        Me.colDataVencimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colDataVencimento.Width = 75
        '
        'colDataPagamento
        '
        Me.colDataPagamento.Text = "Pagamento"
        Me.colDataPagamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colDataPagamento.Width = 75
        '
        'colBanco
        '
        Me.colBanco.Text = "Banco :: Agência :: Conta"
        Me.colBanco.Width = 150
        '
        'colValorParcela
        '
        Me.colValorParcela.Text = "Valor Parcela"
        Me.colValorParcela.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorParcela.Width = 100
        '
        'colValorRetencao
        '
        Me.colValorRetencao.Text = "Vlr Retenção"
        Me.colValorRetencao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorRetencao.Width = 80
        '
        'colValorPago
        '
        Me.colValorPago.Text = "Valor Pago"
        Me.colValorPago.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorPago.Width = 100
        '
        'colCodBanco
        '
        Me.colCodBanco.Text = "Banco"
        Me.colCodBanco.Width = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(553, 236)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Quantidade:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(517, 262)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Valor Total (R$):"
        '
        'txtValorTotal
        '
        Me.txtValorTotal.Enabled = False
        Me.txtValorTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorTotal.Location = New System.Drawing.Point(624, 259)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.Size = New System.Drawing.Size(111, 20)
        Me.txtValorTotal.TabIndex = 3
        Me.txtValorTotal.Text = "0,00"
        Me.txtValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMotivo
        '
        Me.txtMotivo.Location = New System.Drawing.Point(140, 233)
        Me.txtMotivo.MaxLength = 255
        Me.txtMotivo.Multiline = True
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.Size = New System.Drawing.Size(371, 46)
        Me.txtMotivo.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 236)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(128, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Motivo do Cancelamento:"
        '
        'gbFaturas
        '
        Me.gbFaturas.Controls.Add(Me.Label12)
        Me.gbFaturas.Controls.Add(Me.txtMotivo)
        Me.gbFaturas.Controls.Add(Me.txtValorTotal)
        Me.gbFaturas.Controls.Add(Me.Label11)
        Me.gbFaturas.Controls.Add(Me.txtQuantidade)
        Me.gbFaturas.Controls.Add(Me.Label10)
        Me.gbFaturas.Controls.Add(Me.listFaturas)
        Me.gbFaturas.Location = New System.Drawing.Point(12, 159)
        Me.gbFaturas.Name = "gbFaturas"
        Me.gbFaturas.Size = New System.Drawing.Size(741, 285)
        Me.gbFaturas.TabIndex = 4
        Me.gbFaturas.TabStop = False
        Me.gbFaturas.Text = "Faturas"
        '
        'txtQuantidade
        '
        Me.txtQuantidade.Enabled = False
        Me.txtQuantidade.Location = New System.Drawing.Point(624, 233)
        Me.txtQuantidade.Name = "txtQuantidade"
        Me.txtQuantidade.Size = New System.Drawing.Size(111, 20)
        Me.txtQuantidade.TabIndex = 2
        Me.txtQuantidade.Text = "0"
        Me.txtQuantidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDescricaoBanco)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtCodigoBanco)
        Me.GroupBox1.Controls.Add(Me.btPesqBanco)
        Me.GroupBox1.Controls.Add(Me.btLimpaBanco)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 108)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 45)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Banco"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDataFinal)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtDataInicial)
        Me.GroupBox2.Location = New System.Drawing.Point(414, 108)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(288, 45)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Faturas Baixadas no Período"
        '
        'frmCancelarBaixas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(765, 456)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btLocalizar)
        Me.Controls.Add(Me.gbFaturas)
        Me.Controls.Add(Me.gbDadosBusca)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCancelarBaixas"
        Me.ShowInTaskbar = False
        Me.Text = "Cancelamento de Baixas"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.gbDadosBusca.ResumeLayout(False)
        Me.gbDadosBusca.PerformLayout()
        Me.gbFaturas.ResumeLayout(False)
        Me.gbFaturas.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btCancelarBaixar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As ToolStripEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoCliente As System.Windows.Forms.TextBox
    Friend WithEvents btPesqCliente As System.Windows.Forms.Button
    Friend WithEvents btLimpaCliente As System.Windows.Forms.Button
    Friend WithEvents txtNomeCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoBanco As System.Windows.Forms.TextBox
    Friend WithEvents btPesqBanco As System.Windows.Forms.Button
    Friend WithEvents btLimpaBanco As System.Windows.Forms.Button
    Friend WithEvents txtDescricaoBanco As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDataInicial As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDataFinal As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btLocalizar As System.Windows.Forms.Button
    Friend WithEvents gbDadosBusca As System.Windows.Forms.GroupBox
    Friend WithEvents listFaturas As System.Windows.Forms.ListView
    Friend WithEvents colFatura As System.Windows.Forms.ColumnHeader
    Friend WithEvents colParcela As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCompetencia As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDataVencimento As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDataPagamento As System.Windows.Forms.ColumnHeader
    Friend WithEvents colBanco As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorParcela As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorRetencao As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorPago As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCodBanco As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtValorTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtMotivo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents gbFaturas As System.Windows.Forms.GroupBox
    Friend WithEvents txtQuantidade As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
