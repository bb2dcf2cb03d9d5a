<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFontMetricsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerateFeaturesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoCloseFeaturesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FeaturesListBox = New System.Windows.Forms.ListBox()
        Me.GlyphsDataGridView = New System.Windows.Forms.DataGridView()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.GlyphsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFontMetricsToolStripMenuItem, Me.GenerateFeaturesToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenFontMetricsToolStripMenuItem
        '
        Me.OpenFontMetricsToolStripMenuItem.Name = "OpenFontMetricsToolStripMenuItem"
        Me.OpenFontMetricsToolStripMenuItem.Text = "&Open Font Metrics..."
        '
        'GenerateFeaturesToolStripMenuItem
        '
        Me.GenerateFeaturesToolStripMenuItem.Name = "GenerateFeaturesToolStripMenuItem"
        Me.GenerateFeaturesToolStripMenuItem.Text = "&Generate Features..."
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutoCloseFeaturesToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'AutoCloseFeaturesToolStripMenuItem
        '
        Me.AutoCloseFeaturesToolStripMenuItem.CheckOnClick = True
        Me.AutoCloseFeaturesToolStripMenuItem.Name = "AutoCloseFeaturesToolStripMenuItem"
        Me.AutoCloseFeaturesToolStripMenuItem.Text = "&Close Features Window After Saving"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'FeaturesListBox
        '
        Me.FeaturesListBox.Dock = System.Windows.Forms.DockStyle.Left
        Me.FeaturesListBox.FormattingEnabled = True
        Me.FeaturesListBox.Location = New System.Drawing.Point(0, 24)
        Me.FeaturesListBox.Name = "FeaturesListBox"
        Me.FeaturesListBox.Size = New System.Drawing.Size(220, 537)
        Me.FeaturesListBox.TabIndex = 1
        '
        'GlyphsDataGridView
        '
        Me.GlyphsDataGridView.AllowUserToAddRows = False
        Me.GlyphsDataGridView.AllowUserToDeleteRows = False
        Me.GlyphsDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GlyphsDataGridView.Location = New System.Drawing.Point(220, 24)
        Me.GlyphsDataGridView.Name = "GlyphsDataGridView"
        Me.GlyphsDataGridView.ReadOnly = True
        Me.GlyphsDataGridView.Size = New System.Drawing.Size(564, 537)
        Me.GlyphsDataGridView.TabIndex = 2
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Adobe Font Metrics|*.afm"
        Me.OpenFileDialog1.Title = "Open Font Metrics"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.GlyphsDataGridView)
        Me.Controls.Add(Me.FeaturesListBox)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.Text = "OpenType Features Editor"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.GlyphsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFontMetricsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateFeaturesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoCloseFeaturesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeaturesListBox As System.Windows.Forms.ListBox
    Friend WithEvents GlyphsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
