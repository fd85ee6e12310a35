<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpressaoFaturas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpressaoFaturas))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtpCompetencia = New System.Windows.Forms.DateTimePicker
        Me.rbPorCompetencia = New System.Windows.Forms.RadioButton
        Me.rbPorFatura = New System.Windows.Forms.RadioButton
        Me.txtNumFatura = New System.Windows.Forms.TextBox
        Me.dtpAtual = New System.Windows.Forms.DateTimePicker
        Me.dtpAnterior = New System.Windows.Forms.DateTimePicker
        Me.tsMenuPrincipal = New WelroRa.NET.ToolStripEx
        Me.botaoImprimir = New System.Windows.Forms.ToolStripButton
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtpCompetencia)
        Me.GroupBox1.Controls.Add(Me.rbPorCompetencia)
        Me.GroupBox1.Controls.Add(Me.rbPorFatura)
        Me.GroupBox1.Controls.Add(Me.txtNumFatura)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 59)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(192, 71)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opções de Impressão"
        '
        'dtpCompetencia
        '
        Me.dtpCompetencia.CustomFormat = "MM/yyyy"
        Me.dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCompetencia.Location = New System.Drawing.Point(100, 19)
        Me.dtpCompetencia.Name = "dtpCompetencia"
        Me.dtpCompetencia.ShowUpDown = True
        Me.dtpCompetencia.Size = New System.Drawing.Size(86, 20)
        Me.dtpCompetencia.TabIndex = 1
        '
        'rbPorCompetencia
        '
        Me.rbPorCompetencia.AutoSize = True
        Me.rbPorCompetencia.Checked = True
        Me.rbPorCompetencia.Location = New System.Drawing.Point(6, 20)
        Me.rbPorCompetencia.Name = "rbPorCompetencia"
        Me.rbPorCompetencia.Size = New System.Drawing.Size(88, 17)
        Me.rbPorCompetencia.TabIndex = 0
        Me.rbPorCompetencia.TabStop = True
        Me.rbPorCompetencia.Text = "Por Mês/Ano"
        Me.rbPorCompetencia.UseVisualStyleBackColor = True
        '
        'rbPorFatura
        '
        Me.rbPorFatura.AutoSize = True
        Me.rbPorFatura.Location = New System.Drawing.Point(6, 46)
        Me.rbPorFatura.Name = "rbPorFatura"
        Me.rbPorFatura.Size = New System.Drawing.Size(71, 17)
        Me.rbPorFatura.TabIndex = 2
        Me.rbPorFatura.Text = "Por fatura"
        Me.rbPorFatura.UseVisualStyleBackColor = True
        '
        'txtNumFatura
        '
        Me.txtNumFatura.Location = New System.Drawing.Point(100, 45)
        Me.txtNumFatura.Name = "txtNumFatura"
        Me.txtNumFatura.Size = New System.Drawing.Size(86, 20)
        Me.txtNumFatura.TabIndex = 3
        '
        'dtpAtual
        '
        Me.dtpAtual.CustomFormat = "MM/yyyy"
        Me.dtpAtual.Enabled = False
        Me.dtpAtual.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAtual.Location = New System.Drawing.Point(137, 31)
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
        Me.dtpAnterior.Location = New System.Drawing.Point(137, 12)
        Me.dtpAnterior.Name = "dtpAnterior"
        Me.dtpAnterior.ShowUpDown = True
        Me.dtpAnterior.Size = New System.Drawing.Size(69, 20)
        Me.dtpAnterior.TabIndex = 9
        Me.dtpAnterior.Visible = False
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoImprimir, Me.separador1, Me.btFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(220, 54)
        Me.tsMenuPrincipal.TabIndex = 18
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
        'frmImpressaoFaturas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(220, 144)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpAtual)
        Me.Controls.Add(Me.dtpAnterior)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmImpressaoFaturas"
        Me.ShowInTaskbar = False
        Me.Text = "Impressão de Faturas"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpAtual As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAnterior As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbPorCompetencia As System.Windows.Forms.RadioButton
    Friend WithEvents rbPorFatura As System.Windows.Forms.RadioButton
    Friend WithEvents txtNumFatura As System.Windows.Forms.TextBox
    Friend WithEvents tsMenuPrincipal As ToolStripEx
    Friend WithEvents botaoImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
End Class
