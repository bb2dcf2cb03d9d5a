''' <summary>
''' Holds the loaded glyphs, the derived glyph classes and a fixed set of OpenType features, and
''' turns them into feature file text. LoadFontMetrics parses each character metrics line through
''' ReadCharMetrics and sorts the glyphs. It then calls DeriveFeatures, which rebuilds the rules of
''' each feature and classList from the glyph names, and binds the grid again. FeaturesCode reads
''' classList and featureList to build the text that the Generate Features dialog shows.
''' </summary>
Public Class MainForm

    Public glyphList As New List(Of Glyph)
    Public classList As New List(Of GlyphClass)
    Public featureList As New List(Of Feature)

    Public Sub New()
        InitializeComponent()
        ' This order sets both the list box order and the block order in FeaturesCode. The tests
        ' show sups taking names ending in superior and smcp taking names such as a.sc.
        featureList.Add(New Feature("Standard Ligatures", "liga", "", "liga"))
        featureList.Add(New Feature("Discretionary Ligatures", "dlig", "", "dlig"))
        featureList.Add(New Feature("Small Capitals", "smcp", "small", "sc, smcp"))
        featureList.Add(New Feature("Capitals to Small Capitals", "c2sc", "", "c2sc"))
        featureList.Add(New Feature("Oldstyle Figures", "onum", "oldstyle", "onum, osf"))
        featureList.Add(New Feature("Lining Figures", "lnum", "", "lnum, lf"))
        featureList.Add(New Feature("Tabular Figures", "tnum", "", "tnum, tf"))
        featureList.Add(New Feature("Proportional Figures", "pnum", "", "pnum"))
        featureList.Add(New Feature("Superscript", "sups", "superior", "sups, sup"))
        featureList.Add(New Feature("Scientific Inferiors", "sinf", "inferior", "sinf, inf"))
        featureList.Add(New Feature("Swash", "swsh", "", "swsh"))
        featureList.Add(New Feature("Stylistic Alternates", "salt", "", "salt, alt"))
        For Each f As Feature In featureList
            FeaturesListBox.Items.Add(f.FeatureTag & " - " & f.Description)
        Next
        AutoCloseFeaturesToolStripMenuItem.Checked = My.Settings.AutoCloseFeatures
    End Sub

    Private Sub OpenFontMetricsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFontMetricsToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            LoadFontMetrics(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub GenerateFeaturesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateFeaturesToolStripMenuItem.Click
        Using features As New FeaturesForm(FeaturesCode())
            features.ShowDialog(Me)
        End Using
    End Sub

    Private Sub AutoCloseFeaturesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCloseFeaturesToolStripMenuItem.Click
        My.Settings.AutoCloseFeatures = AutoCloseFeaturesToolStripMenuItem.Checked
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        My.Forms.About.ShowDialog(Me)
    End Sub

    Private Sub FeaturesListBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FeaturesListBox.DoubleClick
        ' SelectedIndex is -1 when nothing is selected. Otherwise it is also the featureList
        ' index, because the constructor adds the items in featureList order.
        If FeaturesListBox.SelectedIndex >= 0 Then
            Using settings As New FeatureSettings(featureList(FeaturesListBox.SelectedIndex))
                settings.ShowDialog(Me)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' The feature file: a line for each class, a blank line, then each feature's block.
    ''' </summary>
    Public Function FeaturesCode() As String
        Dim code As New System.Text.StringBuilder()
        For Each cls As GlyphClass In classList
            code.AppendLine("@" & cls.Name & " = [" & cls.Text & "];")
        Next
        code.AppendLine()
        For Each f As Feature In featureList
            ' A feature with no rules gives empty text, so only features that have rules appear as
            ' blocks.
            code.Append(f.Text)
        Next
        Return code.ToString()
    End Function

    ''' <summary>
    ''' Reads the glyphs of an Adobe Font Metrics file into glyphList, then derives each feature's
    ''' rules and the feature classes from the glyph names.
    ''' </summary>
    Public Sub LoadFontMetrics(ByVal fileName As String)
        ' The grid is unbound while glyphList is cleared and refilled, then bound again at the end
        ' to the same List object so that it shows the new glyphs.
        GlyphsDataGridView.DataSource = Nothing
        glyphList.Clear()
        Dim inCharMetrics As Boolean = False
        ' Only lines between one starting with StartCharMetrics and one starting with
        ' EndCharMetrics are read. The match is case-sensitive and must be at the very start of
        ' the line.
        For Each line As String In System.IO.File.ReadAllLines(fileName)
            If line.StartsWith("StartCharMetrics") Then
                inCharMetrics = True
            ElseIf line.StartsWith("EndCharMetrics") Then
                inCharMetrics = False
            ElseIf inCharMetrics AndAlso line.Trim.Length > 0 Then
                glyphList.Add(ReadCharMetrics(line))
            End If
        Next
        glyphList.Sort()
        ' DeriveFeatures clears all rules and classes first, so a second file replaces the first
        ' file's results instead of adding to them.
        DeriveFeatures()
        GlyphsDataGridView.DataSource = glyphList
    End Sub

    ''' <summary>
    ''' Reads one character metrics line, such as "C 102 ; WX 333 ; N f ; B 20 0 383 683 ; L i fi ;".
    ''' </summary>
    Private Function ReadCharMetrics(ByVal line As String) As Glyph
        Dim characterCode As Integer
        Dim width As Integer
        Dim name As String = String.Empty
        Dim boundingBox As Integer() = Nothing
        Dim ligatures As New List(Of String)
        ' Fields are split on semicolons, then on spaces and tabs. Fields with fewer than two
        ' tokens, such as the text after the last semicolon, are skipped, and unknown keys are
        ' ignored. For "C 102 ; WX 333 ; N f ; B 20 0 383 683 ; L i fi ;" this gives code 102,
        ' width 333, name f, box {20, 0, 383, 683} and ligature "i fi".
        For Each field As String In line.Split(";"c)
            Dim values As String() = field.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If values.Length < 2 Then Continue For
            Select Case values(0)
                ' CInt throws on text that is not a number. A missing C, WX or N leaves 0, 0 or an
                ' empty name, and a missing B leaves the box Nothing.
                Case "C" : characterCode = CInt(values(1))
                Case "WX" : width = CInt(values(1))
                Case "N" : name = values(1)
                Case "B" : boundingBox = values.Skip(1).Select(Function(v) CInt(v)).ToArray()
                Case "L" : ligatures.Add(String.Join(" ", values.Skip(1)))
            End Select
        Next
        Dim glyph As New Glyph(name)
        glyph.CharacterCode = characterCode
        glyph.Width = width
        glyph.BoundingBox = boundingBox
        ' The pairs are joined with "; ", as in "i fi; l fl", so that DeriveFeatures can split
        ' them back on the semicolon.
        glyph.SuccessorLigature = String.Join("; ", ligatures)
        Return glyph
    End Function

    ''' <summary>
    ''' Derives each feature's rules and classes from the glyph names: a suffix (a.sc), an ending
    ''' (fivesuperior), an underscore ligature (f_f_i) or the ligatures of the metrics (L i fi).
    ''' </summary>
    Private Sub DeriveFeatures()
        For Each f As Feature In featureList
            f.Rules.Clear()
        Next
        classList.Clear()
        ' Ligature rules from underscores and from L pairs all go to liga, which the constructor
        ' adds.
        Dim liga As Feature = featureList.Find(Function(f) f.FeatureTag = "liga")

        For Each currentGlyph As Glyph In glyphList
            Dim baseName As String = currentGlyph.NameBase
            Dim glyphFeature As Feature = featureList.Find(Function(f) f.Suffixes.Contains(currentGlyph.NameSuffix))
            If glyphFeature Is Nothing Then
                For Each f As Feature In featureList
                    ' The name must be longer than the ending, and the first feature in list order
                    ' wins. For fivesuperior the ending superior is stripped, which leaves the
                    ' base name five.
                    Dim ending As String = f.Endings.Find(Function(x) currentGlyph.Name.EndsWith(x) AndAlso currentGlyph.Name.Length > x.Length)
                    If ending IsNot Nothing Then
                        glyphFeature = f
                        currentGlyph.NameEnding = ending
                        baseName = currentGlyph.Name.Substring(0, currentGlyph.Name.Length - ending.Length)
                        Exit For
                    End If
                Next
            End If

            If glyphFeature IsNot Nothing Then
                currentGlyph.IsAlternate = True
                currentGlyph.FeatureTag = glyphFeature.FeatureTag
                If baseName.Contains("_") Then
                    currentGlyph.IsLigature = True
                    glyphFeature.AddRule("sub", baseName.Replace("_", " "), currentGlyph.Name)
                Else
                    ' An alternate whose base glyph is not in the file, such as b.sc with no b,
                    ' stays marked as an alternate but gets no rule and no class.
                    Dim baseGlyph As Glyph = glyphList.Find(Function(g) g.Name = baseName)
                    If baseGlyph IsNot Nothing Then
                        baseGlyph.HasAlternates = True
                        glyphFeature.AddRule("sub", baseName, currentGlyph.Name)
                        ' The original and the replacement are added to their two classes in the
                        ' same step. This keeps the Nth glyph of tag_original paired with the Nth
                        ' glyph of tag_replacement.
                        FeatureClass(glyphFeature.FeatureTag & "_original", glyphFeature.FeatureTag).Glyphs.Add(baseGlyph)
                        FeatureClass(glyphFeature.FeatureTag & "_replacement", glyphFeature.FeatureTag).Glyphs.Add(currentGlyph)
                    End If
                End If
            ElseIf currentGlyph.NameSuffix = String.Empty AndAlso currentGlyph.Name.Contains("_") Then
                currentGlyph.IsLigature = True
                currentGlyph.FeatureTag = liga.FeatureTag
                liga.AddRule("sub", currentGlyph.Name.Replace("_", " "), currentGlyph.Name)
            End If

            ' Each L pair adds a liga rule whether or not the ligature glyph exists. For f, "i fi;
            ' l fl" gives "sub f i by fi" and "sub f l by fl".
            For Each pair As String In currentGlyph.SuccessorLigature.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim successorAndLigature As String() = pair.Trim.Split(" "c)
                liga.AddRule("sub", currentGlyph.Name & " " & successorAndLigature(0), successorAndLigature(1))
                Dim ligature As Glyph = glyphList.Find(Function(g) g.Name = successorAndLigature(1))
                If ligature IsNot Nothing Then
                    ligature.IsLigature = True
                    ligature.FeatureTag = liga.FeatureTag
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' The class of classList with this name, added the first time it is asked for.
    ''' </summary>
    Private Function FeatureClass(ByVal name As String, ByVal tag As String) As GlyphClass
        ' Classes are matched by exact name, so repeated calls with one name share one class, kept
        ' in the order it was first asked for.
        Dim cls As GlyphClass = classList.Find(Function(c) c.Name = name)
        If cls Is Nothing Then
            cls = New GlyphClass(name, tag)
            classList.Add(cls)
        End If
        Return cls
    End Function

End Class
