' The results and states of the updater's steps, which the first commit lacks.

''' <summary>What a step of the update search or download ended with.</summary>
Public Enum FtpClientResult
    FtpClientOk
    FtpClientClosed
    FtpClientAutocadVersion
    FtpClientAutocadInUse
    FtpClientNotConnection
    FtpClientNotDatas
    FtpClientIdentERROR
    FtpClientNoUpToDate
    FtpClientNotMajAviable
    FtpClientNotFtpFolder
    FtpClientNotFtpFileSetup
    FtpClientNotSetupFile
    FtpClientDwnUpdate
    FtpClientDwnNoUpdate
    FtpClientDwnNotVersionError
    FtpClientDwnNotXmlFile
    FtpClientDwnNotXmlDataFile
    FtpClientDwnNotSetupFile
    FtpClientDwnCanceled
    FtpClientDownOk
    FtpClientInstallOk
End Enum

''' <summary>How the window goes on after a result: it stays (Exit), reports an error, or was cancelled.</summary>
Public Enum FtpProcessStatus
    [Exit]
    ErrorExit
    Cancel
End Enum

''' <summary>The user's answer when the installed version is already the latest.</summary>
Public Enum UpdateProcess
    None
    Cancel
    UpdateCurrentVersion
End Enum

Public Enum sTypeSetup
    No
End Enum
