''' <summary>
''' Loads the test font into a new MainForm and checks the parsed glyphs, the rules and classes
''' derived from their names, and the feature file text built from them.
''' </summary>
Public Class MainFormTests

    Private Shared Function RuleTexts(ByVal form As MainForm, ByVal tag As String) As IEnumerable(Of String)
        Return form.featureList.Find(Function(f) f.FeatureTag = tag).Rules.Select(Function(r) r.Text.Trim)
    End Function

    <Fact>
    Public Sub LoadFontMetricsReadsTheGlyphsAndDerivesRulesAndClasses()
        Dim form As New MainForm()
        Dim fileName As String = TestFont.WriteMetrics()
        ' A second open replaces the glyphs, rules and classes of the first.
        form.LoadFontMetrics(fileName)
        form.LoadFontMetrics(fileName)

        ' Names are put in ordinal order here, so the check does not depend on how glyphList sorts
        ' itself.
        Assert.Equal({"a", "a.sc", "b.sc", "f", "f_f_i", "fi", "five", "fivesuperior", "i"}, form.glyphList.Select(Function(g) g.Name).OrderBy(Function(n) n, StringComparer.Ordinal))
        ' The grid is bound to the glyphList object itself.
        Assert.Same(form.glyphList, form.GlyphsDataGridView.DataSource)
        Dim f As Glyph = form.glyphList.Find(Function(g) g.Name = "f")
        Assert.Equal(102, f.CharacterCode)
        Assert.Equal(333, f.Width)
        Assert.Equal({20, 0, 383, 683}, f.BoundingBox)
        ' The two L pairs of f are kept as one string joined with "; ".
        Assert.Equal("i fi; l fl", f.SuccessorLigature)

        Assert.Equal({"sub a by a.sc;"}, RuleTexts(form, "smcp"))
        Assert.Equal({"sub five by fivesuperior;"}, RuleTexts(form, "sups"))
        ' fl has no glyph in the font, yet its rule comes from the L pair of f. The f_f_i rule
        ' comes from its name and sorts first.
        Assert.Equal({"sub f f i by f_f_i;", "sub f i by fi;", "sub f l by fl;"}, RuleTexts(form, "liga"))
        ' Only base-and-alternate pairs make classes, so liga, whose rules come from ligatures,
        ' has none.
        Assert.Equal({"smcp_original", "smcp_replacement", "sups_original", "sups_replacement"}, form.classList.Select(Function(c) c.Name))
        Assert.Equal({"a", "a.sc", "five", "fivesuperior"}, form.classList.Select(Function(c) c.Text))

        Assert.True(form.glyphList.Find(Function(g) g.Name = "a").HasAlternates)
        Dim superior As Glyph = form.glyphList.Find(Function(g) g.Name = "fivesuperior")
        ' The ending superior, not a suffix, ties fivesuperior to sups, and the ending is kept on
        ' the glyph.
        Assert.Equal({"superior", "sups"}, {superior.NameEnding, superior.FeatureTag})
        Dim ligature As Glyph = form.glyphList.Find(Function(g) g.Name = "fi")
        Assert.True(ligature.IsLigature)
        Assert.Equal("liga", ligature.FeatureTag)
        ' b.sc has no b in the file: it is an alternate, but no rule and no class take it.
        Assert.True(form.glyphList.Find(Function(g) g.Name = "b.sc").IsAlternate)
    End Sub

    <Fact>
    Public Sub FeaturesCodeHoldsTheClassLinesAndTheFeatureBlocks()
        Dim form As New MainForm()
        form.LoadFontMetrics(TestFont.WriteMetrics())
        ' Class lines come first, then a blank line, then only the feature blocks that have rules,
        ' in featureList order.
        Assert.Equal(String.Join(Environment.NewLine, {
            "@smcp_original = [a];",
            "@smcp_replacement = [a.sc];",
            "@sups_original = [five];",
            "@sups_replacement = [fivesuperior];",
            "",
            "feature liga {",
            "    sub f f i by f_f_i;",
            "    sub f i by fi;",
            "    sub f l by fl;",
            "} liga;",
            "feature smcp {",
            "    sub a by a.sc;",
            "} smcp;",
            "feature sups {",
            "    sub five by fivesuperior;",
            "} sups;",
            ""}), form.FeaturesCode())
    End Sub

End Class
