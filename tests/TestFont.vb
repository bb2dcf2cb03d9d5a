''' <summary>
''' Writes a small Adobe Font Metrics file for the tests.
''' </summary>
Public Module TestFont

    ''' <summary>
    ''' Writes the file to a new temporary path and returns that path for LoadFontMetrics.
    ''' </summary>
    Public Function WriteMetrics() As String
        Dim fileName As String = System.IO.Path.GetTempFileName()
        ' f carries two L pairs while fl is absent, and b.sc has no b. a.sc, fivesuperior and
        ' f_f_i each test one way DeriveFeatures finds a rule: suffix, ending and underscore.
        System.IO.File.WriteAllLines(fileName, {
            "StartFontMetrics 2.0",
            "FontName TestFont",
            "StartCharMetrics 9",
            "C 102 ; WX 333 ; N f ; B 20 0 383 683 ; L i fi ; L l fl ;",
            "C 97 ; WX 500 ; N a ; B 10 -5 480 450 ;",
            "C -1 ; WX 400 ; N a.sc ; B 10 0 390 400 ;",
            "C -1 ; WX 400 ; N b.sc ; B 10 0 390 400 ;",
            "C 53 ; WX 500 ; N five ; B 30 -10 470 680 ;",
            "C -1 ; WX 300 ; N fivesuperior ; B 20 300 280 680 ;",
            "C -1 ; WX 800 ; N f_f_i ; B 20 0 780 683 ;",
            "C -1 ; WX 550 ; N fi ; B 20 0 530 683 ;",
            "C 105 ; WX 278 ; N i ; B 40 0 240 683 ;",
            "EndCharMetrics",
            "EndFontMetrics"})
        Return fileName
    End Function

End Module
