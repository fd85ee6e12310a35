<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAtualizacaoAutomatica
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
        Me.gbProgresso = New System.Windows.Forms.GroupBox()
        Me.lblArquivo = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblProgresso = New System.Windows.Forms.Label()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.gbProgresso.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbProgresso
        '
        Me.gbProgresso.Controls.Add(Me.lblArquivo)
        Me.gbProgresso.Controls.Add(Me.ProgressBar1)
        Me.gbProgresso.Controls.Add(Me.lblProgresso)
        Me.gbProgresso.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbProgresso.Location = New System.Drawing.Point(12, 12)
        Me.gbProgresso.Name = "gbProgresso"
        Me.gbProgresso.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gbProgresso.Size = New System.Drawing.Size(410, 100)
        Me.gbProgresso.TabIndex = 0
        Me.gbProgresso.TabStop = False
        Me.gbProgresso.Text = "Atualização Automática"
        '
        'lblArquivo
        '
        Me.lblArquivo.AutoSize = True
        Me.lblArquivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArquivo.Location = New System.Drawing.Point(18, 22)
        Me.lblArquivo.Name = "lblArquivo"
        Me.lblArquivo.Size = New System.Drawing.Size(160, 15)
        Me.lblArquivo.TabIndex = 0
        Me.lblArquivo.Text = "Verificando atualizações..."
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(18, 43)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(374, 23)
        Me.ProgressBar1.TabIndex = 1
        '
        'lblProgresso
        '
        Me.lblProgresso.AutoSize = True
        Me.lblProgresso.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgresso.Location = New System.Drawing.Point(18, 72)
        Me.lblProgresso.Name = "lblProgresso"
        Me.lblProgresso.Size = New System.Drawing.Size(0, 15)
        Me.lblProgresso.TabIndex = 2
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(347, 118)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 25)
        Me.btFechar.TabIndex = 1
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.UseVisualStyleBackColor = True
        '
        'frmAtualizacaoAutomatica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 155)
        Me.Controls.Add(Me.btFechar)
        Me.Controls.Add(Me.gbProgresso)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAtualizacaoAutomatica"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Atualização Automática"
        Me.gbProgresso.ResumeLayout(False)
        Me.gbProgresso.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbProgresso As System.Windows.Forms.GroupBox
    Friend WithEvents lblArquivo As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgresso As System.Windows.Forms.Label
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class
