' Groups the settings of a file upgrade run: source and target paths, backup, overwrite and
' subfolder flags, purge and delete switches, entity modification switches and a block unit. Each
' property reads or writes its own private field, with no validation, events or links between
' properties. Values stay at their defaults (Nothing for paths, False for flags) until assigned,
' and callers decide how the flags combine.
Imports BelnoTia.CFUpgrader

Public Class OptionsUpgrade

    ' Etape1
    Private m_PathSourceFiles As String
    Private m_PathCibleFiles As String
    ''' <summary>
    ''' Only stored here; nothing in this class copies PathSourceFiles into PathCibleFiles when this
    ''' is True, so readers must apply that themselves.
    ''' </summary>
    Private m_CibleEqualSource As Boolean

    ' Etape2
    Private m_BackupFile As Boolean
    ''' <summary>
    ''' Kept independently of m_BackupFile; both can be True at once, and this class does not rank
    ''' one over the other.
    ''' </summary>
    Private m_OverrideFile As Boolean

    Private m_IncludeSubFolder As Boolean

    ' Etape3
    Private m_OptPurgeAll As Boolean
    Private m_PurgeLayers As Boolean
    Private m_PurgeBlocks As Boolean
    Private m_DeleteLayouts As Boolean
    Private m_OptEntity As Boolean
    Private m_OptRefBlocks As Boolean
    Private m_OptPolylignes As Boolean
    Private m_OptLineWidth As Boolean
    Private m_OptBlockUnit As Boolean
    ''' <summary>
    ''' Holds a value of the imported BlockUnits enum, starting at that enum's zero value, and is
    ''' kept whatever ModBlockUnit says.
    ''' </summary>
    Private m_BlockUnit As BlockUnits

#Region "Propriétés"
    ''' <summary>
    ''' Backed by m_OptPurgeAll; setting it leaves PurgeLayers and PurgeBlocks untouched, so the
    ''' finer flags keep their own values.
    ''' </summary>
    Public Property PurgeAll() As Boolean
        Get
            Return Me.m_OptPurgeAll
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptPurgeAll = Value
        End Set
    End Property

    Public Property PurgeLayers() As Boolean
        Get
            Return Me.m_PurgeLayers
        End Get
        Set(ByVal Value As Boolean)
            Me.m_PurgeLayers = Value
        End Set
    End Property

    Public Property PurgeBlocks() As Boolean
        Get
            Return Me.m_PurgeBlocks
        End Get
        Set(ByVal Value As Boolean)
            Me.m_PurgeBlocks = Value
        End Set
    End Property

    Public Property DeleteLayouts() As Boolean
        Get
            Return Me.m_DeleteLayouts
        End Get
        Set(ByVal Value As Boolean)
            Me.m_DeleteLayouts = Value
        End Set
    End Property

    ''' <summary>
    ''' The Mod properties map onto the m_Opt fields, for example ModEntity onto m_OptEntity, so a
    ''' search by property name will not find the field.
    ''' </summary>
    Public Property ModEntity() As Boolean
        Get
            Return Me.m_OptEntity
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptEntity = Value
        End Set
    End Property

    Public Property ModRefBlocks() As Boolean
        Get
            Return Me.m_OptRefBlocks
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptRefBlocks = Value
        End Set
    End Property

    Public Property ModPolylignes() As Boolean
        Get
            Return Me.m_OptPolylignes
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptPolylignes = Value
        End Set
    End Property

    Public Property ModLineWidth() As Boolean
        Get
            Return Me.m_OptLineWidth
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptLineWidth = Value
        End Set
    End Property

    Public Property BackupFile() As Boolean
        Get
            Return Me.m_BackupFile
        End Get
        Set(ByVal Value As Boolean)
            Me.m_BackupFile = Value
        End Set
    End Property

    Public Property OverrideFile() As Boolean
        Get
            Return Me.m_OverrideFile
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OverrideFile = Value
        End Set
    End Property

    Public Property IncludeSubFolder() As Boolean
        Get
            Return Me.m_IncludeSubFolder
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IncludeSubFolder = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing until assigned; the setter stores the string as given, with no trimming,
    ''' existence check or path normalization.
    ''' </summary>
    Public Property PathSourceFiles() As String
        Get
            Return Me.m_PathSourceFiles
        End Get
        Set(ByVal Value As String)
            Me.m_PathSourceFiles = Value
        End Set
    End Property

    Public Property PathCibleFiles() As String
        Get
            Return Me.m_PathCibleFiles
        End Get
        Set(ByVal Value As String)
            Me.m_PathCibleFiles = Value
        End Set
    End Property

    Public Property CibleEqualSource() As Boolean
        Get
            Return Me.m_CibleEqualSource
        End Get
        Set(ByVal Value As Boolean)
            Me.m_CibleEqualSource = Value
        End Set
    End Property

    Public Property ModBlockUnit() As Boolean
        Get
            Return Me.m_OptBlockUnit
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptBlockUnit = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting a unit does not switch ModBlockUnit on; the two properties must be set separately.
    ''' </summary>
    Public Property BlockUnit() As BlockUnits
        Get
            Return Me.m_BlockUnit
        End Get
        Set(ByVal Value As BlockUnits)
            Me.m_BlockUnit = Value
        End Set
    End Property

#End Region

End Class
