<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainPD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainPD))
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.DosyaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YeniDizaynToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AçToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KaydetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÇıkışToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YardımToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HakkındaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TsLabel = New System.Windows.Forms.ToolStripLabel
        Me.TsEtiket = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Kaydet = New System.Windows.Forms.SaveFileDialog
        Me.Ac = New System.Windows.Forms.OpenFileDialog
        Me.EtiketMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KaldırToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PageView1 = New MobilePD.PageView
        Me.EtiketTools = New MobilePD.EtiketTool
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.EtiketMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'PropertyGrid1
        '
        Me.PropertyGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PropertyGrid1.Location = New System.Drawing.Point(810, 66)
        Me.PropertyGrid1.Name = "PropertyGrid1"
        Me.PropertyGrid1.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
        Me.PropertyGrid1.Size = New System.Drawing.Size(233, 469)
        Me.PropertyGrid1.TabIndex = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DosyaToolStripMenuItem, Me.YardımToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(1055, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DosyaToolStripMenuItem
        '
        Me.DosyaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.YeniDizaynToolStripMenuItem, Me.AçToolStripMenuItem, Me.KaydetToolStripMenuItem, Me.ÇıkışToolStripMenuItem})
        Me.DosyaToolStripMenuItem.Name = "DosyaToolStripMenuItem"
        Me.DosyaToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.DosyaToolStripMenuItem.Text = "Dosya"
        '
        'YeniDizaynToolStripMenuItem
        '
        Me.YeniDizaynToolStripMenuItem.Name = "YeniDizaynToolStripMenuItem"
        Me.YeniDizaynToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.YeniDizaynToolStripMenuItem.Text = "Yeni Dizayn"
        '
        'AçToolStripMenuItem
        '
        Me.AçToolStripMenuItem.Name = "AçToolStripMenuItem"
        Me.AçToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AçToolStripMenuItem.Text = "Aç"
        '
        'KaydetToolStripMenuItem
        '
        Me.KaydetToolStripMenuItem.Name = "KaydetToolStripMenuItem"
        Me.KaydetToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.KaydetToolStripMenuItem.Text = "Kaydet"
        '
        'ÇıkışToolStripMenuItem
        '
        Me.ÇıkışToolStripMenuItem.Name = "ÇıkışToolStripMenuItem"
        Me.ÇıkışToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ÇıkışToolStripMenuItem.Text = "Çıkış"
        '
        'YardımToolStripMenuItem
        '
        Me.YardımToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HakkındaToolStripMenuItem})
        Me.YardımToolStripMenuItem.Name = "YardımToolStripMenuItem"
        Me.YardımToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.YardımToolStripMenuItem.Text = "Yardım"
        '
        'HakkındaToolStripMenuItem
        '
        Me.HakkındaToolStripMenuItem.Name = "HakkındaToolStripMenuItem"
        Me.HakkındaToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.HakkındaToolStripMenuItem.Text = "Hakkında"
        '
        'TsLabel
        '
        Me.TsLabel.BackgroundImage = CType(resources.GetObject("TsLabel.BackgroundImage"), System.Drawing.Image)
        Me.TsLabel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.TsLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TsLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TsLabel.Name = "TsLabel"
        Me.TsLabel.Size = New System.Drawing.Size(0, 36)
        '
        'TsEtiket
        '
        Me.TsEtiket.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TsEtiket.Image = CType(resources.GetObject("TsEtiket.Image"), System.Drawing.Image)
        Me.TsEtiket.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsEtiket.Name = "TsEtiket"
        Me.TsEtiket.Size = New System.Drawing.Size(62, 36)
        Me.TsEtiket.Text = "Label"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsLabel, Me.TsEtiket})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1055, 39)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Ac
        '
        Me.Ac.Filter = "*.xml|"
        '
        'EtiketMenu
        '
        Me.EtiketMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KaldırToolStripMenuItem})
        Me.EtiketMenu.Name = "EtiketMenu"
        Me.EtiketMenu.Size = New System.Drawing.Size(153, 48)
        '
        'KaldırToolStripMenuItem
        '
        Me.KaldırToolStripMenuItem.Name = "KaldırToolStripMenuItem"
        Me.KaldırToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.KaldırToolStripMenuItem.Text = "Kaldır"
        '
        'PageView1
        '
        Me.PageView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PageView1.AutoScroll = True
        Me.PageView1.AutoScrollMargin = New System.Drawing.Size(20, 20)
        Me.PageView1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.PageView1.Genislik = 60
        Me.PageView1.Location = New System.Drawing.Point(12, 66)
        Me.PageView1.Name = "PageView1"
        Me.PageView1.Port = "COM1"
        Me.PageView1.Size = New System.Drawing.Size(792, 469)
        Me.PageView1.TabIndex = 0
        Me.PageView1.Uzunluk = 20
        '
        'EtiketTools
        '
        Me.EtiketTools.Deger = ""
        Me.EtiketTools.Dongu = False
        Me.EtiketTools.Format = ""
        Me.EtiketTools.Karakter = 0
        Me.EtiketTools.Location = New System.Drawing.Point(0, 0)
        Me.EtiketTools.Menu = Nothing
        Me.EtiketTools.Name = "EtiketTools"
        Me.EtiketTools.Names = Nothing
        Me.EtiketTools.ParentForm = Nothing
        Me.EtiketTools.ParentProperty = Nothing
        Me.EtiketTools.Size = New System.Drawing.Size(0, 20)
        Me.EtiketTools.TabIndex = 0
        Me.EtiketTools.Tablo = ""
        Me.EtiketTools.Tip = "K"
        '
        'MainPD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1055, 547)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PropertyGrid1)
        Me.Controls.Add(Me.PageView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainPD"
        Me.Text = "Mobile PD (Mobile Print Design)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.EtiketMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DosyaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AçToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KaydetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÇıkışToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtEtiket As System.Windows.Forms.Label
    Friend WithEvents EtiketTools As MobilePD.EtiketTool
    Friend WithEvents PageView1 As MobilePD.PageView
    Friend WithEvents TsLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TsEtiket As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents YeniDizaynToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YardımToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HakkındaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Kaydet As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Ac As System.Windows.Forms.OpenFileDialog
    Friend WithEvents EtiketMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KaldırToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
