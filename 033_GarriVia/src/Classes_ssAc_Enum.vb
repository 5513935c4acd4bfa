' Public enumerations with explicit integer values, so each member keeps a fixed number wherever
' it is stored or compared as an integer.
#Region "needed for CuLySelDlg"
Public Enum clType
    LayerName = 0
    AliasName = 1
End Enum
Public Enum LySelType
    AllModel = 0
    CurModel = 1
    SelLayers = 2
End Enum
Public Enum ButtonFlag
    btNone = 0
    btFind = 1
    btMap = 2
    btMaj = 3
    btFindStop = 4
End Enum
Public Enum LycDlgMode
    NewModel = 0
    EditModel = 1
    DuplicateModel = 2
End Enum

Public Enum TypeBlock
    File = 0
    Block = 1
    DynamicBlock = 2
End Enum
Public Enum rTypeLine
    Ligne = 0
    Polyline = 1
End Enum

''' <summary>
''' Order runs centre first, then the bottom row left to right (1–3), the top row (4–6), and finally
''' middle left and right (7, 8).
''' </summary>
Public Enum rInsertPoint
    PtCentre = 0
    PtBasGauche = 1
    PtMilieuBas = 2
    PtBasDroite = 3
    PtHautGauche = 4
    PtMilieuHaut = 5
    PtHautDroite = 6
    PtMillieuGauche = 7
    PtMillieuDroite = 8
End Enum

Public Enum PrfType
    Neutre = 0
    EU = 1
    EP = 2
    EG = 3
    CH = 4
    VE = 5
End Enum

Public Enum rBtnResult
    None = 0
    PickLongueur = 1
    PickLargueur = 2
    PickFenêtre = 3
    PickPointBase = 4
End Enum
#End Region
