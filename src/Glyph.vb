''' <summary>
''' Holds one glyph's code, width, name, bounding box, ligature and alternate flags and feature tag.
''' The name splits at its first dot into a base and a suffix. Glyphs sort by that base through
''' IComparable. NameSuffix is filled only by the string constructor or its own setter, so assigning
''' Name later leaves the suffix as it was.
''' </summary>
Public Class Glyph
    Implements IComparable

    Private _characterCode As Integer
    Private _width As Integer
    Private _name As String = String.Empty
    Private _nameSuffix As String = String.Empty
    ''' <summary>
    ''' Stays Nothing until assigned. The property hands back this same array, so changes a caller
    ''' makes to its elements change the glyph.
    ''' </summary>
    Private _boundingBox As Integer()
    Private _successorLigature As String = String.Empty
    Private _hasAlternates As Boolean
    Private _isAlternate As Boolean
    Private _isLigature As Boolean
    Private _nameEnding As String = String.Empty
    Private _featureTag As String = String.Empty

#Region "Getters and Setters"
    Public Property BoundingBox() As Integer()
        Get
            Return Me._boundingBox
        End Get
        Set(ByVal value As Integer())
            Me._boundingBox = value
        End Set
    End Property

    Public Property CharacterCode() As Integer
        Get
            Return Me._characterCode
        End Get
        Set(ByVal value As Integer)
            Me._characterCode = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me._name
        End Get
        Set(ByVal value As String)
            Me._name = value
        End Set
    End Property

    Public ReadOnly Property NameBase() As String
        Get
            ' A dot at index 0 or no dot returns the whole name, so "a.sc" gives "a" while
            ' ".notdef" stays ".notdef".
            If Me._name.IndexOf(".") > 0 Then
                Return Me._name.Substring(0, Me._name.IndexOf("."))
            Else : Return Me._name
            End If
        End Get
    End Property

    Public Property NameSuffix() As String
        Get
            Return Me._nameSuffix
        End Get
        Set(ByVal value As String)
            Me._nameSuffix = value
        End Set
    End Property

    Public Property NameEnding() As String
        Get
            Return Me._nameEnding
        End Get
        Set(ByVal value As String)
            Me._nameEnding = value
        End Set
    End Property

    Public Property FeatureTag() As String
        Get
            Return Me._featureTag
        End Get
        Set(ByVal value As String)
            Me._featureTag = value
        End Set
    End Property

    Public Property SuccessorLigature() As String
        Get
            Return Me._successorLigature
        End Get
        Set(ByVal value As String)
            Me._successorLigature = value
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return Me._width
        End Get
        Set(ByVal value As Integer)
            Me._width = value
        End Set
    End Property

    Public Property HasAlternates() As Boolean
        Get
            Return Me._hasAlternates
        End Get
        Set(ByVal value As Boolean)
            Me._hasAlternates = value
        End Set
    End Property

    Public Property IsAlternate() As Boolean
        Get
            Return Me._isAlternate
        End Get
        Set(ByVal value As Boolean)
            Me._isAlternate = value
        End Set
    End Property

    Public Property IsLigature() As Boolean
        Get
            Return Me._isLigature
        End Get
        Set(ByVal value As Boolean)
            Me._isLigature = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Only base names are compared, so "a" and "a.sc" count as equal and suffixes have no effect
    ''' on order.
    ''' </summary>
    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        If TypeOf obj Is Glyph Then
            Dim otherGlyph As Glyph = CType(obj, Glyph)
            Return (Me.NameBase.CompareTo(otherGlyph.NameBase))
        End If
        ' Any other argument, Nothing included, fails the TypeOf test and ends here.
        Throw New ArgumentException("object is not a Glyph")
    End Function

    ''' <summary>
    ''' Leaves the string fields empty and the bounding box Nothing.
    ''' </summary>
    Sub New()

    End Sub

    Sub New(ByVal name As String)
        Me._name = name
        ' The suffix is everything after the first dot, so "a.sc.alt" gives "sc.alt". A leading
        ' dot or no dot leaves it empty. A Nothing name throws here.
        If name.IndexOf(".") > 0 Then
            Me._nameSuffix = name.Substring(name.IndexOf(".") + 1)
        End If
    End Sub
End Class
