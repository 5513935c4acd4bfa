''' <summary>
''' Client view choices: None is -1 and the others count up from 0.
''' </summary>
Public Enum SelectViewClient
    None = -1
    Détail
    Détail_Contact
    Détail_Affaire
    Détail_Contact_Affaire
    Contact
    Affaire

End Enum
