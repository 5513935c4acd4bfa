Namespace SSAcChSol
    ''' <summary>
    ''' Type of UserInputs in Command BW
    ''' </summary>
    Public Enum BwCmdUserInput
        ''' <summary>
        ''' Expect UserInpur as a Point
        ''' </summary>
        Point
        ''' <summary>
        ''' User input for Setting the BW style Symbol 
        ''' </summary>
        Style
    End Enum
End Namespace
