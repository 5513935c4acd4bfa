''' <summary>
''' Defines three enums: icon-size flag values, drive-type codes with no member valued 1, and icon
''' names numbered consecutively from zero.
''' </summary>
Public Enum IconSize
    SHGFI_LARGEICON = &H0&
    SHGFI_SMALLICON = &H1&
End Enum
Public Enum DriveType
    Unknown = 0
    Removable = 2
    Fixed = 3
    Remote = 4
    CDRom = 5
End Enum
Public Enum IconName
    CDRom
    Desktop
    FolderLarge
    FolderMedium
    FolderOpenSmall
    FolderSmall
    LocalDisc
    MyComputer
    MyDocuments
    NetworkDrive
    RemovableDrive
    Refresh32
End Enum
