<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.lstPedidos = New System.Windows.Forms.ListBox()
        Me.lstDetalhesPedidos = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnExibirProdutos = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblProdutos = New System.Windows.Forms.Label()
        Me.lstProdutos = New System.Windows.Forms.ListBox()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstPedidos
        '
        Me.lstPedidos.FormattingEnabled = True
        Me.lstPedidos.Location = New System.Drawing.Point(12, 45)
        Me.lstPedidos.Name = "lstPedidos"
        Me.lstPedidos.Size = New System.Drawing.Size(426, 108)
        Me.lstPedidos.TabIndex = 0
        '
        'lstDetalhesPedidos
        '
        Me.lstDetalhesPedidos.FormattingEnabled = True
        Me.lstDetalhesPedidos.Location = New System.Drawing.Point(12, 184)
        Me.lstDetalhesPedidos.Name = "lstDetalhesPedidos"
        Me.lstDetalhesPedidos.Size = New System.Drawing.Size(426, 95)
        Me.lstDetalhesPedidos.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Pedidos"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 165)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Detalhes do Pedido"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 291)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Produtos"
        '
        'btnExibirProdutos
        '
        Me.btnExibirProdutos.Location = New System.Drawing.Point(16, 447)
        Me.btnExibirProdutos.Name = "btnExibirProdutos"
        Me.btnExibirProdutos.Size = New System.Drawing.Size(214, 23)
        Me.btnExibirProdutos.TabIndex = 7
        Me.btnExibirProdutos.Text = "Exibir Produtos para o pedido selecionado"
        Me.btnExibirProdutos.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SairToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(451, 24)
        Me.MenuStrip1.TabIndex = 8
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.SairToolStripMenuItem.Text = "Sair"
        '
        'lblProdutos
        '
        Me.lblProdutos.AutoSize = True
        Me.lblProdutos.Location = New System.Drawing.Point(399, 291)
        Me.lblProdutos.Name = "lblProdutos"
        Me.lblProdutos.Size = New System.Drawing.Size(0, 13)
        Me.lblProdutos.TabIndex = 10
        '
        'lstProdutos
        '
        Me.lstProdutos.FormattingEnabled = True
        Me.lstProdutos.Location = New System.Drawing.Point(16, 307)
        Me.lstProdutos.Name = "lstProdutos"
        Me.lstProdutos.Size = New System.Drawing.Size(423, 134)
        Me.lstProdutos.TabIndex = 11
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(451, 483)
        Me.Controls.Add(Me.lstProdutos)
        Me.Controls.Add(Me.lblProdutos)
        Me.Controls.Add(Me.btnExibirProdutos)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstDetalhesPedidos)
        Me.Controls.Add(Me.lstPedidos)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "EF - Relacionamento Muitos-para-Muitos"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstPedidos As System.Windows.Forms.ListBox
    Friend WithEvents lstDetalhesPedidos As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnExibirProdutos As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblProdutos As System.Windows.Forms.Label
    Friend WithEvents lstProdutos As System.Windows.Forms.ListBox

End Class
