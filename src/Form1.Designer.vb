<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog
        Me.MapDownloader = New System.ComponentModel.BackgroundWorker
        Me.ProgramDownloader = New System.ComponentModel.BackgroundWorker
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.CheckForUpdatedVersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeBGColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripDropDownButton
        Me.UpdatedAppsDontShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.ListBox5 = New System.Windows.Forms.ListBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Apps = New System.Windows.Forms.TabControl
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Apps.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MapDownloader
        '
        '
        'ProgramDownloader
        '
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton3, Me.ToolStripSeparator5, Me.ToolStripTextBox1, Me.ToolStripSeparator6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(403, 25)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckForUpdatedVersionToolStripMenuItem, Me.ChangeBGColorToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(36, 22)
        Me.ToolStripButton1.Text = "File"
        '
        'CheckForUpdatedVersionToolStripMenuItem
        '
        Me.CheckForUpdatedVersionToolStripMenuItem.Name = "CheckForUpdatedVersionToolStripMenuItem"
        Me.CheckForUpdatedVersionToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.CheckForUpdatedVersionToolStripMenuItem.Text = "Check For Updated Files"
        '
        'ChangeBGColorToolStripMenuItem
        '
        Me.ChangeBGColorToolStripMenuItem.Name = "ChangeBGColorToolStripMenuItem"
        Me.ChangeBGColorToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ChangeBGColorToolStripMenuItem.Text = "Change BG Color"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdatedAppsDontShowToolStripMenuItem})
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(41, 22)
        Me.ToolStripButton3.Text = "Help"
        '
        'UpdatedAppsDontShowToolStripMenuItem
        '
        Me.UpdatedAppsDontShowToolStripMenuItem.Name = "UpdatedAppsDontShowToolStripMenuItem"
        Me.UpdatedAppsDontShowToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.UpdatedAppsDontShowToolStripMenuItem.Text = "Updated Apps dont show"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(110, 25)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button2)
        Me.TabPage4.Controls.Add(Me.ListBox5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(395, 311)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Recently Added / Updated Files"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ListBox5
        '
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.Location = New System.Drawing.Point(3, 3)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(397, 277)
        Me.ListBox5.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(3, 288)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(397, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Download"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ListBox2)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(395, 311)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Apps"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(6, 288)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(240, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(252, 285)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(142, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Download"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Items.AddRange(New Object() {"ADI 2", "Alius Bos", "All Entity's", "AU 1.5", "Bloc Editor", "Blu", "BSP Editor", "BSP Master", "BSP Scenery Editor", "BSP Tools", "BSP Water Tool", "BSP Weather Tool", "Ch2r", "CMR", "CMR 2", "Collision Editor", "Coll Tool", "Contrail Editor", "Coord Finder and Player Spawns", "Craxtion 4", "C-Xbox Tool 2", "Cxbx", "Dark Matter Alpha", "Dark Matter New", "DDS Plugin", "Death Zone Editor", "Decorator Tool", "Default.xbe Update Remover", "Dothalo", "Dxtbmp", "Easy Auto Aim", "Easy H4X", "Extreme App Tool", "Fog Editor v1.2", "Gimp GTK Setup", "Gimp Setup", "H2X v4.20", "Halo 2 BSP Explorer", "Halo 2 AI Editor", "Halo 2 Collection Placer", "Halo 2 Internalize Bitmap Old", "Halo 2 Internalize Bitmap New", "Halo 2 Internalize Bitmap Java", "Halo 2 Quick Flying Biped", "Halo 2 Sound Tools", "Halo 2 AU Remover", "Halo 2 Biped Fixer", "Halo 2 Map Copier", "Halo Mutator", "H-Name", "Info Combine Tool", "Insolence Map Studio", "Invulnerability App", "ITMC Adder", "Jpt! Editor", "Jump Height Editor", "Light Editor", "LOD Remover", "Lunar IPS", "Mach Editor", "Map Name Editor", "Map Renamer PRO", "Map Maker Worker", "Mass Dependency Swapper", "Mass Resigner", "Menu Menu Menu", "Mimesis v3.0", "ModderX Easy Editor", "Model Sizer", "Pheonic Plugin Reader", "Player Spawns", "Pointer Tool v4", "Post Generator", "PPF Friend", "Profane", "Project P", "Project X", "PRTM Tool", "Quix", "RAD Video", "Real Time Shadow Tool", "Reflector", "Repeating Texture", "Sav3r", "SBSP Moveable Surface Tool", "Serenity Auto Patcher", "Serenity v3.3", "Shader Tool", "Shell Scenarios 2", "Sized PPF", "Spawn Changer", "Super PPF", "Stat Checker", "System Link Refrencer", "Tdtl Editor[v1.6]™", "Teleporter Adder", "Uber Super Dooper Randomizer", "Uber Analyze Tool", "Uber Lightmap Tool", "Uber Screenshot Tool", "Uber Visual Projectile Tool", "Uber Bitmap Tool", "Vehicle Flashlights", "Vehicle Barriors", "Vehicle Editor", "Visual Scenery Mover", "Wall Walker", "Water Changer", "Weapon Editors", "Xapien C2", "Xbox Raw Screenshot Deswizzler", "XISO", "XSavSig2005", "Xvi32", "Yelo Config Editor", "Yelo"})
        Me.ListBox2.Location = New System.Drawing.Point(3, 2)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(390, 277)
        Me.ListBox2.TabIndex = 3
        '
        'Apps
        '
        Me.Apps.Controls.Add(Me.TabPage1)
        Me.Apps.Controls.Add(Me.TabPage4)
        Me.Apps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Apps.Location = New System.Drawing.Point(0, 25)
        Me.Apps.Name = "Apps"
        Me.Apps.SelectedIndex = 0
        Me.Apps.Size = New System.Drawing.Size(403, 337)
        Me.Apps.TabIndex = 3
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 362)
        Me.Controls.Add(Me.Apps)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "Halo Gateway v3.6"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Apps.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MapDownloader As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgramDownloader As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents CheckForUpdatedVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ChangeBGColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents UpdatedAppsDontShowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Apps As System.Windows.Forms.TabControl

End Class
