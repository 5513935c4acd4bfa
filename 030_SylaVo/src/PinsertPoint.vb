''' <summary>
''' Nine insertion anchors: the centre, four corners and four edge midpoints.
''' </summary>
Public Enum PinsertPoint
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
