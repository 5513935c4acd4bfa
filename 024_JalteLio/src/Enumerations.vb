''' <summary>
''' Type de filtre pour les boutons radio
''' </summary>
Public Enum FilterFile
    AllRef = 0
    NoRef = 1
    AsRef = 2
End Enum

Public Enum TpRefresh
    TpTous = 0
    TpMateriel = 1
    TpType = 2
    TpTypeSymbole = 3
    TpListeSymbole = 4
End Enum
''' <summary>
''' Affichage plein écran ou dans une palette
''' </summary>
Public Enum ShowModes
    Normal = 0
    Flottant = 1
    ' Other spellings used by callers: 013 CRTE_Modeless, the window that is not floating, as the
    ' default of the callers' registry reads (0); CFInsertSym.TypeAndFilesGrids.vb desmodal (modeless), the window
    ' that hides after an insertion as Flottant does in the other handlers.
    CRTE_Modeless = Normal : desmodal = Flottant
End Enum
''' <summary>
''' Size of large icons = 32 * 32
''' Size of small icons (browser) = 16 * 16
''' </summary>
Public Enum IconSize
    Large = 0
    Small = 1
End Enum
''' <summary>
''' if Directory type of entry = folder icone
''' if file - test the extension to choose the type
''' </summary>
Public Enum FileSystemEntryType
    File = 0
    Directory = 1
End Enum
''' <summary>
''' None is 0, so an unassigned result reads as None, not Succes.
''' </summary>
Public Enum CtrlOptionsInsertResult
    None
    Succes
    ExError
    DataError
    NoData
    NoFiles
End Enum

''' <summary>
''' None has value 2; an unassigned variable defaults to 0, LayerName.
''' </summary>
Public Enum cTypeList
    LayerName
    AliasName
    None
End Enum
