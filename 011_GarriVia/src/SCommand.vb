' Declares the program's shared enumerations. None of them sets explicit values, so each member is
' numbered from zero in declaration order. Reordering or inserting members therefore changes any
' stored or compared numeric values.
Imports Autodesk.AutoCAD.DatabaseServices
Public Enum ButtonFlag
    btNone
    btFind
    btMap
    btMaj
    btFindStop
End Enum

Public Enum TypeBlock
    File
    Block
    DynamicBlock
End Enum

Public Enum PrfType
    Neutre
    EU
    EP
    EG
    CH
    VE
End Enum

Public Enum LycDlgMode
    NewModel
    EditModel
    DuplicateModel
End Enum

Public Enum LySelType
    AllModel
    CurModel
    SelLayers
End Enum

Public Enum rTypeLine
    Ligne
    Polyline
End Enum

Public Enum rInsertPoint
    PtCentre
    PtBasGauche
    PtMilieuBas
    PtBasDroite
    PtHautGauche
    PtMilieuHaut
    PtHautDroite
    PtMillieuGauche
    PtMillieuDroite
End Enum

Public Enum rBtnResult
    None
    PickLongueur
    PickLargueur
    PickFenêtre
    PickPointBase
End Enum

Public Enum clType
    LayerName
    AliasName
End Enum
