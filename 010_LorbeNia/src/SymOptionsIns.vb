Imports Autodesk.AutoCAD.DatabaseServices

''' <summary>
''' Stores and reads a symbol's insertion options as a fixed-position list in the entity's
''' "SS_INSOPT_XRECORD" xrecord.
''' </summary>
Public Class CsSymInsOptions
    ''' <summary>
    ''' Returns True on success or when Item is Nothing, and False after an AutoCAD error. A
    ''' Null ObjectId leaves the result unassigned, so it returns False.
    ''' </summary>
    Public Shared Function SetInsOptions(ObjectId As ObjectId, Item As InsOptionsItem) As Boolean
        If ObjectId <> ObjectId.Null Then
            Try
                If Not Item Is Nothing Then
                    Dim InsOptions As ArrayList = CsSymInsOptions.SetInsOptionsItem(Item)
                    ' An empty list writes nothing, so any xrecord already on the entity is
                    ' left as it was.
                    If InsOptions.Count > 0 Then
                        CsXrecord.SetXrecord("SS_INSOPT_XRECORD", ObjectId, InsOptions)
                    End If
                End If
                SetInsOptions = True
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show(String.Concat("Erreur lors de l'inscription des Options d'insertion !." & vbCrLf, ex.Message), _
                                "SetInsOptions", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SetInsOptions = False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Builds the list that GetXrdInsOptions reads back by position. Slot numbers are the
    ''' storage format, so moving a field breaks reading of options already saved on entities.
    ''' Returns an empty list when item is Nothing.
    ''' </summary>
    Private Shared Function SetInsOptionsItem(item As InsOptionsItem) As ArrayList
        SetInsOptionsItem = New ArrayList
        Try
            If Not item Is Nothing Then
                Dim Ind As Integer
                ' 0 To 50 is inclusive, giving 51 entries. Slot 50 stays an empty string.
                For Ind = 0 To 50
                    SetInsOptionsItem.Add("")
                Next
                ' Slots 0-1 hold the layer options, 10-16 the placement options and 20-24 the
                ' snap and polar settings. These indices must match GetXrdInsOptions.
                SetInsOptionsItem(0) = item.InsLayerName
                SetInsOptionsItem(1) = item.InsToLayer
                ' "RESERVED" fillers keep the following fields at fixed positions.
                SetInsOptionsItem(2) = "RESERVED"
                SetInsOptionsItem(3) = "RESERVED"
                SetInsOptionsItem(4) = "RESERVED"
                SetInsOptionsItem(5) = "RESERVED"
                SetInsOptionsItem(6) = "RESERVED"
                SetInsOptionsItem(7) = "RESERVED"
                SetInsOptionsItem(8) = "RESERVED"
                SetInsOptionsItem(9) = "RESERVED"
                SetInsOptionsItem(10) = item.RotateSym
                SetInsOptionsItem(11) = item.MirrorSym
                SetInsOptionsItem(12) = item.MoveSym
                SetInsOptionsItem(13) = item.MoveRefSym
                SetInsOptionsItem(14) = item.XRef
                SetInsOptionsItem(15) = item.YRef
                SetInsOptionsItem(16) = item.Explode
                SetInsOptionsItem(17) = "RESERVED"
                SetInsOptionsItem(18) = "RESERVED"
                SetInsOptionsItem(19) = "RESERVED"
                SetInsOptionsItem(20) = item.AcOsmode
                SetInsOptionsItem(21) = item.AcPTSmode
                SetInsOptionsItem(22) = item.OSMODE
                SetInsOptionsItem(23) = item.POLARANG
                SetInsOptionsItem(24) = item.AcPolarAng
                SetInsOptionsItem(25) = "RESERVED"
                SetInsOptionsItem(26) = "RESERVED"
                SetInsOptionsItem(27) = "RESERVED"
                SetInsOptionsItem(28) = "RESERVED"
                SetInsOptionsItem(29) = "RESERVED"
                SetInsOptionsItem(30) = "RESERVED"
                SetInsOptionsItem(31) = "RESERVED"
                SetInsOptionsItem(32) = "RESERVED"
                SetInsOptionsItem(33) = "RESERVED"
                SetInsOptionsItem(34) = "RESERVED"
                SetInsOptionsItem(35) = "RESERVED"
                SetInsOptionsItem(36) = "RESERVED"
                SetInsOptionsItem(37) = "RESERVED"
                SetInsOptionsItem(38) = "RESERVED"
                SetInsOptionsItem(39) = "RESERVED"
                SetInsOptionsItem(40) = "RESERVED"
                SetInsOptionsItem(41) = "RESERVED"
                SetInsOptionsItem(42) = "RESERVED"
                SetInsOptionsItem(43) = "RESERVED"
                SetInsOptionsItem(44) = "RESERVED"
                SetInsOptionsItem(45) = "RESERVED"
                SetInsOptionsItem(46) = "RESERVED"
                SetInsOptionsItem(47) = "RESERVED"
                SetInsOptionsItem(48) = "RESERVED"
                SetInsOptionsItem(49) = "RESERVED"
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show(String.Concat("Erreur lors de l'inscription des Options d'insertion !." & vbCrLf, ex.Message), _
                            "SetInsOptions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function


    ''' <summary>
    ''' Returns Nothing for a Null id, for an entity with no stored options, or after a read
    ''' error.
    ''' </summary>
    Public Shared Function GetInsOptionsItem(ObjectId As ObjectId) As InsOptionsItem
        GetInsOptionsItem = Nothing
        If ObjectId <> ObjectId.Null Then
            GetInsOptionsItem = GetXrdInsOptions(ObjectId)
        End If
    End Function

    Private Shared Function GetXrdInsOptions(ObjectId As ObjectId) As InsOptionsItem
        GetXrdInsOptions = Nothing
        Try
            If ObjectId <> ObjectId.Null Then
                Dim Insoptions As New ArrayList
                Insoptions = CsXrecord.GetXrecord("SS_INSOPT_XRECORD", ObjectId)
                ' An empty list means no options were stored, and the result stays Nothing.
                ' The reads below go up to index 24, so a stored list needs at least 25
                ' entries.
                If Insoptions.Count > 0 Then
                    ' Stored values come back as Object and are converted to each property's
                    ' type on assignment. Only InsLayerName is converted explicitly, with
                    ' ToString.
                    GetXrdInsOptions = New InsOptionsItem With {.InsLayerName = Insoptions(0).ToString, _
                                                                .InsToLayer = Insoptions(1), _
                                                                .RotateSym = Insoptions(10), _
                                                                .MirrorSym = Insoptions(11), _
                                                                .MoveSym = Insoptions(12), _
                                                                .MoveRefSym = Insoptions(13), _
                                                                .XRef = Insoptions(14), _
                                                                .YRef = Insoptions(15), _
                                                                .Explode = Insoptions(16), _
                                                                .AcOsmode = Insoptions(20), _
                                                                .AcPTSmode = Insoptions(21), _
                                                                .OSMODE = Insoptions(22), _
                                                                .POLARANG = Insoptions(23), _
                                                                .AcPolarAng = Insoptions(24)}
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show(String.Concat("Erreur lors de la collecte des Options d'insertion!." & vbCrLf, ex.Message), _
                            "GetXrdInsOptions", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GetXrdInsOptions = Nothing
        End Try
    End Function
End Class

''' <summary>
''' Holds one set of insertion options. Everything defaults to False, 0 or Nothing except
''' POLARANG.
''' </summary>
Public Class InsOptionsItem
    Private m_InsToLayer As Boolean
    Private m_InsLayerName As String
    Private m_Rotate As Boolean
    Private m_Mirror As Boolean
    Private m_Move As Boolean
    Private m_MoveRef As Boolean
    Private m_XRef As Double
    Private m_YRef As Double
    Private m_Explode As Boolean
    Private m_AcOsmode As Boolean
    Private m_AcPTSmode As Boolean
    Private m_OSMODE As Integer
    Private m_AcPolarAng As Boolean
    ''' <summary>
    ''' Starts at 90 when never set.
    ''' </summary>
    Private m_POLARANG As Double = 90

    Public Property InsToLayer() As Boolean
        Get
            Return m_InsToLayer
        End Get
        Set(value As Boolean)
            m_InsToLayer = value
        End Set
    End Property

    Public Property InsLayerName() As String
        Get
            Return m_InsLayerName
        End Get
        Set(value As String)
            m_InsLayerName = value
        End Set
    End Property

    Public Property RotateSym() As Boolean
        Get
            RotateSym = Me.m_Rotate
        End Get
        Set(value As Boolean)
            m_Rotate = value
        End Set
    End Property

    Public Property MirrorSym() As Boolean
        Get
            MirrorSym = Me.m_Mirror
        End Get
        Set(value As Boolean)
            m_Mirror = value
        End Set
    End Property

    Public Property MoveSym() As Boolean
        Get
            MoveSym = Me.m_Move
        End Get
        Set(value As Boolean)
            m_Move = value
        End Set
    End Property

    Public Property MoveRefSym() As Boolean
        Get
            MoveRefSym = Me.m_MoveRef
        End Get
        Set(value As Boolean)
            m_MoveRef = value
        End Set
    End Property

    Public Property XRef() As Double
        Get
            XRef = Me.m_XRef
        End Get
        Set(value As Double)
            m_XRef = value
        End Set
    End Property

    Public Property YRef() As Double
        Get
            YRef = Me.m_YRef
        End Get
        Set(value As Double)
            m_YRef = value
        End Set
    End Property

    Public Property Explode() As Boolean
        Get
            Explode = Me.m_Explode
        End Get
        Set(value As Boolean)
            m_Explode = value
        End Set
    End Property

    Public Property AcOsmode() As Boolean
        Get
            AcOsmode = Me.m_AcOsmode
        End Get
        Set(value As Boolean)
            m_AcOsmode = value
        End Set
    End Property

    Public Property AcPTSmode() As Boolean
        Get
            AcPTSmode = Me.m_AcPTSmode
        End Get
        Set(value As Boolean)
            m_AcPTSmode = value
        End Set
    End Property

    Public Property OSMODE() As Integer
        Get
            OSMODE = Me.m_OSMODE
        End Get
        Set(value As Integer)
            m_OSMODE = value
        End Set
    End Property

    Public Property AcPolarAng() As Boolean
        Get
            AcPolarAng = Me.m_AcPolarAng
        End Get
        Set(value As Boolean)
            m_AcPolarAng = value
        End Set
    End Property

    Public Property POLARANG() As Double
        Get
            POLARANG = Me.m_POLARANG
        End Get
        Set(value As Double)
            m_POLARANG = value
        End Set
    End Property
End Class
