''' <summary>
''' Gathers glyphs under a class name and an optional feature tag. Callers add members through
''' Glyphs, and Text joins their full names with single spaces.
''' </summary>
Public Class GlyphClass
    Private _name As String
    Private _glyphs As New List(Of Glyph)
    Private _featureTag As String

    Public Property Name() As String
        Get
            Return Me._name
        End Get
        Set(ByVal value As String)
            Me._name = value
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


    Public ReadOnly Property Glyphs() As List(Of Glyph)
        Get
            ' Returns the owned list itself, so callers add or remove members directly.
            Return Me._glyphs
        End Get
    End Property

    Public ReadOnly Property Text() As String
        Get
            ' Glyphs "a" and "a.sc" give "a a.sc". The trailing space is trimmed, and an empty
            ' list gives an empty string.
            Dim glyphString As String = String.Empty
            For Each glyph As Glyph In _glyphs
                glyphString &= glyph.Name & " "
            Next
            Return glyphString.Trim
        End Get
    End Property

    ''' <summary>
    ''' FeatureTag stays Nothing with this constructor.
    ''' </summary>
    Sub New(ByVal name As String)
        Me._name = name
    End Sub

    Sub New(ByVal name As String, ByVal tag As String)
        Me._name = name
        Me._featureTag = tag
    End Sub
End Class
