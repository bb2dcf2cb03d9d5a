''' <summary>
''' Where the Feature Settings rule builder takes a new rule's original and replacement from.
''' </summary>
Public Enum RuleBuilderModes
    Glyphs
    Classes
    Custom
End Enum
