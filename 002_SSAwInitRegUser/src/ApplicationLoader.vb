''' <summary>
''' LOADCTRLS values written for the loader key of each CAD version: 2 loads the add-in at start-up
''' (the value GetInitLoadControl writes), 16 tells the CAD program not to load it.
''' </summary>
Public Enum ApplicationLoader As Integer
    Activate = 2
    Unactivate = 16
End Enum
