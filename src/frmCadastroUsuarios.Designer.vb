<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroUsuarios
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroUsuarios))
        Me.ToolStrip1 = New WelroRa.NET.ToolStripEx
        Me.botaoNovo = New System.Windows.Forms.ToolStripButton
        Me.botaoSalvar = New System.Windows.Forms.ToolStripButton
        Me.botaoExcluir = New System.Windows.Forms.ToolStripButton
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator
        Me.botaoProcurar = New System.Windows.Forms.ToolStripButton
        Me.separador2 = New System.Windows.Forms.ToolStripSeparator
        Me.botaoFechar = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbPerfilMenu = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbLimitado = New System.Windows.Forms.RadioButton
        Me.rbAdministrador = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtUltimoAcesso = New System.Windows.Forms.TextBox
        Me.txtConfirmacaoSenha = New System.Windows.Forms.TextBox
        Me.txtNomeCompleto = New System.Windows.Forms.TextBox
        Me.txtSenha = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLogin = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtId = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lvEmpresas = New System.Windows.Forms.ListView
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.botaoNovo, Me.botaoSalvar, Me.botaoExcluir, Me.separador1, Me.botaoProcurar, Me.separador2, Me.botaoFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(608, 54)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'botaoNovo
        '
        Me.botaoNovo.Image = CType(resources.GetObject("botaoNovo.Image"), System.Drawing.Image)
        Me.botaoNovo.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoNovo.Name = "botaoNovo"
        Me.botaoNovo.Size = New System.Drawing.Size(40, 51)
        Me.botaoNovo.Text = "Novo"
        Me.botaoNovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'botaoSalvar
        '
        Me.botaoSalvar.Image = CType(resources.GetObject("botaoSalvar.Image"), System.Drawing.Image)
        Me.botaoSalvar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoSalvar.Name = "botaoSalvar"
        Me.botaoSalvar.Size = New System.Drawing.Size(42, 51)
        Me.botaoSalvar.Text = "Salvar"
        Me.botaoSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'botaoExcluir
        '
        Me.botaoExcluir.Image = CType(resources.GetObject("botaoExcluir.Image"), System.Drawing.Image)
        Me.botaoExcluir.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoExcluir.Name = "botaoExcluir"
        Me.botaoExcluir.Size = New System.Drawing.Size(45, 51)
        Me.botaoExcluir.Text = "Excluir"
        Me.botaoExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 54)
        '
        'botaoProcurar
        '
        Me.botaoProcurar.Image = CType(resources.GetObject("botaoProcurar.Image"), System.Drawing.Image)
        Me.botaoProcurar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoProcurar.Name = "botaoProcurar"
        Me.botaoProcurar.Size = New System.Drawing.Size(56, 51)
        Me.botaoProcurar.Text = "Procurar"
        Me.botaoProcurar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoProcurar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador2
        '
        Me.separador2.Name = "separador2"
        Me.separador2.Size = New System.Drawing.Size(6, 54)
        '
        'botaoFechar
        '
        Me.botaoFechar.Image = CType(resources.GetObject("botaoFechar.Image"), System.Drawing.Image)
        Me.botaoFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.botaoFechar.Name = "botaoFechar"
        Me.botaoFechar.Size = New System.Drawing.Size(46, 51)
        Me.botaoFechar.Text = "Fechar"
        Me.botaoFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.botaoFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cbPerfilMenu)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtUltimoAcesso)
        Me.GroupBox1.Controls.Add(Me.txtConfirmacaoSenha)
        Me.GroupBox1.Controls.Add(Me.txtNomeCompleto)
        Me.GroupBox1.Controls.Add(Me.txtSenha)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtLogin)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(429, 175)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Usuário"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Perfil de Acesso:"
        '
        'cbPerfilMenu
        '
        Me.cbPerfilMenu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPerfilMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPerfilMenu.FormattingEnabled = True
        Me.cbPerfilMenu.Location = New System.Drawing.Point(97, 123)
        Me.cbPerfilMenu.Name = "cbPerfilMenu"
        Me.cbPerfilMenu.Size = New System.Drawing.Size(188, 21)
        Me.cbPerfilMenu.TabIndex = 28
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbLimitado)
        Me.GroupBox2.Controls.Add(Me.rbAdministrador)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(291, 71)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(131, 98)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tipo de Conta"
        '
        'rbLimitado
        '
        Me.rbLimitado.AutoSize = True
        Me.rbLimitado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLimitado.Location = New System.Drawing.Point(20, 60)
        Me.rbLimitado.Name = "rbLimitado"
        Me.rbLimitado.Size = New System.Drawing.Size(64, 17)
        Me.rbLimitado.TabIndex = 1
        Me.rbLimitado.TabStop = True
        Me.rbLimitado.Text = "Limitado"
        Me.rbLimitado.UseVisualStyleBackColor = True
        '
        'rbAdministrador
        '
        Me.rbAdministrador.AutoSize = True
        Me.rbAdministrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAdministrador.Location = New System.Drawing.Point(20, 27)
        Me.rbAdministrador.Name = "rbAdministrador"
        Me.rbAdministrador.Size = New System.Drawing.Size(88, 17)
        Me.rbAdministrador.TabIndex = 0
        Me.rbAdministrador.TabStop = True
        Me.rbAdministrador.Text = "Administrador"
        Me.rbAdministrador.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Último Acesso:"
        '
        'txtUltimoAcesso
        '
        Me.txtUltimoAcesso.Enabled = False
        Me.txtUltimoAcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUltimoAcesso.Location = New System.Drawing.Point(97, 149)
        Me.txtUltimoAcesso.Name = "txtUltimoAcesso"
        Me.txtUltimoAcesso.Size = New System.Drawing.Size(188, 20)
        Me.txtUltimoAcesso.TabIndex = 4
        '
        'txtConfirmacaoSenha
        '
        Me.txtConfirmacaoSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfirmacaoSenha.Location = New System.Drawing.Point(97, 97)
        Me.txtConfirmacaoSenha.Name = "txtConfirmacaoSenha"
        Me.txtConfirmacaoSenha.Size = New System.Drawing.Size(188, 20)
        Me.txtConfirmacaoSenha.TabIndex = 3
        Me.txtConfirmacaoSenha.UseSystemPasswordChar = True
        '
        'txtNomeCompleto
        '
        Me.txtNomeCompleto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeCompleto.Location = New System.Drawing.Point(97, 19)
        Me.txtNomeCompleto.Name = "txtNomeCompleto"
        Me.txtNomeCompleto.Size = New System.Drawing.Size(325, 20)
        Me.txtNomeCompleto.TabIndex = 0
        '
        'txtSenha
        '
        Me.txtSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenha.Location = New System.Drawing.Point(97, 71)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.Size = New System.Drawing.Size(188, 20)
        Me.txtSenha.TabIndex = 2
        Me.txtSenha.UseSystemPasswordChar = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(50, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Senha:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Nome Completo:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLogin
        '
        Me.txtLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogin.Location = New System.Drawing.Point(97, 45)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(325, 20)
        Me.txtLogin.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(22, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Confirmação:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(55, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Login:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtId
        '
        Me.txtId.Enabled = False
        Me.txtId.Location = New System.Drawing.Point(480, 12)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(116, 20)
        Me.txtId.TabIndex = 0
        Me.txtId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtId.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lvEmpresas)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(447, 57)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(149, 175)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Empresas"
        '
        'lvEmpresas
        '
        Me.lvEmpresas.CheckBoxes = True
        Me.lvEmpresas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvEmpresas.Location = New System.Drawing.Point(6, 19)
        Me.lvEmpresas.Name = "lvEmpresas"
        Me.lvEmpresas.Size = New System.Drawing.Size(137, 150)
        Me.lvEmpresas.TabIndex = 0
        Me.lvEmpresas.UseCompatibleStateImageBehavior = False
        Me.lvEmpresas.View = System.Windows.Forms.View.List
        '
        'frmCadastroUsuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 244)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCadastroUsuarios"
        Me.ShowInTaskbar = False
        Me.Text = "Cadastro de Usuários"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As WelroRa.NET.ToolStripEx
    Friend WithEvents botaoNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents botaoSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents botaoExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botaoProcurar As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botaoFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNomeCompleto As System.Windows.Forms.TextBox
    Friend WithEvents txtSenha As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLogin As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUltimoAcesso As System.Windows.Forms.TextBox
    Friend WithEvents txtConfirmacaoSenha As System.Windows.Forms.TextBox
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbLimitado As System.Windows.Forms.RadioButton
    Friend WithEvents rbAdministrador As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lvEmpresas As System.Windows.Forms.ListView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbPerfilMenu As System.Windows.Forms.ComboBox
End Class
