<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListagemFaturasEmAberto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListagemFaturasEmAberto))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkVencimento = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rbOrdenarValorParcela = New System.Windows.Forms.RadioButton
        Me.rbOrdenarPorFaturaParcela = New System.Windows.Forms.RadioButton
        Me.gbPorVencimento = New System.Windows.Forms.GroupBox
        Me.dtpDataVencimento = New System.Windows.Forms.DateTimePicker
        Me.gbPosicao = New System.Windows.Forms.GroupBox
        Me.dtpPosicao = New System.Windows.Forms.DateTimePicker
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNomeCliente = New System.Windows.Forms.TextBox
        Me.btPesqCliente = New System.Windows.Forms.Button
        Me.txtCodigoCliente = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btLimpaCliente = New System.Windows.Forms.Button
        Me.tsMenuPrincipal = New WelroRa.NET.ToolStripEx
        Me.botaoImprimir = New System.Windows.Forms.ToolStripButton
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbPorVencimento.SuspendLayout()
        Me.gbPosicao.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkVencimento)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.gbPorVencimento)
        Me.GroupBox1.Controls.Add(Me.gbPosicao)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 59)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 140)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opções de Impressão"
        '
        'chkVencimento
        '
        Me.chkVencimento.AutoSize = True
        Me.chkVencimento.Location = New System.Drawing.Point(125, 88)
        Me.chkVencimento.Name = "chkVencimento"
        Me.chkVencimento.Size = New System.Drawing.Size(82, 17)
        Me.chkVencimento.TabIndex = 18
        Me.chkVencimento.Text = "Vencimento"
        Me.chkVencimento.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbOrdenarValorParcela)
        Me.GroupBox3.Controls.Add(Me.rbOrdenarPorFaturaParcela)
        Me.GroupBox3.Location = New System.Drawing.Point(232, 89)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(202, 45)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ordenar por"
        '
        'rbOrdenarValorParcela
        '
        Me.rbOrdenarValorParcela.AutoSize = True
        Me.rbOrdenarValorParcela.Location = New System.Drawing.Point(108, 20)
        Me.rbOrdenarValorParcela.Name = "rbOrdenarValorParcela"
        Me.rbOrdenarValorParcela.Size = New System.Drawing.Size(88, 17)
        Me.rbOrdenarValorParcela.TabIndex = 1
        Me.rbOrdenarValorParcela.Text = "Valor Parcela"
        Me.rbOrdenarValorParcela.UseVisualStyleBackColor = True
        '
        'rbOrdenarPorFaturaParcela
        '
        Me.rbOrdenarPorFaturaParcela.AutoSize = True
        Me.rbOrdenarPorFaturaParcela.Checked = True
        Me.rbOrdenarPorFaturaParcela.Location = New System.Drawing.Point(6, 20)
        Me.rbOrdenarPorFaturaParcela.Name = "rbOrdenarPorFaturaParcela"
        Me.rbOrdenarPorFaturaParcela.Size = New System.Drawing.Size(96, 17)
        Me.rbOrdenarPorFaturaParcela.TabIndex = 0
        Me.rbOrdenarPorFaturaParcela.TabStop = True
        Me.rbOrdenarPorFaturaParcela.Text = "Fatura/Parcela"
        Me.rbOrdenarPorFaturaParcela.UseVisualStyleBackColor = True
        '
        'gbPorVencimento
        '
        Me.gbPorVencimento.Controls.Add(Me.dtpDataVencimento)
        Me.gbPorVencimento.Enabled = False
        Me.gbPorVencimento.Location = New System.Drawing.Point(119, 89)
        Me.gbPorVencimento.Name = "gbPorVencimento"
        Me.gbPorVencimento.Size = New System.Drawing.Size(107, 45)
        Me.gbPorVencimento.TabIndex = 13
        Me.gbPorVencimento.TabStop = False
        '
        'dtpDataVencimento
        '
        Me.dtpDataVencimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataVencimento.Location = New System.Drawing.Point(6, 19)
        Me.dtpDataVencimento.Name = "dtpDataVencimento"
        Me.dtpDataVencimento.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataVencimento.TabIndex = 14
        '
        'gbPosicao
        '
        Me.gbPosicao.Controls.Add(Me.dtpPosicao)
        Me.gbPosicao.Location = New System.Drawing.Point(6, 89)
        Me.gbPosicao.Name = "gbPosicao"
        Me.gbPosicao.Size = New System.Drawing.Size(107, 45)
        Me.gbPosicao.TabIndex = 2
        Me.gbPosicao.TabStop = False
        Me.gbPosicao.Text = "Posição"
        '
        'dtpPosicao
        '
        Me.dtpPosicao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPosicao.Location = New System.Drawing.Point(6, 19)
        Me.dtpPosicao.Name = "dtpPosicao"
        Me.dtpPosicao.Size = New System.Drawing.Size(95, 20)
        Me.dtpPosicao.TabIndex = 15
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtNomeCliente)
        Me.GroupBox2.Controls.Add(Me.btPesqCliente)
        Me.GroupBox2.Controls.Add(Me.txtCodigoCliente)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.btLimpaCliente)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(428, 64)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados do Cliente"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(110, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Razão Social:"
        '
        'txtNomeCliente
        '
        Me.txtNomeCliente.Enabled = False
        Me.txtNomeCliente.Location = New System.Drawing.Point(110, 38)
        Me.txtNomeCliente.Name = "txtNomeCliente"
        Me.txtNomeCliente.ReadOnly = True
        Me.txtNomeCliente.Size = New System.Drawing.Size(312, 20)
        Me.txtNomeCliente.TabIndex = 3
        '
        'btPesqCliente
        '
        Me.btPesqCliente.Image = CType(resources.GetObject("btPesqCliente.Image"), System.Drawing.Image)
        Me.btPesqCliente.Location = New System.Drawing.Point(55, 36)
        Me.btPesqCliente.Name = "btPesqCliente"
        Me.btPesqCliente.Size = New System.Drawing.Size(25, 23)
        Me.btPesqCliente.TabIndex = 1
        Me.btPesqCliente.UseVisualStyleBackColor = True
        '
        'txtCodigoCliente
        '
        Me.txtCodigoCliente.Location = New System.Drawing.Point(6, 38)
        Me.txtCodigoCliente.Name = "txtCodigoCliente"
        Me.txtCodigoCliente.Size = New System.Drawing.Size(43, 20)
        Me.txtCodigoCliente.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Código:"
        '
        'btLimpaCliente
        '
        Me.btLimpaCliente.Image = CType(resources.GetObject("btLimpaCliente.Image"), System.Drawing.Image)
        Me.btLimpaCliente.Location = New System.Drawing.Point(79, 36)
        Me.btLimpaCliente.Name = "btLimpaCliente"
        Me.btLimpaCliente.Size = New System.Drawing.Size(25, 23)
        Me.btLimpaCliente.TabIndex = 2
        Me.btLimpaCliente.UseVisualStyleBackColor = True
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoImprimir, Me.separador1, Me.btFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(468, 54)
        Me.tsMenuPrincipal.TabIndex = 17
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'botaoImprimir
        '
        Me.botaoImprimir.Image = CType(resources.GetObject("botaoImprimir.Image"), System.Drawing.Image)
        Me.botaoImprimir.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoImprimir.Name = "botaoImprimir"
        Me.botaoImprimir.Size = New System.Drawing.Size(57, 51)
        Me.botaoImprimir.Text = "Imprimir"
        Me.botaoImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmListagemFaturasEmAberto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(468, 213)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmListagemFaturasEmAberto"
        Me.ShowInTaskbar = False
        Me.Text = "Relatório de Faturas em Aberto"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gbPorVencimento.ResumeLayout(False)
        Me.gbPosicao.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbPosicao As System.Windows.Forms.GroupBox
    Friend WithEvents gbPorVencimento As System.Windows.Forms.GroupBox
    Friend WithEvents dtpDataVencimento As System.Windows.Forms.DateTimePicker
    Friend WithEvents tsMenuPrincipal As WelroRa.NET.ToolStripEx
    Friend WithEvents botaoImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpPosicao As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNomeCliente As System.Windows.Forms.TextBox
    Friend WithEvents btPesqCliente As System.Windows.Forms.Button
    Friend WithEvents txtCodigoCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btLimpaCliente As System.Windows.Forms.Button
    Friend WithEvents rbOrdenarValorParcela As System.Windows.Forms.RadioButton
    Friend WithEvents rbOrdenarPorFaturaParcela As System.Windows.Forms.RadioButton
    Friend WithEvents chkVencimento As System.Windows.Forms.CheckBox
End Class
