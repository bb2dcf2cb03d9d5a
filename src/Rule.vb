''' <summary>
''' One rule of a feature, such as "sub a by a.sc;"
''' </summary>
Public Class Rule
    Implements IComparable

    Private _tag As String
    Private _original As String
    Private _replacement As String
    Private _sortOrder As Integer

    ''' <summary>
    ''' The rule's line in the feature block, with no "by" part when there is no replacement. Each
    ''' part is trimmed, so a rule read back from this text gives the same text.
    ''' </summary>
    Public ReadOnly Property Text() As String
        Get
            If _replacement.Trim.Length = 0 Then Return String.Format("    {0} {1};", _tag.Trim, _original.Trim)
            Return String.Format("    {0} {1} by {2};", _tag.Trim, _original.Trim, _replacement.Trim)
        End Get
    End Property

    ''' <summary>
    ''' Rules compare by sort order.
    ''' </summary>
    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        Return Me._sortOrder.CompareTo(CType(obj, Rule)._sortOrder)
    End Function

    Sub New(ByVal tag As String, ByVal original As String, ByVal replacement As String, Optional ByVal sortOrder As Integer = 0)
        Me._tag = tag
        Me._original = original
        Me._replacement = replacement
        Me._sortOrder = sortOrder
    End Sub
End Class
