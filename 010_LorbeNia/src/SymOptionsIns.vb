' Stores and restores a symbol's insertion options as a positional list in an Xrecord named
' SS_INSOPT_XRECORD on a drawing object. SetInsOptions flattens an InsOptionsItem into a 51-slot
' list through SetInsOptionsItem and passes it to CsXrecord.SetXrecord. GetInsOptionsItem reads
' the list back through CsXrecord.GetXrecord and rebuilds the item from the same slot positions.
' The slot layout is the contract between the two directions, so a field moved on one side must
' also be moved on the other, and lists already stored in drawings keep the old positions.
Imports Autodesk.AutoCAD.DatabaseServices

Public Class CsSymInsOptions
    ''' <summary>
    ''' Returns True when the options were written or when Item is Nothing, and False after an
    ''' AutoCAD exception. It also returns False by default when ObjectId is Null, because the
    ''' function value is never set on that path.
    ''' </summary>
    Public Shared Function SetInsOptions(ObjectId As ObjectId, Item As InsOptionsItem) As Boolean
        If ObjectId <> ObjectId.Null Then
            Try
                ' A Nothing Item skips the write entirely but still counts as success.
                If Not Item Is Nothing Then
                    Dim InsOptions As ArrayList = CsSymInsOptions.SetInsOptionsItem(Item)
                    If InsOptions.Count > 0 Then
                        ' SetXrecord receives the whole list, including the last slot, which stays
                        ' an empty string.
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
    ''' Builds the slot list. Indices 0 to 50 are first filled with empty strings so that Item can
    ''' address them, then named values go to fixed positions and the unused slots are marked
    ''' RESERVED.
    ''' </summary>
    Private Shared Function SetInsOptionsItem(item As InsOptionsItem) As ArrayList
        SetInsOptionsItem = New ArrayList
        Try
            If Not item Is Nothing Then
                Dim Ind As Integer
                ' 0 To 50 is inclusive, which gives 51 slots; slot 50 is never overwritten.
                For Ind = 0 To 50
                    SetInsOptionsItem.Add("")
                Next
                ' Slots 0 and 1 hold the layer name and the insert-on-layer flag; slots 2 to 9 are
                ' placeholders.
                SetInsOptionsItem.Item(0) = item.InsLayerName
                SetInsOptionsItem.Item(1) = item.InsToLayer
                SetInsOptionsItem.Item(2) = "RESERVED"
                SetInsOptionsItem.Item(3) = "RESERVED"
                SetInsOptionsItem.Item(4) = "RESERVED"
                SetInsOptionsItem.Item(5) = "RESERVED"
                SetInsOptionsItem.Item(6) = "RESERVED"
                SetInsOptionsItem.Item(7) = "RESERVED"
                SetInsOptionsItem.Item(8) = "RESERVED"
                SetInsOptionsItem.Item(9) = "RESERVED"
                ' Slots 10 to 16 carry the rotate, mirror and move flags, the X and Y reference
                ' values and the explode flag.
                SetInsOptionsItem.Item(10) = item.RotateSym
                SetInsOptionsItem.Item(11) = item.MirrorSym
                SetInsOptionsItem.Item(12) = item.MoveSym
                SetInsOptionsItem.Item(13) = item.MoveRefSym
                SetInsOptionsItem.Item(14) = item.XRef
                SetInsOptionsItem.Item(15) = item.YRef
                SetInsOptionsItem.Item(16) = item.Explode
                SetInsOptionsItem.Item(17) = "RESERVED"
                SetInsOptionsItem.Item(18) = "RESERVED"
                SetInsOptionsItem.Item(19) = "RESERVED"
                ' Slots 20 to 24 carry the snap and polar settings; slots 25 to 49 are
                ' placeholders.
                SetInsOptionsItem.Item(20) = item.AcOsmode
                SetInsOptionsItem.Item(21) = item.AcPTSmode
                SetInsOptionsItem.Item(22) = item.OSMODE
                SetInsOptionsItem.Item(23) = item.POLARANG
                SetInsOptionsItem.Item(24) = item.AcPolarAng
                SetInsOptionsItem.Item(25) = "RESERVED"
                SetInsOptionsItem.Item(26) = "RESERVED"
                SetInsOptionsItem.Item(27) = "RESERVED"
                SetInsOptionsItem.Item(28) = "RESERVED"
                SetInsOptionsItem.Item(29) = "RESERVED"
                SetInsOptionsItem.Item(30) = "RESERVED"
                SetInsOptionsItem.Item(31) = "RESERVED"
                SetInsOptionsItem.Item(32) = "RESERVED"
                SetInsOptionsItem.Item(33) = "RESERVED"
                SetInsOptionsItem.Item(34) = "RESERVED"
                SetInsOptionsItem.Item(35) = "RESERVED"
                SetInsOptionsItem.Item(36) = "RESERVED"
                SetInsOptionsItem.Item(37) = "RESERVED"
                SetInsOptionsItem.Item(38) = "RESERVED"
                SetInsOptionsItem.Item(39) = "RESERVED"
                SetInsOptionsItem.Item(40) = "RESERVED"
                SetInsOptionsItem.Item(41) = "RESERVED"
                SetInsOptionsItem.Item(42) = "RESERVED"
                SetInsOptionsItem.Item(43) = "RESERVED"
                SetInsOptionsItem.Item(44) = "RESERVED"
                SetInsOptionsItem.Item(45) = "RESERVED"
                SetInsOptionsItem.Item(46) = "RESERVED"
                SetInsOptionsItem.Item(47) = "RESERVED"
                SetInsOptionsItem.Item(48) = "RESERVED"
                SetInsOptionsItem.Item(49) = "RESERVED"
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show(String.Concat("Erreur lors de l'inscription des Options d'insertion !." & vbCrLf, ex.Message), _
                            "SetInsOptions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function


    ''' <summary>
    ''' Returns Nothing for a Null ObjectId or when no stored options come back; otherwise it
    ''' returns the rebuilt item.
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
                ' The empty list created here is replaced by whatever GetXrecord returns.
                Dim Insoptions As New ArrayList
                Insoptions = CsXrecord.GetXrecord("SS_INSOPT_XRECORD", ObjectId)
                ' Reads back by the positions that SetInsOptionsItem writes. Each stored Object is
                ' converted to the property's type on assignment; for example, the POLARANG value
                ' in slot 23 becomes a Double. Slots 2 to 9, 17 to 19 and 25 onward are ignored.
                If Insoptions.Count > 0 Then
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
            ' On an AutoCAD exception the user sees a message and Nothing is returned.
            MessageBox.Show(String.Concat("Erreur lors de la collecte des Options d'insertion!." & vbCrLf, ex.Message), _
                            "GetXrdInsOptions", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GetXrdInsOptions = Nothing
        End Try
    End Function
End Class

''' <summary>
''' Plain holder for the insertion options with no validation; every property just stores and
''' returns its field.
''' </summary>
Public Class InsOptionsItem
    Private m_InsToLayer As Boolean
    Private m_InsLayerName As String
    Private m_Rotate As Boolean
    Private m_Mirror As Boolean
    Private m_Move As Boolean
    Private m_MoveRef As Boolean
    ''' <summary>
    ''' XRef and YRef are Doubles and travel through slots 14 and 15.
    ''' </summary>
    Private m_XRef As Double
    Private m_YRef As Double
    Private m_Explode As Boolean
    Private m_AcOsmode As Boolean
    Private m_AcPTSmode As Boolean
    ''' <summary>
    ''' OSMODE is the only Integer option and is stored in slot 22, next to the Boolean AcOsmode in
    ''' slot 20.
    ''' </summary>
    Private m_OSMODE As Integer
    Private m_AcPolarAng As Boolean
    ''' <summary>
    ''' POLARANG starts at 90 while all other fields start at False, 0 or Nothing, so an item
    ''' written without setting it still stores 90 in slot 23.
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
