<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListagemFaturasPagas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListagemFaturasPagas))
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.Gb = New System.Windows.Forms.GroupBox
        Me.rbPorDataPagamento = New System.Windows.Forms.RadioButton
        Me.rbPorCompetencia = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtDadosBanco = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btLimpaBanco = New System.Windows.Forms.Button
        Me.btPesqBanco = New System.Windows.Forms.Button
        Me.txtCodigoBanco = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNomeCliente = New System.Windows.Forms.TextBox
        Me.btPesqCliente = New System.Windows.Forms.Button
        Me.txtCodigoCliente = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btLimpaCliente = New System.Windows.Forms.Button
        Me.gbPorCompetencia = New System.Windows.Forms.GroupBox
        Me.gbPorDataPagamento = New System.Windows.Forms.GroupBox
        Me.dtpDataFim = New System.Windows.Forms.DateTimePicker
        Me.dtpDataIni = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpAtual = New System.Windows.Forms.DateTimePicker
        Me.dtpAnterior = New System.Windows.Forms.DateTimePicker
        Me.tsMenuPrincipal = New WelroRa.NET.ToolStripEx
        Me.btImprimir = New System.Windows.Forms.ToolStripButton
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Gb.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbPorCompetencia.SuspendLayout()
        Me.gbPorDataPagamento.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(6, 38)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(100, 20)
        Me.dtpCompetencia.TabIndex = 0
        '
        'Gb
        '
        Me.Gb.Controls.Add(Me.rbPorDataPagamento)
        Me.Gb.Controls.Add(Me.rbPorCompetencia)
        Me.Gb.Controls.Add(Me.GroupBox3)
        Me.Gb.Controls.Add(Me.GroupBox2)
        Me.Gb.Controls.Add(Me.gbPorCompetencia)
        Me.Gb.Controls.Add(Me.gbPorDataPagamento)
        Me.Gb.Controls.Add(Me.dtpAtual)
        Me.Gb.Controls.Add(Me.dtpAnterior)
        Me.Gb.Location = New System.Drawing.Point(14, 59)
        Me.Gb.Margin = New System.Windows.Forms.Padding(5)
        Me.Gb.Name = "Gb"
        Me.Gb.Size = New System.Drawing.Size(338, 230)
        Me.Gb.TabIndex = 0
        Me.Gb.TabStop = False
        Me.Gb.Text = "Opções de Impressão"
        '
        'rbPorDataPagamento
        '
        Me.rbPorDataPagamento.AutoSize = True
        Me.rbPorDataPagamento.Checked = True
        Me.rbPorDataPagamento.Location = New System.Drawing.Point(12, 158)
        Me.rbPorDataPagamento.Name = "rbPorDataPagamento"
        Me.rbPorDataPagamento.Size = New System.Drawing.Size(139, 17)
        Me.rbPorDataPagamento.TabIndex = 17
        Me.rbPorDataPagamento.TabStop = True
        Me.rbPorDataPagamento.Text = "Por Data de Pagamento"
        Me.rbPorDataPagamento.UseVisualStyleBackColor = True
        '
        'rbPorCompetencia
        '
        Me.rbPorCompetencia.AutoSize = True
        Me.rbPorCompetencia.Location = New System.Drawing.Point(226, 157)
        Me.rbPorCompetencia.Name = "rbPorCompetencia"
        Me.rbPorCompetencia.Size = New System.Drawing.Size(88, 17)
        Me.rbPorCompetencia.TabIndex = 11
        Me.rbPorCompetencia.Text = "Por Mês/Ano"
        Me.rbPorCompetencia.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtDadosBanco)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.btLimpaBanco)
        Me.GroupBox3.Controls.Add(Me.btPesqBanco)
        Me.GroupBox3.Controls.Add(Me.txtCodigoBanco)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 90)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(326, 64)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dados do Banco"
        '
        'txtDadosBanco
        '
        Me.txtDadosBanco.Enabled = False
        Me.txtDadosBanco.Location = New System.Drawing.Point(110, 38)
        Me.txtDadosBanco.Name = "txtDadosBanco"
        Me.txtDadosBanco.ReadOnly = True
        Me.txtDadosBanco.Size = New System.Drawing.Size(210, 20)
        Me.txtDadosBanco.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(110, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Dados Banco:"
        '
        'btLimpaBanco
        '
        Me.btLimpaBanco.Image = CType(resources.GetObject("btLimpaBanco.Image"), System.Drawing.Image)
        Me.btLimpaBanco.Location = New System.Drawing.Point(79, 36)
        Me.btLimpaBanco.Name = "btLimpaBanco"
        Me.btLimpaBanco.Size = New System.Drawing.Size(25, 23)
        Me.btLimpaBanco.TabIndex = 2
        Me.btLimpaBanco.UseVisualStyleBackColor = True
        '
        'btPesqBanco
        '
        Me.btPesqBanco.Image = CType(resources.GetObject("btPesqBanco.Image"), System.Drawing.Image)
        Me.btPesqBanco.Location = New System.Drawing.Point(55, 36)
        Me.btPesqBanco.Name = "btPesqBanco"
        Me.btPesqBanco.Size = New System.Drawing.Size(25, 23)
        Me.btPesqBanco.TabIndex = 1
        Me.btPesqBanco.UseVisualStyleBackColor = True
        '
        'txtCodigoBanco
        '
        Me.txtCodigoBanco.Location = New System.Drawing.Point(6, 38)
        Me.txtCodigoBanco.Name = "txtCodigoBanco"
        Me.txtCodigoBanco.Size = New System.Drawing.Size(43, 20)
        Me.txtCodigoBanco.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Código:"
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
        Me.GroupBox2.Size = New System.Drawing.Size(326, 64)
        Me.GroupBox2.TabIndex = 1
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
        Me.txtNomeCliente.Size = New System.Drawing.Size(210, 20)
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
        'gbPorCompetencia
        '
        Me.gbPorCompetencia.Controls.Add(Me.dtpCompetencia)
        Me.gbPorCompetencia.Enabled = False
        Me.gbPorCompetencia.Location = New System.Drawing.Point(220, 160)
        Me.gbPorCompetencia.Name = "gbPorCompetencia"
        Me.gbPorCompetencia.Size = New System.Drawing.Size(112, 64)
        Me.gbPorCompetencia.TabIndex = 4
        Me.gbPorCompetencia.TabStop = False
        '
        'gbPorDataPagamento
        '
        Me.gbPorDataPagamento.Controls.Add(Me.dtpDataFim)
        Me.gbPorDataPagamento.Controls.Add(Me.dtpDataIni)
        Me.gbPorDataPagamento.Controls.Add(Me.Label2)
        Me.gbPorDataPagamento.Controls.Add(Me.Label1)
        Me.gbPorDataPagamento.Location = New System.Drawing.Point(6, 160)
        Me.gbPorDataPagamento.Name = "gbPorDataPagamento"
        Me.gbPorDataPagamento.Size = New System.Drawing.Size(208, 64)
        Me.gbPorDataPagamento.TabIndex = 3
        Me.gbPorDataPagamento.TabStop = False
        '
        'dtpDataFim
        '
        Me.dtpDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataFim.Location = New System.Drawing.Point(107, 38)
        Me.dtpDataFim.Name = "dtpDataFim"
        Me.dtpDataFim.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataFim.TabIndex = 1
        '
        'dtpDataIni
        '
        Me.dtpDataIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataIni.Location = New System.Drawing.Point(6, 38)
        Me.dtpDataIni.Name = "dtpDataIni"
        Me.dtpDataIni.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataIni.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(107, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Final:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Inicial:"
        '
        'dtpAtual
        '
        Me.dtpAtual.CustomFormat = "MM/yyyy"
        Me.dtpAtual.Enabled = False
        Me.dtpAtual.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAtual.Location = New System.Drawing.Point(75, 386)
        Me.dtpAtual.Name = "dtpAtual"
        Me.dtpAtual.ShowUpDown = True
        Me.dtpAtual.Size = New System.Drawing.Size(69, 20)
        Me.dtpAtual.TabIndex = 10
        Me.dtpAtual.Visible = False
        '
        'dtpAnterior
        '
        Me.dtpAnterior.CustomFormat = "MM/yyyy"
        Me.dtpAnterior.Enabled = False
        Me.dtpAnterior.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAnterior.Location = New System.Drawing.Point(0, 386)
        Me.dtpAnterior.Name = "dtpAnterior"
        Me.dtpAnterior.ShowUpDown = True
        Me.dtpAnterior.Size = New System.Drawing.Size(69, 20)
        Me.dtpAnterior.TabIndex = 9
        Me.dtpAnterior.Visible = False
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btImprimir, Me.separador1, Me.btFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(366, 54)
        Me.tsMenuPrincipal.TabIndex = 16
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(57, 51)
        Me.btImprimir.Text = "Imprimir"
        Me.btImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "MM/yyyy"
        Me.DateTimePicker1.Enabled = False
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(285, 12)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(69, 20)
        Me.DateTimePicker1.TabIndex = 18
        Me.DateTimePicker1.Visible = False
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "MM/yyyy"
        Me.DateTimePicker2.Enabled = False
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(210, 12)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(69, 20)
        Me.DateTimePicker2.TabIndex = 17
        Me.DateTimePicker2.Visible = False
        '
        'frmListagemFaturasPagas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(366, 303)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Controls.Add(Me.Gb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmListagemFaturasPagas"
        Me.ShowInTaskbar = False
        Me.Text = "Listagem de Faturas Pagas"
        Me.Gb.ResumeLayout(False)
        Me.Gb.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbPorCompetencia.ResumeLayout(False)
        Me.gbPorDataPagamento.ResumeLayout(False)
        Me.gbPorDataPagamento.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents Gb As System.Windows.Forms.GroupBox
    Friend WithEvents dtpAtual As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAnterior As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbPorDataPagamento As System.Windows.Forms.GroupBox
    Friend WithEvents dtpDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDataIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbPorCompetencia As System.Windows.Forms.GroupBox
    Friend WithEvents tsMenuPrincipal As WelroRa.NET.ToolStripEx
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNomeCliente As System.Windows.Forms.TextBox
    Friend WithEvents btPesqCliente As System.Windows.Forms.Button
    Friend WithEvents txtCodigoCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btLimpaCliente As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbPorDataPagamento As System.Windows.Forms.RadioButton
    Friend WithEvents rbPorCompetencia As System.Windows.Forms.RadioButton
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDadosBanco As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btLimpaBanco As System.Windows.Forms.Button
    Friend WithEvents btPesqBanco As System.Windows.Forms.Button
    Friend WithEvents txtCodigoBanco As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
