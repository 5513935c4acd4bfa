''' <summary>
''' Structure définissant les Layers AutoCAD nécessaires au Module
''' </summary>
Public Structure AcLayer

    ''' <summary>
    ''' Nom du layer
    ''' </summary>
    Public Name As String
    ''' <summary>
    ''' Freeze
    ''' </summary>
    Public Freeze As Boolean
    ''' <summary>
    ''' Etat ON ou OFF du LAyer
    ''' </summary>
    Public LayerOn As Boolean
    ''' <summary>
    ''' Etat Locked ou UnLocked
    ''' </summary>
    Public Lock As Boolean
    ''' <summary>
    ''' Couleur Autocad dans la ColorTable
    ''' </summary>
    Public ACIColor As Short
    ''' <summary>
    ''' LineType
    ''' </summary>
    Public LineType As String
End Structure
