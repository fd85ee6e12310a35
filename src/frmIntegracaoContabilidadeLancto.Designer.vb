<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIntegracaoContabilidadeLancto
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
        Me.ToolStrip1 = New ToolStripEx()
        Me.btAnalise = New System.Windows.Forms.ToolStripButton()
        Me.btExportar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dtFinal = New System.Windows.Forms.DateTimePicker()
        Me.lblAteh = New System.Windows.Forms.Label()
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.dtInicial = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.btSelNone = New System.Windows.Forms.Button()
        Me.btSelAll = New System.Windows.Forms.Button()
        Me.listLanctos = New System.Windows.Forms.ListView()
        Me.colCodCliente = New System.Windows.Forms.ColumnHeader()
        Me.colNomeCliente = New System.Windows.Forms.ColumnHeader()
        Me.colCodFatura = New System.Windows.Forms.ColumnHeader()
        Me.colParcela = New System.Windows.Forms.ColumnHeader()
        Me.colValor = New System.Windows.Forms.ColumnHeader()
        Me.colDtPagto = New System.Windows.Forms.ColumnHeader()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbArrecadacao = New System.Windows.Forms.RadioButton()
        Me.rbFaturamento = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpAtual = New System.Windows.Forms.DateTimePicker()
        Me.dtpAnterior = New System.Windows.Forms.DateTimePicker()
        Me.colParcelaSub = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAnalise, Me.btExportar, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(562, 54)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btAnalise
        '
        Me.btAnalise.Name = "btAnalise"
        Me.btAnalise.Size = New System.Drawing.Size(53, 51)
        Me.btAnalise.Text = "Analisar"
        Me.btAnalise.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btExportar
        '
        Me.btExportar.Enabled = False
        Me.btExportar.Name = "btExportar"
        Me.btExportar.Size = New System.Drawing.Size(54, 51)
        Me.btExportar.Text = "Exportar"
        Me.btExportar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dtFinal)
        Me.GroupBox4.Controls.Add(Me.lblAteh)
        Me.GroupBox4.Controls.Add(Me.dtpCompetencia)
        Me.GroupBox4.Controls.Add(Me.dtInicial)
        Me.GroupBox4.Location = New System.Drawing.Point(256, 57)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(294, 49)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Período"
        '
        'dtFinal
        '
        Me.dtFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFinal.Location = New System.Drawing.Point(185, 19)
        Me.dtFinal.Name = "dtFinal"
        Me.dtFinal.Size = New System.Drawing.Size(95, 20)
        Me.dtFinal.TabIndex = 7
        Me.dtFinal.Visible = False
        '
        'lblAteh
        '
        Me.lblAteh.AutoSize = True
        Me.lblAteh.Location = New System.Drawing.Point(137, 23)
        Me.lblAteh.Name = "lblAteh"
        Me.lblAteh.Size = New System.Drawing.Size(22, 13)
        Me.lblAteh.TabIndex = 6
        Me.lblAteh.Text = "até"
        Me.lblAteh.Visible = False
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(16, 19)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(76, 20)
        Me.dtpCompetencia.TabIndex = 8
        '
        'dtInicial
        '
        Me.dtInicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicial.Location = New System.Drawing.Point(16, 19)
        Me.dtInicial.Name = "dtInicial"
        Me.dtInicial.Size = New System.Drawing.Size(95, 20)
        Me.dtInicial.TabIndex = 5
        Me.dtInicial.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.pBar)
        Me.GroupBox2.Controls.Add(Me.btSelNone)
        Me.GroupBox2.Controls.Add(Me.btSelAll)
        Me.GroupBox2.Controls.Add(Me.listLanctos)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 112)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(538, 217)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Lançamentos"
        '
        'pBar
        '
        Me.pBar.Location = New System.Drawing.Point(168, 188)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(364, 23)
        Me.pBar.TabIndex = 3
        '
        'btSelNone
        '
        Me.btSelNone.Location = New System.Drawing.Point(87, 188)
        Me.btSelNone.Name = "btSelNone"
        Me.btSelNone.Size = New System.Drawing.Size(75, 23)
        Me.btSelNone.TabIndex = 2
        Me.btSelNone.Text = "Nenhuma"
        Me.btSelNone.UseVisualStyleBackColor = True
        '
        'btSelAll
        '
        Me.btSelAll.Location = New System.Drawing.Point(6, 188)
        Me.btSelAll.Name = "btSelAll"
        Me.btSelAll.Size = New System.Drawing.Size(75, 23)
        Me.btSelAll.TabIndex = 1
        Me.btSelAll.Text = "Todas"
        Me.btSelAll.UseVisualStyleBackColor = True
        '
        'listLanctos
        '
        Me.listLanctos.CheckBoxes = True
        Me.listLanctos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodCliente, Me.colNomeCliente, Me.colCodFatura, Me.colParcela, Me.colValor, Me.colDtPagto, Me.colParcelaSub})
        Me.listLanctos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listLanctos.FullRowSelect = True
        Me.listLanctos.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listLanctos.HideSelection = False
        Me.listLanctos.Location = New System.Drawing.Point(6, 19)
        Me.listLanctos.MultiSelect = False
        Me.listLanctos.Name = "listLanctos"
        Me.listLanctos.Size = New System.Drawing.Size(526, 163)
        Me.listLanctos.TabIndex = 0
        Me.listLanctos.UseCompatibleStateImageBehavior = False
        Me.listLanctos.View = System.Windows.Forms.View.Details
        '
        'colCodCliente
        '
        Me.colCodCliente.Text = "Cod"
        Me.colCodCliente.Width = 32
        '
        'colNomeCliente
        '
        Me.colNomeCliente.Text = "Nome"
        Me.colNomeCliente.Width = 212
        '
        'colCodFatura
        '
        Me.colCodFatura.Text = "Fatura"
        '
        'colParcela
        '
        Me.colParcela.Text = "Parcela"
        Me.colParcela.Width = 23
        '
        'colValor
        '
        Me.colValor.DisplayIndex = 5
        Me.colValor.Text = "Valor"
        Me.colValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValor.Width = 75
        '
        'colDtPagto
        '
        Me.colDtPagto.DisplayIndex = 6
        Me.colDtPagto.Text = "Data Pagto"
        Me.colDtPagto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colDtPagto.Width = 80
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbArrecadacao)
        Me.GroupBox1.Controls.Add(Me.rbFaturamento)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(238, 49)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Parâmetros"
        '
        'rbArrecadacao
        '
        Me.rbArrecadacao.AutoSize = True
        Me.rbArrecadacao.Location = New System.Drawing.Point(146, 19)
        Me.rbArrecadacao.Name = "rbArrecadacao"
        Me.rbArrecadacao.Size = New System.Drawing.Size(88, 17)
        Me.rbArrecadacao.TabIndex = 2
        Me.rbArrecadacao.TabStop = True
        Me.rbArrecadacao.Text = "Recebimento"
        Me.rbArrecadacao.UseVisualStyleBackColor = True
        '
        'rbFaturamento
        '
        Me.rbFaturamento.AutoSize = True
        Me.rbFaturamento.Location = New System.Drawing.Point(56, 19)
        Me.rbFaturamento.Name = "rbFaturamento"
        Me.rbFaturamento.Size = New System.Drawing.Size(84, 17)
        Me.rbFaturamento.TabIndex = 1
        Me.rbFaturamento.TabStop = True
        Me.rbFaturamento.Text = "Faturamento"
        Me.rbFaturamento.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tipo:"
        '
        'dtpAtual
        '
        Me.dtpAtual.CustomFormat = "MM/yyyy"
        Me.dtpAtual.Enabled = False
        Me.dtpAtual.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAtual.Location = New System.Drawing.Point(481, 12)
        Me.dtpAtual.Name = "dtpAtual"
        Me.dtpAtual.ShowUpDown = True
        Me.dtpAtual.Size = New System.Drawing.Size(69, 20)
        Me.dtpAtual.TabIndex = 22
        Me.dtpAtual.Visible = False
        '
        'dtpAnterior
        '
        Me.dtpAnterior.CustomFormat = "MM/yyyy"
        Me.dtpAnterior.Enabled = False
        Me.dtpAnterior.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAnterior.Location = New System.Drawing.Point(406, 12)
        Me.dtpAnterior.Name = "dtpAnterior"
        Me.dtpAnterior.ShowUpDown = True
        Me.dtpAnterior.Size = New System.Drawing.Size(69, 20)
        Me.dtpAnterior.TabIndex = 21
        Me.dtpAnterior.Visible = False
        '
        'colParcelaSub
        '
        Me.colParcelaSub.DisplayIndex = 4
        Me.colParcelaSub.Text = "S."
        Me.colParcelaSub.Width = 23
        '
        'frmIntegracaoContabilidadeLancto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(562, 341)
        Me.Controls.Add(Me.dtpAtual)
        Me.Controls.Add(Me.dtpAnterior)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmIntegracaoContabilidadeLancto"
        Me.ShowInTaskbar = False
        Me.Text = "Lançamento"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As ToolStripEx
    Friend WithEvents btAnalise As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents dtFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAteh As System.Windows.Forms.Label
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents listLanctos As System.Windows.Forms.ListView
    Friend WithEvents colCodCliente As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNomeCliente As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCodFatura As System.Windows.Forms.ColumnHeader
    Friend WithEvents colParcela As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValor As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDtPagto As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbArrecadacao As System.Windows.Forms.RadioButton
    Friend WithEvents rbFaturamento As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents btSelNone As System.Windows.Forms.Button
    Friend WithEvents btSelAll As System.Windows.Forms.Button
    Friend WithEvents dtpAtual As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAnterior As System.Windows.Forms.DateTimePicker
    Friend WithEvents colParcelaSub As System.Windows.Forms.ColumnHeader
End Class
