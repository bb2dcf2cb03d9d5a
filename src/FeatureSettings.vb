' Edits the rules of one Feature in a dialog. A rule can be built from glyph lists, class lists or
' free text boxes, or the feature's markup text can be edited directly. The constructor snapshots
' the feature's rule list so Cancel can put it back, and Load fills the markup box and the glyph
' and class pickers from MainForm's lists. Add Rule appends to SelectedFeature.Rules and reloads
' the markup box from SelectedFeature.Text. OK re-parses the markup box into rules when its text
' differs from the feature's text.
Imports System.Text.RegularExpressions

Public Class FeatureSettings

    Public SelectedFeature As Feature

    ''' <summary>
    ''' Holds the feature's rules as they were when the constructor ran; Cancel restores this list,
    ''' dropping any rules added with Add Rule.
    ''' </summary>
    Private OriginalRules As New List(Of Rule)
    ''' <summary>
    ''' Tracks which of the three builder control pairs is showing; AddNewRule reads it to decide
    ''' where the original and replacement come from.
    ''' </summary>
    Private RuleBuilderMode As RuleBuilderModes = RuleBuilderModes.Glyphs
    ''' <summary>
    ''' Any TextChanged sets this, including the assignment in RefreshFeatureMarkup, so it is
    ''' already true after Load even without typing; ParseMarkup therefore also compares the text
    ''' itself.
    ''' </summary>
    Private FeatureMarkupChanged As Boolean = False

    Private Sub FeatureSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = SelectedFeature.FeatureTag & " " & SelectedFeature.Description
        RefreshFeatureMarkup()
        PopulateGlyphLists()
        PopulateClassLists()

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Parsing must run before Close because FormClosing empties TextBox1.
        ParseMarkup()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Restores the list's contents to the constructor's snapshot.
        SelectedFeature.Rules.Clear()
        SelectedFeature.Rules.AddRange(OriginalRules)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FeatureSettings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        TextBox1.Text = String.Empty
        ' Emptying the glyph list boxes lets Load refill them without duplicates if this instance
        ' is shown again.
        OriginalListBox.Items.Clear()
        ReplacementListBox.Items.Clear()
    End Sub

    Private Sub AddRuleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddRuleButton.Click
        AddNewRule()
        RefreshFeatureMarkup()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the button losing the check and the one gaining it;
    ''' RefreshRuleBuilder reads the current Checked states, so both calls end in the same layout.
    ''' </summary>
    Private Sub RuleBuilderRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GlyphListsRadioButton.CheckedChanged, ClassListsRadioButton.CheckedChanged, TextBoxesRadioButton.CheckedChanged
        RefreshRuleBuilder()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        FeatureMarkupChanged = True
    End Sub

    Public Sub New(ByVal f As Feature)
        Me.InitializeComponent()
        SelectedFeature = f
        OriginalRules.AddRange(SelectedFeature.Rules)
        ' Runs before Load so the builder controls match the radio buttons' initial state when the
        ' form first shows.
        RefreshRuleBuilder()
    End Sub

    Private Sub RefreshRuleBuilder()
        ' All three modes put their pair at these same two points, so visibility alone decides
        ' which pair the user sees; if no radio button is checked, nothing changes.
        Dim originalLocation As New Point(9, 32)
        Dim replacementLocation As New Point(158, 32)

        If GlyphListsRadioButton.Checked Then
            RuleBuilderMode = RuleBuilderModes.Glyphs
            OriginalListBox.Location = originalLocation
            ReplacementListBox.Location = replacementLocation

            OriginalListBox.Visible = True
            ReplacementListBox.Visible = True
            OriginalClassesComboBox.Visible = False
            ReplacementClassesComboBox.Visible = False
            OriginalTextBox.Visible = False
            ReplacementTextBox.Visible = False


        ElseIf ClassListsRadioButton.Checked Then
            RuleBuilderMode = RuleBuilderModes.Classes
            OriginalListBox.Visible = False
            ReplacementListBox.Visible = False
            OriginalClassesComboBox.Location = originalLocation
            ReplacementClassesComboBox.Location = replacementLocation
            OriginalClassesComboBox.Visible = True
            ReplacementClassesComboBox.Visible = True
            OriginalTextBox.Visible = False
            ReplacementTextBox.Visible = False

        ElseIf TextBoxesRadioButton.Checked Then
            RuleBuilderMode = RuleBuilderModes.Custom
            OriginalListBox.Visible = False
            ReplacementListBox.Visible = False
            OriginalClassesComboBox.Visible = False
            ReplacementClassesComboBox.Visible = False
            OriginalTextBox.Location = originalLocation
            ReplacementTextBox.Location = replacementLocation
            OriginalTextBox.Visible = True
            ReplacementTextBox.Visible = True

        End If

    End Sub

    Private Sub RefreshFeatureMarkup()
        TextBox1.Text = SelectedFeature.Text
    End Sub

    Private Sub PopulateGlyphLists()
        ' With an empty glyph list nothing is added and Sorted keeps its designer value.
        If My.Forms.MainForm.glyphList.Count > 0 Then
            For Each currentGlyph As Glyph In My.Forms.MainForm.glyphList
                OriginalListBox.Items.Add(currentGlyph.Name)
                ReplacementListBox.Items.Add(currentGlyph.Name)
            Next
            OriginalListBox.Sorted = True
            ReplacementListBox.Sorted = True
        End If
    End Sub

    Private Sub PopulateClassLists()
        If My.Forms.MainForm.classList.Count > 0 Then
            For Each cls As GlyphClass In My.Forms.MainForm.classList
                OriginalClassesComboBox.Items.Add(cls.Name)
                ReplacementClassesComboBox.Items.Add(cls.Name)
            Next
            OriginalClassesComboBox.Sorted = True
            ReplacementClassesComboBox.Sorted = True
        End If
    End Sub

    Private Sub AddNewRule()
        ' Every rule built here is a "sub" rule with sort order 0.
        Dim tagName As String = "sub"
        Dim original As String = String.Empty
        Dim replacement As String = String.Empty
        Dim sortOrder As Integer = 0

        Select Case RuleBuilderMode
            Case RuleBuilderModes.Glyphs
                ' Each checked name is followed by a space, so checking a and b gives "a b ", and
                ' that trailing space is kept.
                For Each s As String In OriginalListBox.CheckedItems
                    original &= s & " "
                Next
                For Each s As String In ReplacementListBox.CheckedItems
                    replacement &= s & " "
                Next
                ' Turns each run of two spaces into one in a single pass, e.g. "a  b" becomes "a
                ' b".
                original = original.Replace("  ", " ")
                replacement = replacement.Replace("  ", " ")
            Case RuleBuilderModes.Classes
                ' Both combo boxes need a selection; otherwise original stays empty and no rule is
                ' added. A class named caps gives "@caps".
                If OriginalClassesComboBox.SelectedItem IsNot Nothing AndAlso ReplacementClassesComboBox.SelectedItem IsNot Nothing Then
                    original = String.Format("@{0}", OriginalClassesComboBox.SelectedItem.ToString)
                    replacement = String.Format("@{0}", ReplacementClassesComboBox.SelectedItem.ToString)
                End If
            Case RuleBuilderModes.Custom
                original = OriginalTextBox.Text
                replacement = ReplacementTextBox.Text
        End Select

        ' A rule needs a non-empty original; an empty replacement is allowed.
        If Not String.IsNullOrEmpty(original) Then
            Dim newRule As New Rule(tagName, original, replacement, sortOrder)
            SelectedFeature.Rules.Add(newRule)
        End If
    End Sub

    Private Sub ParseMarkup()
        If FeatureMarkupChanged Then
            ' If the text is unchanged apart from surrounding whitespace, the existing rules are
            ' kept and nothing is re-parsed.
            If TextBox1.Text.Trim.Equals(SelectedFeature.Text.Trim) Then
                Exit Sub
            Else
                'Clear rules and re-parse the markup.
                SelectedFeature.Rules.Clear()

                ' The first and last lines are skipped. With five lines, indices 1 to 3 are
                ' parsed; with fewer than three lines none are, which leaves the rule list empty.
                Dim startingLine As Integer = 1
                Dim endingLine As Integer = TextBox1.Lines.Count - 2
                For lineNum As Integer = startingLine To endingLine
                    Dim lineRegex As Regex
                    Dim line As String = TextBox1.Lines(lineNum).Trim
                    ' Lines containing " by " use a three-group pattern and the rest use two; a
                    ' trimmed line that does not end in ";" matches neither and is dropped.
                    If line.Contains(" by ") Then
                        lineRegex = New Regex("^(\w*\s)(.*)\sby\s(.*);$")
                    Else
                        lineRegex = New Regex("^(\w*\s)(.*);$")
                    End If

                    Dim matches As MatchCollection = lineRegex.Matches(line)
                    If matches.Count > 0 Then
                        If matches(0).Groups.Count > 0 Then
                            ' Group 1 keeps the whitespace after the tag, so "sub a b by c;" gives
                            ' tag "sub ", original "a b" and replacement "c". With the two-group
                            ' pattern Groups(3) does not exist and its Value is an empty string.
                            Dim tagName As String = matches(0).Groups(1).Value
                            Dim original As String = matches(0).Groups(2).Value
                            Dim replacement As String = matches(0).Groups(3).Value
                            ' Uses the three-argument constructor, whereas AddNewRule also passes
                            ' a sort order.
                            Dim newRule As New Rule(tagName, original, replacement)
                            SelectedFeature.Rules.Add(newRule)

                        End If

                    End If

                Next

            End If

        End If

    End Sub

End Class
