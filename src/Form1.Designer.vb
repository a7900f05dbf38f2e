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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArquivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcurarLocalmentePCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcurarNoYouTubeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VídeoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExecutarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PararToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbResultados = New System.Windows.Forms.ListBox()
        Me.flashmedia = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.flashmedia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArquivoToolStripMenuItem, Me.VídeoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(652, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArquivoToolStripMenuItem
        '
        Me.ArquivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProcurarLocalmentePCToolStripMenuItem, Me.ProcurarNoYouTubeToolStripMenuItem, Me.ToolStripMenuItem1, Me.SairToolStripMenuItem})
        Me.ArquivoToolStripMenuItem.Name = "ArquivoToolStripMenuItem"
        Me.ArquivoToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ArquivoToolStripMenuItem.Text = "Arquivo"
        '
        'ProcurarLocalmentePCToolStripMenuItem
        '
        Me.ProcurarLocalmentePCToolStripMenuItem.Name = "ProcurarLocalmentePCToolStripMenuItem"
        Me.ProcurarLocalmentePCToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ProcurarLocalmentePCToolStripMenuItem.Text = "Procurar Localmente - PC"
        '
        'ProcurarNoYouTubeToolStripMenuItem
        '
        Me.ProcurarNoYouTubeToolStripMenuItem.Name = "ProcurarNoYouTubeToolStripMenuItem"
        Me.ProcurarNoYouTubeToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ProcurarNoYouTubeToolStripMenuItem.Text = "Procurar no YouTube"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(207, 6)
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SairToolStripMenuItem.Text = "Sair"
        '
        'VídeoToolStripMenuItem
        '
        Me.VídeoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExecutarToolStripMenuItem, Me.PararToolStripMenuItem})
        Me.VídeoToolStripMenuItem.Name = "VídeoToolStripMenuItem"
        Me.VídeoToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.VídeoToolStripMenuItem.Text = "Vídeo"
        '
        'ExecutarToolStripMenuItem
        '
        Me.ExecutarToolStripMenuItem.Name = "ExecutarToolStripMenuItem"
        Me.ExecutarToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.ExecutarToolStripMenuItem.Text = "Executar"
        '
        'PararToolStripMenuItem
        '
        Me.PararToolStripMenuItem.Name = "PararToolStripMenuItem"
        Me.PararToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.PararToolStripMenuItem.Text = "Parar"
        '
        'lbResultados
        '
        Me.lbResultados.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbResultados.FormattingEnabled = True
        Me.lbResultados.HorizontalScrollbar = True
        Me.lbResultados.Location = New System.Drawing.Point(12, 401)
        Me.lbResultados.Name = "lbResultados"
        Me.lbResultados.Size = New System.Drawing.Size(628, 212)
        Me.lbResultados.TabIndex = 1
        '
        'flashmedia
        '
        Me.flashmedia.Enabled = True
        Me.flashmedia.Location = New System.Drawing.Point(13, 28)
        Me.flashmedia.Name = "flashmedia"
        Me.flashmedia.OcxState = CType(resources.GetObject("flashmedia.OcxState"), System.Windows.Forms.AxHost.State)
        Me.flashmedia.Size = New System.Drawing.Size(627, 367)
        Me.flashmedia.TabIndex = 2
        '
        'ofd1
        '
        Me.ofd1.FileName = "OpenFileDialog1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(652, 622)
        Me.Controls.Add(Me.flashmedia)
        Me.Controls.Add(Me.lbResultados)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EXECUTAR VÍDEOS DO YOUTUBE"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.flashmedia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArquivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcurarLocalmentePCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcurarNoYouTubeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VídeoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExecutarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PararToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbResultados As System.Windows.Forms.ListBox
    Friend WithEvents flashmedia As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog

End Class
