Public Class MainForm

    Public glyphList As New List(Of Glyph)
    Public classList As New List(Of GlyphClass)

End Class
