<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManutencaoLimparTabelas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManutencaoLimparTabelas))
        Me.openDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.listTabelas = New System.Windows.Forms.CheckedListBox()
        Me.chkSelTodas = New System.Windows.Forms.CheckBox()
        Me.gbTabelas = New System.Windows.Forms.GroupBox()
        Me.gbOpcoes = New System.Windows.Forms.GroupBox()
        Me.chkOtimizar = New System.Windows.Forms.CheckBox()
        Me.chkExcluir = New System.Windows.Forms.CheckBox()
        Me.gbTabelasPrincipal = New System.Windows.Forms.GroupBox()
        Me.listTabelasPrincipal = New System.Windows.Forms.CheckedListBox()
        Me.chkSelTodasPrincipal = New System.Windows.Forms.CheckBox()
        Me.ToolStripEx1 = New WelroRa.NET.ToolStripEx()
        Me.btExecutar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.gbTabelas.SuspendLayout()
        Me.gbOpcoes.SuspendLayout()
        Me.gbTabelasPrincipal.SuspendLayout()
        Me.ToolStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'openDialog
        '
        Me.openDialog.Description = "Selecione a pasta onde o back-up será gravado:"
        '
        'listTabelas
        '
        Me.listTabelas.CheckOnClick = True
        Me.listTabelas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listTabelas.FormattingEnabled = True
        Me.listTabelas.Location = New System.Drawing.Point(18, 22)
        Me.listTabelas.Name = "listTabelas"
        Me.listTabelas.Size = New System.Drawing.Size(200, 364)
        Me.listTabelas.TabIndex = 0
        '
        'chkSelTodas
        '
        Me.chkSelTodas.AutoSize = True
        Me.chkSelTodas.Checked = True
        Me.chkSelTodas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelTodas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelTodas.Location = New System.Drawing.Point(18, 392)
        Me.chkSelTodas.Name = "chkSelTodas"
        Me.chkSelTodas.Size = New System.Drawing.Size(112, 19)
        Me.chkSelTodas.TabIndex = 1
        Me.chkSelTodas.Text = "Selecionar todas"
        Me.chkSelTodas.UseVisualStyleBackColor = True
        '
        'gbTabelas
        '
        Me.gbTabelas.Controls.Add(Me.listTabelas)
        Me.gbTabelas.Controls.Add(Me.chkSelTodas)
        Me.gbTabelas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbTabelas.Location = New System.Drawing.Point(12, 57)
        Me.gbTabelas.Name = "gbTabelas"
        Me.gbTabelas.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gbTabelas.Size = New System.Drawing.Size(236, 421)
        Me.gbTabelas.TabIndex = 1
        Me.gbTabelas.TabStop = False
        Me.gbTabelas.Text = "Tabelas"
        '
        'gbOpcoes
        '
        Me.gbOpcoes.Controls.Add(Me.chkOtimizar)
        Me.gbOpcoes.Controls.Add(Me.chkExcluir)
        Me.gbOpcoes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbOpcoes.Location = New System.Drawing.Point(254, 304)
        Me.gbOpcoes.Name = "gbOpcoes"
        Me.gbOpcoes.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gbOpcoes.Size = New System.Drawing.Size(236, 174)
        Me.gbOpcoes.TabIndex = 2
        Me.gbOpcoes.TabStop = False
        Me.gbOpcoes.Text = "Opções"
        '
        'chkOtimizar
        '
        Me.chkOtimizar.AutoSize = True
        Me.chkOtimizar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOtimizar.Location = New System.Drawing.Point(18, 53)
        Me.chkOtimizar.Name = "chkOtimizar"
        Me.chkOtimizar.Size = New System.Drawing.Size(111, 19)
        Me.chkOtimizar.TabIndex = 1
        Me.chkOtimizar.Text = "Otimizar tabelas"
        Me.chkOtimizar.UseVisualStyleBackColor = True
        '
        'chkExcluir
        '
        Me.chkExcluir.AutoSize = True
        Me.chkExcluir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExcluir.Location = New System.Drawing.Point(18, 24)
        Me.chkExcluir.Name = "chkExcluir"
        Me.chkExcluir.Size = New System.Drawing.Size(156, 19)
        Me.chkExcluir.TabIndex = 0
        Me.chkExcluir.Text = "Excluir dados das tabelas"
        Me.chkExcluir.UseVisualStyleBackColor = True
        '
        'gbTabelasPrincipal
        '
        Me.gbTabelasPrincipal.Controls.Add(Me.listTabelasPrincipal)
        Me.gbTabelasPrincipal.Controls.Add(Me.chkSelTodasPrincipal)
        Me.gbTabelasPrincipal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbTabelasPrincipal.Location = New System.Drawing.Point(254, 57)
        Me.gbTabelasPrincipal.Name = "gbTabelasPrincipal"
        Me.gbTabelasPrincipal.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gbTabelasPrincipal.Size = New System.Drawing.Size(236, 241)
        Me.gbTabelasPrincipal.TabIndex = 3
        Me.gbTabelasPrincipal.TabStop = False
        Me.gbTabelasPrincipal.Text = "Tabelas (Principal)"
        '
        'listTabelasPrincipal
        '
        Me.listTabelasPrincipal.CheckOnClick = True
        Me.listTabelasPrincipal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listTabelasPrincipal.FormattingEnabled = True
        Me.listTabelasPrincipal.Location = New System.Drawing.Point(18, 22)
        Me.listTabelasPrincipal.Name = "listTabelasPrincipal"
        Me.listTabelasPrincipal.Size = New System.Drawing.Size(200, 184)
        Me.listTabelasPrincipal.TabIndex = 0
        '
        'chkSelTodasPrincipal
        '
        Me.chkSelTodasPrincipal.AutoSize = True
        Me.chkSelTodasPrincipal.Checked = True
        Me.chkSelTodasPrincipal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelTodasPrincipal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelTodasPrincipal.Location = New System.Drawing.Point(18, 212)
        Me.chkSelTodasPrincipal.Name = "chkSelTodasPrincipal"
        Me.chkSelTodasPrincipal.Size = New System.Drawing.Size(112, 19)
        Me.chkSelTodasPrincipal.TabIndex = 1
        Me.chkSelTodasPrincipal.Text = "Selecionar todas"
        Me.chkSelTodasPrincipal.UseVisualStyleBackColor = True
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btExecutar, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Size = New System.Drawing.Size(502, 54)
        Me.ToolStripEx1.TabIndex = 4
        Me.ToolStripEx1.Text = "ToolStripEx1"
        '
        'btExecutar
        '
        Me.btExecutar.Image = CType(resources.GetObject("btExecutar.Image"), System.Drawing.Image)
        Me.btExecutar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExecutar.Name = "btExecutar"
        Me.btExecutar.Size = New System.Drawing.Size(55, 51)
        Me.btExecutar.Text = "Executar"
        Me.btExecutar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btExecutar.ToolTipText = "Executar Back-up (Ctrl+E)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btFechar.ToolTipText = "Fechar (Esc)"
        '
        'frmManutencaoLimparTabelas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 490)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.gbTabelasPrincipal)
        Me.Controls.Add(Me.gbOpcoes)
        Me.Controls.Add(Me.gbTabelas)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmManutencaoLimparTabelas"
        Me.ShowInTaskbar = False
        Me.Text = "Limpar e Otimizar Tabelas"
        Me.gbTabelas.ResumeLayout(False)
        Me.gbTabelas.PerformLayout()
        Me.gbOpcoes.ResumeLayout(False)
        Me.gbOpcoes.PerformLayout()
        Me.gbTabelasPrincipal.ResumeLayout(False)
        Me.gbTabelasPrincipal.PerformLayout()
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents openDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents listTabelas As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkSelTodas As System.Windows.Forms.CheckBox
    Friend WithEvents gbTabelas As System.Windows.Forms.GroupBox
    Friend WithEvents gbOpcoes As System.Windows.Forms.GroupBox
    Friend WithEvents chkOtimizar As System.Windows.Forms.CheckBox
    Friend WithEvents chkExcluir As System.Windows.Forms.CheckBox
    Friend WithEvents gbTabelasPrincipal As System.Windows.Forms.GroupBox
    Friend WithEvents listTabelasPrincipal As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkSelTodasPrincipal As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripEx1 As WelroRa.NET.ToolStripEx
    Friend WithEvents btExecutar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
End Class
