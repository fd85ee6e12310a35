<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLocalizarFaturas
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
        Me.tsMenuPrincipal = New WelroRa.NET.ToolStripEx
        Me.botaoSelecionar = New System.Windows.Forms.ToolStripButton
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator
        Me.botaoFechar = New System.Windows.Forms.ToolStripButton
        Me.lvFaturas = New System.Windows.Forms.ListView
        Me.colFatura = New System.Windows.Forms.ColumnHeader
        Me.colNFe = New System.Windows.Forms.ColumnHeader
        Me.colCompetencia = New System.Windows.Forms.ColumnHeader
        Me.colCliente = New System.Windows.Forms.ColumnHeader
        Me.colDataEmissao = New System.Windows.Forms.ColumnHeader
        Me.colValorTotal = New System.Windows.Forms.ColumnHeader
        Me.colSituacao = New System.Windows.Forms.ColumnHeader
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoSelecionar, Me.separador1, Me.botaoFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(684, 25)
        Me.tsMenuPrincipal.TabIndex = 1
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'botaoSelecionar
        '
        Me.botaoSelecionar.Name = "botaoSelecionar"
        Me.botaoSelecionar.Size = New System.Drawing.Size(63, 22)
        Me.botaoSelecionar.Text = "Selecionar"
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 25)
        '
        'botaoFechar
        '
        Me.botaoFechar.Name = "botaoFechar"
        Me.botaoFechar.Size = New System.Drawing.Size(46, 22)
        Me.botaoFechar.Text = "Fechar"
        '
        'lvFaturas
        '
        Me.lvFaturas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFatura, Me.colNFe, Me.colCompetencia, Me.colCliente, Me.colDataEmissao, Me.colValorTotal, Me.colSituacao})
        Me.lvFaturas.FullRowSelect = True
        Me.lvFaturas.HideSelection = False
        Me.lvFaturas.Location = New System.Drawing.Point(12, 34)
        Me.lvFaturas.MultiSelect = False
        Me.lvFaturas.Name = "lvFaturas"
        Me.lvFaturas.Size = New System.Drawing.Size(660, 356)
        Me.lvFaturas.TabIndex = 0
        Me.lvFaturas.UseCompatibleStateImageBehavior = False
        Me.lvFaturas.View = System.Windows.Forms.View.Details
        '
        'colFatura
        '
        Me.colFatura.Text = "Fatura"
        Me.colFatura.Width = 55
        '
        'colNFe
        '
        Me.colNFe.Text = "NF-e"
        Me.colNFe.Width = 50
        '
        'colCompetencia
        '
        Me.colCompetencia.Text = "Competência"
        Me.colCompetencia.Width = 75
        '
        'colCliente
        '
        Me.colCliente.Text = "Cliente"
        Me.colCliente.Width = 250
        '
        'colDataEmissao
        '
        Me.colDataEmissao.Text = "Emissão"
        Me.colDataEmissao.Width = 75
        '
        'colValorTotal
        '
        Me.colValorTotal.Text = "Valor Total"
        Me.colValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValorTotal.Width = 80
        '
        'colSituacao
        '
        Me.colSituacao.Text = "Situação"
        Me.colSituacao.Width = 70
        '
        'frmLocalizarFaturas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 402)
        Me.Controls.Add(Me.lvFaturas)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLocalizarFaturas"
        Me.ShowInTaskbar = False
        Me.Text = "Localizar Faturas"
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMenuPrincipal As WelroRa.NET.ToolStripEx
    Friend WithEvents botaoSelecionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botaoFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvFaturas As System.Windows.Forms.ListView
    Friend WithEvents colFatura As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNFe As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCompetencia As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCliente As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDataEmissao As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValorTotal As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSituacao As System.Windows.Forms.ColumnHeader
End Class
