''' <summary>
''' Checks how Feature.AddRule orders rules and the block that Feature.Text builds, with no form or
''' font.
''' </summary>
Public Class FeatureTests

    <Fact>
    Public Sub AddRulePutsLongerPlainRulesFirstAndSortsClassRulesBySortOrder()
        Dim liga As New Feature("Standard Ligatures", "liga")
        liga.AddRule("sub", "f i", "fi")
        liga.AddRule("sub", "f f i", "f_f_i")
        ' f f i comes out ahead of f i although it was added second, so longer plain originals go
        ' first.
        Assert.Equal({"    sub f f i by f_f_i;", "    sub f i by fi;"}, liga.Rules.Select(Function(r) r.Text))

        Dim smcp As New Feature("Small Capitals", "smcp")
        smcp.AddRule("sub", "@smcp_original", "@smcp_replacement", 2)
        smcp.AddRule("sub", "@c2sc_original", "@c2sc_replacement", 1)
        ' Class rules follow the sort order passed in, 1 before 2, not the order they were added.
        Assert.Equal({"    sub @c2sc_original by @c2sc_replacement;", "    sub @smcp_original by @smcp_replacement;"}, smcp.Rules.Select(Function(r) r.Text))
    End Sub

    <Fact>
    Public Sub TextIsEmptyWithoutRulesAndAFeatureBlockWithThem()
        Dim smcp As New Feature("Small Capitals", "smcp", "small", "sc, smcp")
        Assert.Equal(String.Empty, smcp.Text)

        ' The stray spaces around the tag, the original and the replacement are trimmed in the
        ' text.
        smcp.AddRule("sub ", "a ", " a.sc")
        Assert.Equal("feature smcp {" & Environment.NewLine & "    sub a by a.sc;" & Environment.NewLine & "} smcp;" & Environment.NewLine, smcp.Text)
    End Sub

End Class
