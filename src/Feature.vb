Imports System.Text

''' <summary>
''' Represents a OpenType Feature
''' </summary>
Public Class Feature
    Private _description As String
    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
        End Set
    End Property

    Private _featureTag As String
    ''' <summary>
    ''' Seemingly random 4-letter combination that represents a feature. 
    ''' A complete list of these can be found at
    ''' https://www.microsoft.com/typography/otspec/featuretags.htm
    ''' </summary>
    Public Property FeatureTag() As String
        Get
            Return _featureTag
        End Get
        Set(ByVal value As String)
            _featureTag = value
        End Set
    End Property

    Private _rules As New List(Of Rule)
    Private _endings As New List(Of String)
    Private _suffixes As New List(Of String)

    ''' <summary>
    ''' This returns the live list, so changes made by callers alter this feature directly.
    ''' </summary>
    Public ReadOnly Property Endings() As List(Of String)
        Get
            Return _endings
        End Get
    End Property

    Public ReadOnly Property Suffixes() As List(Of String)
        Get
            Return _suffixes
        End Get
    End Property


    ''' <summary>
    ''' Collection of rules that pertain to this feature
    ''' </summary>
    ''' <remarks>The Rules collection should only be updated via the AddRule method which will properly sort the rules.</remarks>
    Public ReadOnly Property Rules() As List(Of Rule)
        Get
            Return _rules
        End Get
    End Property

    ''' <summary>
    ''' The text of the feature and it's rules
    ''' </summary>
    Public ReadOnly Property Text() As String
        Get
            Dim output As New StringBuilder()
            output.AppendLine("feature " & _featureTag & " {")
            If _rules.Count > 0 Then
                For Each currentRule As Rule In _rules
                    output.AppendLine(currentRule.Text)
                Next
            Else
                ' A feature with no rules gives an empty string rather than an empty feature
                ' block.
                Return String.Empty
            End If
            output.AppendLine("} " & FeatureTag & ";")

            Return output.ToString()
        End Get

    End Property

    ''' <summary>
    ''' Creates a new instance of the Feature class 
    ''' </summary>
    Public Sub New(ByVal description As String, ByVal tag As String, Optional ByVal endings As String = "", Optional ByVal suffixes As String = "")
        _featureTag = tag
        _description = description
        ' Null or empty input leaves the list empty. Otherwise each comma-separated entry is
        ' trimmed, so "a, b" gives "a" and "b", and "a,,b" keeps an empty middle entry.
        If (Not String.IsNullOrEmpty(endings)) Then
            For Each szEnding As String In endings.Split(","c)
                _endings.Add(szEnding.Trim())
            Next
        End If

        If (Not String.IsNullOrEmpty(suffixes)) Then
            For Each szSuffix As String In suffixes.Split(","c)
                _suffixes.Add(szSuffix.Trim())
            Next
        End If

    End Sub
    ''' <summary>
    ''' Creates and adds a new Rule. 
    '''The sortOrder argument allows rules to be added out of order but sorted on insert rather than manually making a call to .Sort on the _rules list afterwards.
    ''' </summary>
    ''' <param name="tag">sub, ignore, ect..</param>
    ''' <param name="original">Original glyph definition</param>
    ''' <param name="replacement">Replacement glyph definition</param>
    ''' <param name="sortOrder">Sort the rule in relation to other rules</param>
    ''' <remarks>The AddRule is the only method that should update the _rule collection to ensure proper sorting of rules. </remarks>
    Public Sub AddRule(ByVal tag As String, ByVal original As String, ByVal replacement As String, Optional ByVal sortOrder As Integer = 0)

        ' Empty arguments get defaults, so a rule is never built from a blank tag or a blank glyph
        ' set.
        If String.IsNullOrEmpty(tag) Then
            tag = "sub"
        End If

        If String.IsNullOrEmpty(original) Then
            original = "[]"
        End If

        If String.IsNullOrEmpty(replacement) Then
            replacement = "[]"
        End If

        ' Zero puts the rule after the existing ones. Count is read before the add, so with 3
        ' rules the new one gets 4.
        If (sortOrder = 0) Then
            sortOrder = Me.Rules.Count + 1
        End If

        Dim newRule As New Rule(tag, original, replacement, sortOrder)
        Rules.Add(newRule)

        ' Only the new rule's original decides which sort runs, and either sort reorders every
        ' rule already in the list.
        If (original.Contains("@")) Then
            Rules.Sort()
        Else
            SortRulesByLength()
        End If


    End Sub


    ''' <summary>
    ''' Sorts the rules by length. Relationships using @ short names have to be sorted by sortOrder. 
    '''So we have to check for the @ symbol and sorty by character length for all the others or else the live preview 
    '''doesn't work and other unintended issues come up.
    ''' </summary>
    Public Sub SortRulesByLength()
        ' We need the longest rules first, unless they are using the @ relationship names, so we need to reverse it
        Dim sortedRules As List(Of Rule) = Rules.OrderBy(Function(x) x.Text.Length()).Reverse().ToList()
        ' OrderBy is stable, so after Reverse, rules with equal text length sit in reverse
        ' insertion order. Lengths 10, 25, 10 become 25, the second 10, then the first 10.
        Rules.Clear()
        Rules.AddRange(sortedRules)
    End Sub

End Class
