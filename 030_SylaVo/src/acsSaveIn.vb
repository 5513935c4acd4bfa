''' <summary>
''' Where to save: a block or a file, with None when unset.
''' </summary>
Public Enum acsSaveIn
    None = 0
    Block = 1
    File = 2
End Enum
