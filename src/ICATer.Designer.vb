<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ICATer
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Menuエンティティ追加 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menuメモ追加 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menuサブセット = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu検索 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu物理チェック = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu印刷 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel図 = New System.Windows.Forms.Panel()
        Me.Picture図 = New System.Windows.Forms.PictureBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel図.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menuエンティティ追加, Me.Menuメモ追加, Me.Menuサブセット, Me.Menu検索, Me.Menu物理チェック, Me.Menu印刷})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.Menuエンティティ追加.Text = "エンティティ追加"
        Me.Menuメモ追加.Text = "メモ追加"
        Me.Menuサブセット.Text = "サブセット"
        Me.Menu検索.Text = "検索"
        Me.Menu物理チェック.Text = "物理チェック"
        Me.Menu印刷.Text = "印刷"
        '
        'Panel図
        '
        Me.Panel図.AutoScroll = True
        Me.Panel図.Controls.Add(Me.Picture図)
        Me.Panel図.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel図.Name = "Panel図"
        '
        'Picture図
        '
        Me.Picture図.BackColor = System.Drawing.Color.White
        Me.Picture図.Location = New System.Drawing.Point(0, 0)
        Me.Picture図.Name = "Picture図"
        Me.Picture図.Size = New System.Drawing.Size(1200, 900)
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(800, 700)
        '
        'ICATer
        '
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.Panel図)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "ICATer"
        Me.Text = "エンティティモデル"
        Me.MenuStrip1.ResumeLayout(False)
        Me.Panel図.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Menuエンティティ追加 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menuメモ追加 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menuサブセット As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu検索 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu物理チェック As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu印刷 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel図 As System.Windows.Forms.Panel
    Friend WithEvents Picture図 As System.Windows.Forms.PictureBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
End Class
