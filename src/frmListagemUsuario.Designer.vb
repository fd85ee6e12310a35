<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListagemUsuario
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListagemUsuario))
        Me.gbOpcoesImpressao = New System.Windows.Forms.GroupBox
        Me.gbOrdem = New System.Windows.Forms.GroupBox
        Me.rbOrdemDecrescente = New System.Windows.Forms.RadioButton
        Me.rbOrdemCrescente = New System.Windows.Forms.RadioButton
        Me.gbOrdenarPor = New System.Windows.Forms.GroupBox
        Me.rbOrdenarNomeUsuario = New System.Windows.Forms.RadioButton
        Me.rbOrdenarDataAcesso = New System.Windows.Forms.RadioButton
        Me.rbOrdenarCodigo = New System.Windows.Forms.RadioButton
        Me.rbOrdenarNomeCompleto = New System.Windows.Forms.RadioButton
        Me.tsMenuPrincipal = New WelroRa.NET.ToolStripEx
        Me.btImprimir = New System.Windows.Forms.ToolStripButton
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.gbOpcoesImpressao.SuspendLayout()
        Me.gbOrdem.SuspendLayout()
        Me.gbOrdenarPor.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbOpcoesImpressao
        '
        Me.gbOpcoesImpressao.Controls.Add(Me.gbOrdem)
        Me.gbOpcoesImpressao.Controls.Add(Me.gbOrdenarPor)
        Me.gbOpcoesImpressao.Location = New System.Drawing.Point(16, 59)
        Me.gbOpcoesImpressao.Margin = New System.Windows.Forms.Padding(5)
        Me.gbOpcoesImpressao.Name = "gbOpcoesImpressao"
        Me.gbOpcoesImpressao.Size = New System.Drawing.Size(295, 138)
        Me.gbOpcoesImpressao.TabIndex = 1
        Me.gbOpcoesImpressao.TabStop = False
        Me.gbOpcoesImpressao.Text = "Opções de Impressão"
        '
        'gbOrdem
        '
        Me.gbOrdem.Controls.Add(Me.rbOrdemDecrescente)
        Me.gbOrdem.Controls.Add(Me.rbOrdemCrescente)
        Me.gbOrdem.Location = New System.Drawing.Point(6, 90)
        Me.gbOrdem.Name = "gbOrdem"
        Me.gbOrdem.Size = New System.Drawing.Size(283, 42)
        Me.gbOrdem.TabIndex = 11
        Me.gbOrdem.TabStop = False
        Me.gbOrdem.Text = "Ordem"
        '
        'rbOrdemDecrescente
        '
        Me.rbOrdemDecrescente.AutoSize = True
        Me.rbOrdemDecrescente.Location = New System.Drawing.Point(144, 19)
        Me.rbOrdemDecrescente.Name = "rbOrdemDecrescente"
        Me.rbOrdemDecrescente.Size = New System.Drawing.Size(86, 17)
        Me.rbOrdemDecrescente.TabIndex = 13
        Me.rbOrdemDecrescente.Text = "Decrescente"
        Me.rbOrdemDecrescente.UseVisualStyleBackColor = True
        '
        'rbOrdemCrescente
        '
        Me.rbOrdemCrescente.AutoSize = True
        Me.rbOrdemCrescente.Checked = True
        Me.rbOrdemCrescente.Location = New System.Drawing.Point(6, 19)
        Me.rbOrdemCrescente.Name = "rbOrdemCrescente"
        Me.rbOrdemCrescente.Size = New System.Drawing.Size(73, 17)
        Me.rbOrdemCrescente.TabIndex = 12
        Me.rbOrdemCrescente.TabStop = True
        Me.rbOrdemCrescente.Text = "Crescente"
        Me.rbOrdemCrescente.UseVisualStyleBackColor = True
        '
        'gbOrdenarPor
        '
        Me.gbOrdenarPor.Controls.Add(Me.rbOrdenarNomeUsuario)
        Me.gbOrdenarPor.Controls.Add(Me.rbOrdenarDataAcesso)
        Me.gbOrdenarPor.Controls.Add(Me.rbOrdenarCodigo)
        Me.gbOrdenarPor.Controls.Add(Me.rbOrdenarNomeCompleto)
        Me.gbOrdenarPor.Location = New System.Drawing.Point(6, 19)
        Me.gbOrdenarPor.Name = "gbOrdenarPor"
        Me.gbOrdenarPor.Size = New System.Drawing.Size(283, 65)
        Me.gbOrdenarPor.TabIndex = 10
        Me.gbOrdenarPor.TabStop = False
        Me.gbOrdenarPor.Text = "Ordenar Listagem Por"
        '
        'rbOrdenarNomeUsuario
        '
        Me.rbOrdenarNomeUsuario.AutoSize = True
        Me.rbOrdenarNomeUsuario.CausesValidation = False
        Me.rbOrdenarNomeUsuario.Location = New System.Drawing.Point(144, 19)
        Me.rbOrdenarNomeUsuario.Name = "rbOrdenarNomeUsuario"
        Me.rbOrdenarNomeUsuario.Size = New System.Drawing.Size(107, 17)
        Me.rbOrdenarNomeUsuario.TabIndex = 10
        Me.rbOrdenarNomeUsuario.Text = "Nome de Usuario"
        Me.rbOrdenarNomeUsuario.UseVisualStyleBackColor = True
        '
        'rbOrdenarDataAcesso
        '
        Me.rbOrdenarDataAcesso.AutoSize = True
        Me.rbOrdenarDataAcesso.Location = New System.Drawing.Point(144, 42)
        Me.rbOrdenarDataAcesso.Name = "rbOrdenarDataAcesso"
        Me.rbOrdenarDataAcesso.Size = New System.Drawing.Size(133, 17)
        Me.rbOrdenarDataAcesso.TabIndex = 11
        Me.rbOrdenarDataAcesso.Text = "Data do Último Acesso"
        Me.rbOrdenarDataAcesso.UseVisualStyleBackColor = True
        '
        'rbOrdenarCodigo
        '
        Me.rbOrdenarCodigo.AutoSize = True
        Me.rbOrdenarCodigo.CausesValidation = False
        Me.rbOrdenarCodigo.Checked = True
        Me.rbOrdenarCodigo.Location = New System.Drawing.Point(6, 19)
        Me.rbOrdenarCodigo.Name = "rbOrdenarCodigo"
        Me.rbOrdenarCodigo.Size = New System.Drawing.Size(58, 17)
        Me.rbOrdenarCodigo.TabIndex = 8
        Me.rbOrdenarCodigo.TabStop = True
        Me.rbOrdenarCodigo.Text = "Código"
        Me.rbOrdenarCodigo.UseVisualStyleBackColor = True
        '
        'rbOrdenarNomeCompleto
        '
        Me.rbOrdenarNomeCompleto.AutoSize = True
        Me.rbOrdenarNomeCompleto.Location = New System.Drawing.Point(6, 42)
        Me.rbOrdenarNomeCompleto.Name = "rbOrdenarNomeCompleto"
        Me.rbOrdenarNomeCompleto.Size = New System.Drawing.Size(100, 17)
        Me.rbOrdenarNomeCompleto.TabIndex = 9
        Me.rbOrdenarNomeCompleto.Text = "Nome Completo"
        Me.rbOrdenarNomeCompleto.UseVisualStyleBackColor = True
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btImprimir, Me.separador1, Me.btFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(325, 54)
        Me.tsMenuPrincipal.TabIndex = 18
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
        'frmListagemUsuario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(325, 211)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Controls.Add(Me.gbOpcoesImpressao)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmListagemUsuario"
        Me.ShowInTaskbar = False
        Me.gbOpcoesImpressao.ResumeLayout(False)
        Me.gbOrdem.ResumeLayout(False)
        Me.gbOrdem.PerformLayout()
        Me.gbOrdenarPor.ResumeLayout(False)
        Me.gbOrdenarPor.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbOpcoesImpressao As System.Windows.Forms.GroupBox
    Friend WithEvents rbOrdenarNomeCompleto As System.Windows.Forms.RadioButton
    Friend WithEvents rbOrdenarCodigo As System.Windows.Forms.RadioButton
    Friend WithEvents gbOrdenarPor As System.Windows.Forms.GroupBox
    Friend WithEvents tsMenuPrincipal As WelroRa.NET.ToolStripEx
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbOrdem As System.Windows.Forms.GroupBox
    Friend WithEvents rbOrdemDecrescente As System.Windows.Forms.RadioButton
    Friend WithEvents rbOrdemCrescente As System.Windows.Forms.RadioButton
    Friend WithEvents rbOrdenarNomeUsuario As System.Windows.Forms.RadioButton
    Friend WithEvents rbOrdenarDataAcesso As System.Windows.Forms.RadioButton
End Class
