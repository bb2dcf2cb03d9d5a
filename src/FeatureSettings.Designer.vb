<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FeatureSettings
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ReplacementTextBox = New System.Windows.Forms.TextBox
        Me.OriginalTextBox = New System.Windows.Forms.TextBox
        Me.ReplacementClassesComboBox = New System.Windows.Forms.ComboBox
        Me.OriginalClassesComboBox = New System.Windows.Forms.ComboBox
        Me.TextBoxesRadioButton = New System.Windows.Forms.RadioButton
        Me.ClassListsRadioButton = New System.Windows.Forms.RadioButton
        Me.GlyphListsRadioButton = New System.Windows.Forms.RadioButton
        Me.ReplacementListBox = New System.Windows.Forms.CheckedListBox
        Me.AddRuleButton = New System.Windows.Forms.Button
        Me.OriginalListBox = New System.Windows.Forms.CheckedListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(277, 285)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Label1"
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.Location = New System.Drawing.Point(13, 30)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(407, 100)
        Me.TextBox1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Original"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ReplacementTextBox)
        Me.GroupBox1.Controls.Add(Me.OriginalTextBox)
        Me.GroupBox1.Controls.Add(Me.ReplacementClassesComboBox)
        Me.GroupBox1.Controls.Add(Me.OriginalClassesComboBox)
        Me.GroupBox1.Controls.Add(Me.TextBoxesRadioButton)
        Me.GroupBox1.Controls.Add(Me.ClassListsRadioButton)
        Me.GroupBox1.Controls.Add(Me.GlyphListsRadioButton)
        Me.GroupBox1.Controls.Add(Me.ReplacementListBox)
        Me.GroupBox1.Controls.Add(Me.AddRuleButton)
        Me.GroupBox1.Controls.Add(Me.OriginalListBox)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 137)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(404, 135)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "New Rule Builder"
        '
        'ReplacementTextBox
        '
        Me.ReplacementTextBox.Location = New System.Drawing.Point(158, 106)
        Me.ReplacementTextBox.Name = "ReplacementTextBox"
        Me.ReplacementTextBox.Size = New System.Drawing.Size(140, 20)
        Me.ReplacementTextBox.TabIndex = 14
        '
        'OriginalTextBox
        '
        Me.OriginalTextBox.Location = New System.Drawing.Point(9, 106)
        Me.OriginalTextBox.Name = "OriginalTextBox"
        Me.OriginalTextBox.Size = New System.Drawing.Size(140, 20)
        Me.OriginalTextBox.TabIndex = 13
        '
        'ReplacementClassesComboBox
        '
        Me.ReplacementClassesComboBox.FormattingEnabled = True
        Me.ReplacementClassesComboBox.Location = New System.Drawing.Point(158, 80)
        Me.ReplacementClassesComboBox.Name = "ReplacementClassesComboBox"
        Me.ReplacementClassesComboBox.Size = New System.Drawing.Size(140, 21)
        Me.ReplacementClassesComboBox.TabIndex = 12
        Me.ReplacementClassesComboBox.Visible = False
        '
        'OriginalClassesComboBox
        '
        Me.OriginalClassesComboBox.FormattingEnabled = True
        Me.OriginalClassesComboBox.Location = New System.Drawing.Point(9, 80)
        Me.OriginalClassesComboBox.Name = "OriginalClassesComboBox"
        Me.OriginalClassesComboBox.Size = New System.Drawing.Size(140, 21)
        Me.OriginalClassesComboBox.TabIndex = 11
        Me.OriginalClassesComboBox.Visible = False
        '
        'TextBoxesRadioButton
        '
        Me.TextBoxesRadioButton.AutoSize = True
        Me.TextBoxesRadioButton.Location = New System.Drawing.Point(320, 107)
        Me.TextBoxesRadioButton.Name = "TextBoxesRadioButton"
        Me.TextBoxesRadioButton.Size = New System.Drawing.Size(78, 17)
        Me.TextBoxesRadioButton.TabIndex = 10
        Me.TextBoxesRadioButton.Text = "Text Boxes"
        Me.TextBoxesRadioButton.UseVisualStyleBackColor = True
        '
        'ClassListsRadioButton
        '
        Me.ClassListsRadioButton.AutoSize = True
        Me.ClassListsRadioButton.Location = New System.Drawing.Point(320, 84)
        Me.ClassListsRadioButton.Name = "ClassListsRadioButton"
        Me.ClassListsRadioButton.Size = New System.Drawing.Size(74, 17)
        Me.ClassListsRadioButton.TabIndex = 9
        Me.ClassListsRadioButton.Text = "Class Lists"
        Me.ClassListsRadioButton.UseVisualStyleBackColor = True
        '
        'GlyphListsRadioButton
        '
        Me.GlyphListsRadioButton.AutoSize = True
        Me.GlyphListsRadioButton.Checked = True
        Me.GlyphListsRadioButton.Location = New System.Drawing.Point(320, 61)
        Me.GlyphListsRadioButton.Name = "GlyphListsRadioButton"
        Me.GlyphListsRadioButton.Size = New System.Drawing.Size(76, 17)
        Me.GlyphListsRadioButton.TabIndex = 8
        Me.GlyphListsRadioButton.TabStop = True
        Me.GlyphListsRadioButton.Text = "Glyph Lists"
        Me.GlyphListsRadioButton.UseVisualStyleBackColor = True
        '
        'ReplacementListBox
        '
        Me.ReplacementListBox.CheckOnClick = True
        Me.ReplacementListBox.FormattingEnabled = True
        Me.ReplacementListBox.Location = New System.Drawing.Point(158, 32)
        Me.ReplacementListBox.Name = "ReplacementListBox"
        Me.ReplacementListBox.Size = New System.Drawing.Size(140, 94)
        Me.ReplacementListBox.TabIndex = 7
        '
        'AddRuleButton
        '
        Me.AddRuleButton.Location = New System.Drawing.Point(323, 32)
        Me.AddRuleButton.Name = "AddRuleButton"
        Me.AddRuleButton.Size = New System.Drawing.Size(75, 23)
        Me.AddRuleButton.TabIndex = 7
        Me.AddRuleButton.Text = "Add Rule"
        Me.AddRuleButton.UseVisualStyleBackColor = True
        '
        'OriginalListBox
        '
        Me.OriginalListBox.CheckOnClick = True
        Me.OriginalListBox.FormattingEnabled = True
        Me.OriginalListBox.Location = New System.Drawing.Point(9, 32)
        Me.OriginalListBox.Name = "OriginalListBox"
        Me.OriginalListBox.Size = New System.Drawing.Size(140, 94)
        Me.OriginalListBox.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(155, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Replacement"
        '
        'FeatureSettings
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(435, 326)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FeatureSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Feature Settings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents AddRuleButton As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OriginalListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents ReplacementListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents TextBoxesRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ClassListsRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GlyphListsRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ReplacementClassesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents OriginalClassesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ReplacementTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OriginalTextBox As System.Windows.Forms.TextBox

End Class
