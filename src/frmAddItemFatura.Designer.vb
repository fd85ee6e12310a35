<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddItemFatura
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
        Me.gbItem = New System.Windows.Forms.GroupBox
        Me.lbTipoItem = New System.Windows.Forms.Label
        Me.cmbTipoItem = New System.Windows.Forms.ComboBox
        Me.lbCfop = New System.Windows.Forms.Label
        Me.cmbCfop = New System.Windows.Forms.ComboBox
        Me.lbDescricao = New System.Windows.Forms.Label
        Me.txtDescricao = New System.Windows.Forms.TextBox
        Me.lbQuantidade = New System.Windows.Forms.Label
        Me.txtQuantidade = New System.Windows.Forms.TextBox
        Me.lbUnidade = New System.Windows.Forms.Label
        Me.cmbUnidade = New System.Windows.Forms.ComboBox
        Me.lbValorUnitario = New System.Windows.Forms.Label
        Me.txtValorUnitario = New System.Windows.Forms.TextBox
        Me.btOk = New System.Windows.Forms.Button
        Me.btCancelar = New System.Windows.Forms.Button
        Me.gbItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbItem
        '
        Me.gbItem.Controls.Add(Me.lbTipoItem)
        Me.gbItem.Controls.Add(Me.cmbTipoItem)
        Me.gbItem.Controls.Add(Me.lbCfop)
        Me.gbItem.Controls.Add(Me.cmbCfop)
        Me.gbItem.Controls.Add(Me.lbDescricao)
        Me.gbItem.Controls.Add(Me.txtDescricao)
        Me.gbItem.Controls.Add(Me.lbQuantidade)
        Me.gbItem.Controls.Add(Me.txtQuantidade)
        Me.gbItem.Controls.Add(Me.lbUnidade)
        Me.gbItem.Controls.Add(Me.cmbUnidade)
        Me.gbItem.Controls.Add(Me.lbValorUnitario)
        Me.gbItem.Controls.Add(Me.txtValorUnitario)
        Me.gbItem.Location = New System.Drawing.Point(12, 12)
        Me.gbItem.Name = "gbItem"
        Me.gbItem.Size = New System.Drawing.Size(460, 205)
        Me.gbItem.TabIndex = 0
        Me.gbItem.TabStop = False
        Me.gbItem.Text = "Item da Fatura"
        '
        'lbTipoItem
        '
        Me.lbTipoItem.AutoSize = True
        Me.lbTipoItem.Location = New System.Drawing.Point(15, 25)
        Me.lbTipoItem.Name = "lbTipoItem"
        Me.lbTipoItem.Size = New System.Drawing.Size(31, 13)
        Me.lbTipoItem.TabIndex = 0
        Me.lbTipoItem.Text = "Tipo:"
        '
        'cmbTipoItem
        '
        Me.cmbTipoItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoItem.FormattingEnabled = True
        Me.cmbTipoItem.Items.AddRange(New Object() {"01. Energia Elétrica", "02. Ajuste MRE", "03. Desconto", "04. Outros"})
        Me.cmbTipoItem.Location = New System.Drawing.Point(95, 22)
        Me.cmbTipoItem.Name = "cmbTipoItem"
        Me.cmbTipoItem.Size = New System.Drawing.Size(350, 21)
        Me.cmbTipoItem.TabIndex = 1
        '
        'lbCfop
        '
        Me.lbCfop.AutoSize = True
        Me.lbCfop.Location = New System.Drawing.Point(15, 52)
        Me.lbCfop.Name = "lbCfop"
        Me.lbCfop.Size = New System.Drawing.Size(36, 13)
        Me.lbCfop.TabIndex = 2
        Me.lbCfop.Text = "CFOP:"
        '
        'cmbCfop
        '
        Me.cmbCfop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCfop.DropDownWidth = 500
        Me.cmbCfop.FormattingEnabled = True
        Me.cmbCfop.Location = New System.Drawing.Point(95, 49)
        Me.cmbCfop.Name = "cmbCfop"
        Me.cmbCfop.Size = New System.Drawing.Size(350, 21)
        Me.cmbCfop.TabIndex = 3
        '
        'lbDescricao
        '
        Me.lbDescricao.AutoSize = True
        Me.lbDescricao.Location = New System.Drawing.Point(15, 79)
        Me.lbDescricao.Name = "lbDescricao"
        Me.lbDescricao.Size = New System.Drawing.Size(58, 13)
        Me.lbDescricao.TabIndex = 4
        Me.lbDescricao.Text = "Descrição:"
        '
        'txtDescricao
        '
        Me.txtDescricao.Location = New System.Drawing.Point(95, 76)
        Me.txtDescricao.MaxLength = 255
        Me.txtDescricao.Multiline = True
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescricao.Size = New System.Drawing.Size(350, 60)
        Me.txtDescricao.TabIndex = 5
        '
        'lbQuantidade
        '
        Me.lbQuantidade.AutoSize = True
        Me.lbQuantidade.Location = New System.Drawing.Point(15, 147)
        Me.lbQuantidade.Name = "lbQuantidade"
        Me.lbQuantidade.Size = New System.Drawing.Size(65, 13)
        Me.lbQuantidade.TabIndex = 6
        Me.lbQuantidade.Text = "Quantidade:"
        '
        'txtQuantidade
        '
        Me.txtQuantidade.Location = New System.Drawing.Point(95, 144)
        Me.txtQuantidade.Name = "txtQuantidade"
        Me.txtQuantidade.Size = New System.Drawing.Size(130, 21)
        Me.txtQuantidade.TabIndex = 7
        Me.txtQuantidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbUnidade
        '
        Me.lbUnidade.AutoSize = True
        Me.lbUnidade.Location = New System.Drawing.Point(260, 147)
        Me.lbUnidade.Name = "lbUnidade"
        Me.lbUnidade.Size = New System.Drawing.Size(50, 13)
        Me.lbUnidade.TabIndex = 8
        Me.lbUnidade.Text = "Unidade:"
        '
        'cmbUnidade
        '
        Me.cmbUnidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnidade.FormattingEnabled = True
        Me.cmbUnidade.Items.AddRange(New Object() {"MWh", "kWh", "UN"})
        Me.cmbUnidade.Location = New System.Drawing.Point(345, 144)
        Me.cmbUnidade.Name = "cmbUnidade"
        Me.cmbUnidade.Size = New System.Drawing.Size(100, 21)
        Me.cmbUnidade.TabIndex = 9
        '
        'lbValorUnitario
        '
        Me.lbValorUnitario.AutoSize = True
        Me.lbValorUnitario.Location = New System.Drawing.Point(15, 174)
        Me.lbValorUnitario.Name = "lbValorUnitario"
        Me.lbValorUnitario.Size = New System.Drawing.Size(75, 13)
        Me.lbValorUnitario.TabIndex = 10
        Me.lbValorUnitario.Text = "Valor Unitário:"
        '
        'txtValorUnitario
        '
        Me.txtValorUnitario.Location = New System.Drawing.Point(95, 171)
        Me.txtValorUnitario.Name = "txtValorUnitario"
        Me.txtValorUnitario.Size = New System.Drawing.Size(130, 21)
        Me.txtValorUnitario.TabIndex = 11
        Me.txtValorUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btOk
        '
        Me.btOk.Location = New System.Drawing.Point(316, 225)
        Me.btOk.Name = "btOk"
        Me.btOk.Size = New System.Drawing.Size(75, 23)
        Me.btOk.TabIndex = 1
        Me.btOk.Text = "OK"
        Me.btOk.UseVisualStyleBackColor = True
        '
        'btCancelar
        '
        Me.btCancelar.Location = New System.Drawing.Point(397, 225)
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btCancelar.TabIndex = 2
        Me.btCancelar.Text = "Cancelar"
        Me.btCancelar.UseVisualStyleBackColor = True
        '
        'frmAddItemFatura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 260)
        Me.Controls.Add(Me.gbItem)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.btCancelar)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddItemFatura"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Item da Fatura"
        Me.gbItem.ResumeLayout(False)
        Me.gbItem.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbItem As System.Windows.Forms.GroupBox
    Friend WithEvents lbTipoItem As System.Windows.Forms.Label
    Friend WithEvents cmbTipoItem As System.Windows.Forms.ComboBox
    Friend WithEvents lbCfop As System.Windows.Forms.Label
    Friend WithEvents cmbCfop As System.Windows.Forms.ComboBox
    Friend WithEvents lbDescricao As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents lbQuantidade As System.Windows.Forms.Label
    Friend WithEvents txtQuantidade As System.Windows.Forms.TextBox
    Friend WithEvents lbUnidade As System.Windows.Forms.Label
    Friend WithEvents cmbUnidade As System.Windows.Forms.ComboBox
    Friend WithEvents lbValorUnitario As System.Windows.Forms.Label
    Friend WithEvents txtValorUnitario As System.Windows.Forms.TextBox
    Friend WithEvents btOk As System.Windows.Forms.Button
    Friend WithEvents btCancelar As System.Windows.Forms.Button
End Class
