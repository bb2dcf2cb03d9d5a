''' <summary>
''' Drives the FeatureSettings dialog as a user would, on a feature of the test font, and checks the
''' rules that each way of building them leaves on the feature. Each test reloads the font into the
''' project's default MainForm, so every test starts from the rules derived from the font.
''' </summary>
Public Class FeatureSettingsTests

    ''' <summary>
    ''' Loads the test font into the program's main window and shows the settings of one of its
    ''' features, as a double-click on the feature does.
    ''' </summary>
    Private Shared Function ShowSettings(ByVal tag As String) As FeatureSettings
        Dim main As MainForm = Global.OpenTypeFeaturesEditor.My.MyProject.Forms.MainForm
        main.LoadFontMetrics(TestFont.WriteMetrics())
        Dim settings As New FeatureSettings(main.featureList.Find(Function(f) f.FeatureTag = tag))
        ' Show is not modal, so the test can keep setting controls and clicking buttons.
        settings.Show()
        Return settings
    End Function

    Private Shared Function RuleTexts(ByVal settings As FeatureSettings) As IEnumerable(Of String)
        ' Trim drops the four-space indent of Rule.Text so that the expected strings stay short.
        Return settings.SelectedFeature.Rules.Select(Function(r) r.Text.Trim)
    End Function

    <Fact>
    Public Sub GlyphListModeAddsARuleFromTheCheckedGlyphs()
        Dim settings As FeatureSettings = ShowSettings("salt")
        ' Items are found by glyph name, so the checked list boxes hold the font's glyph names.
        settings.OriginalListBox.SetItemChecked(settings.OriginalListBox.Items.IndexOf("f"), True)
        settings.OriginalListBox.SetItemChecked(settings.OriginalListBox.Items.IndexOf("i"), True)
        settings.ReplacementListBox.SetItemChecked(settings.ReplacementListBox.Items.IndexOf("fi"), True)
        settings.AddRuleButton.PerformClick()
        settings.OK_Button.PerformClick()
        ' The font gives salt no rules, so the one added rule is all it has.
        Assert.Equal({"sub f i by fi;"}, RuleTexts(settings))
    End Sub

    <Fact>
    Public Sub ClassListModeAddsARuleOnlyWhenBothClassesAreChosen()
        Dim settings As FeatureSettings = ShowSettings("salt")
        settings.ClassListsRadioButton.Checked = True
        settings.OriginalClassesComboBox.SelectedItem = "smcp_original"
        settings.AddRuleButton.PerformClick()
        ' With only the original class chosen, Add leaves the rule list empty.
        Assert.Empty(settings.SelectedFeature.Rules)

        settings.ReplacementClassesComboBox.SelectedItem = "smcp_replacement"
        settings.AddRuleButton.PerformClick()
        ' Class names get the @ prefix in the rule.
        Assert.Equal({"sub @smcp_original by @smcp_replacement;"}, RuleTexts(settings))
    End Sub

    <Fact>
    Public Sub TextBoxModeAddsARuleFromTheTwoTextBoxes()
        Dim settings As FeatureSettings = ShowSettings("dlig")
        settings.TextBoxesRadioButton.Checked = True
        settings.OriginalTextBox.Text = "c t"
        settings.ReplacementTextBox.Text = "c_t"
        settings.AddRuleButton.PerformClick()
        ' The text box contents go into the rule as typed.
        Assert.Equal({"sub c t by c_t;"}, RuleTexts(settings))
    End Sub

    <Fact>
    Public Sub OkParsesTheEditedMarkup()
        Dim settings As FeatureSettings = ShowSettings("smcp")
        settings.TextBox1.Text = String.Join(Environment.NewLine, {"feature smcp {", "    script latn;", "    sub a by a.sc;", "    sub b by b.sc;", "} smcp;", ""})
        settings.OK_Button.PerformClick()
        ' The script line is kept as a rule of its own, in the order it was written.
        Assert.Equal({"script latn;", "sub a by a.sc;", "sub b by b.sc;"}, RuleTexts(settings))
    End Sub

    <Fact>
    Public Sub CancelGivesBackTheRulesTheFeatureHad()
        Dim settings As FeatureSettings = ShowSettings("smcp")
        settings.TextBoxesRadioButton.Checked = True
        settings.OriginalTextBox.Text = "b"
        settings.ReplacementTextBox.Text = "b.sc"
        settings.AddRuleButton.PerformClick()
        settings.Cancel_Button.PerformClick()
        ' Cancel leaves only the rule the font gave smcp and drops the b rule added in the dialog.
        Assert.Equal({"sub a by a.sc;"}, RuleTexts(settings))
    End Sub

End Class
