' Saves and restores a block's insertion settings in an extended record named SS_INSOPT_XRECORD on
' a drawing object. On write, SetInsOptions has SetInsOptionsItem flatten an InsOptionsItem into a
' list where each slot has a fixed position, then passes it to LorbeNia.CsXrecord.SetXrecord. On
' read, GetInsOptionsItem calls GetXrdInsOptions, which fetches the list with GetXrecord and
' rebuilds the object slot by slot. Both directions depend on the same index layout, so a value
' moved on one side must move on the other. AutoCAD runtime errors are shown in a message box
' rather than passed to the caller.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports System.Windows.Forms

Namespace SSAcApp
Public Class CsInsertOptions

    ''' <summary>
    ''' Returns False when ObjectId is Null, because l_Ret keeps its default. Returns True when Item
    ''' is Nothing, even though nothing is written. Returns False after an AutoCAD runtime error.
    ''' </summary>
    Public Shared Function SetInsOptions(ByVal ObjectId As Autodesk.AutoCAD.DatabaseServices.ObjectId, ByVal Item As InsOptionsItem) As Boolean
        Dim l_Ret As Boolean
        If ObjectId <> Autodesk.AutoCAD.DatabaseServices.ObjectId.Null Then
            Try
                If Not Item Is Nothing Then
                    ' When Item is not Nothing and no error occurs, the list always has 51
                    ' entries, so the count test only skips the write if flattening failed part
                    ' way.
                    Dim l_Ar As ArrayList = SetInsOptionsItem(Item)
                    If l_Ar.Count > 0 Then
                        Call LorbeNia.CsXrecord.SetXrecord("SS_INSOPT_XRECORD", ObjectId, l_Ar)
                    End If
                End If
                ' Success is reported whether or not a record was actually written.
                l_Ret = True
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Erreur lors de l'inscription des Options d'insertion !." & vbCrLf & ex.Message, "SetInsOptions", MessageBoxButtons.OK, MessageBoxIcon.Error)
                l_Ret = False
            End Try
        End If
        Return l_Ret
    End Function

    ''' <summary>
    ''' Builds the list that is stored in the record. Slots 0-3 hold identity and layer data, 10-16
    ''' the placement options and 20-24 the snap and polar settings. Every other slot is filled with
    ''' the literal "RESERVED" so the positions stay fixed.
    ''' </summary>
    Private Shared Function SetInsOptionsItem(ByVal Item As InsOptionsItem) As ArrayList
        Dim l_Ar As New ArrayList
        Try
            If Not Item Is Nothing Then
                Dim l_nbItem As Integer = 0
                ' 0 To 50 is inclusive, so this adds 51 empty strings. Slot 50 is never assigned
                ' and stays "".
                For l_nbItem = 0 To 50
                    l_Ar.Add("")
                Next

                ' The list is an ArrayList, so each property keeps its own type here (Boolean,
                ' Double, the cTypeList value). Any conversion happens inside SetXrecord.
                l_Ar(0) = Item.InsLayerName
                l_Ar(1) = Item.InsToLayer
                l_Ar(2) = Item.InsItemUse
                l_Ar(3) = Item.InsItemName
                'RESERVED
                l_Ar(4) = "RESERVED"
                l_Ar(5) = "RESERVED"
                l_Ar(6) = "RESERVED"
                l_Ar(7) = "RESERVED"
                l_Ar(8) = "RESERVED"
                l_Ar(9) = "RESERVED"

                ' Slots 10-16 must match the reads in GetXrdInsOptions. For example, XRef is
                ' written to 14 and read back from 14 with CDbl.
                l_Ar(10) = Item.RotateSym 'Rotation ON/off
                l_Ar(11) = Item.MirrorSym 'Miroir ON/off
                l_Ar(12) = Item.MoveSym 'DEplacement ON/OFF
                l_Ar(13) = Item.MoveRefSym 'DEplacement Ref ON/OFF
                l_Ar(14) = Item.XRef 'Valeur determiné pour le point de reference
                l_Ar(15) = Item.YRef 'Valeur determiné pour le point de reference
                l_Ar(16) = Item.Explode 'Explosion du bloc apres insertion

                l_Ar(17) = "RESERVED"
                l_Ar(18) = "RESERVED"
                l_Ar(19) = "RESERVED"

                ' Slots 20-24 hold the snap settings. OSMODE is an Integer and POLARANG is a
                ' Double; the rest are on/off flags.
                l_Ar(20) = Item.AcOsmode 'Ancrage ON/off
                l_Ar(21) = Item.AcPTSmode 'Multipoint ON/off
                l_Ar(22) = Item.OSMODE 'Mode d'ancrage
                l_Ar(23) = Item.POLARANG 'VAleur de l'angle polaire
                l_Ar(24) = Item.AcPolarAng 'Angle polaire ON/off

                'RESERVED
                l_Ar(25) = "RESERVED"
                l_Ar(26) = "RESERVED"
                l_Ar(27) = "RESERVED"
                l_Ar(28) = "RESERVED"
                l_Ar(29) = "RESERVED"
                l_Ar(30) = "RESERVED"
                l_Ar(31) = "RESERVED"
                l_Ar(32) = "RESERVED"
                l_Ar(33) = "RESERVED"
                l_Ar(34) = "RESERVED"

                'RESERVED
                l_Ar(35) = "RESERVED"
                l_Ar(36) = "RESERVED"
                l_Ar(37) = "RESERVED"
                l_Ar(38) = "RESERVED"
                l_Ar(39) = "RESERVED"
                l_Ar(40) = "RESERVED"
                l_Ar(41) = "RESERVED"
                l_Ar(42) = "RESERVED"
                l_Ar(43) = "RESERVED"
                l_Ar(44) = "RESERVED"

                'RESERVED
                l_Ar(45) = "RESERVED"
                l_Ar(46) = "RESERVED"
                l_Ar(47) = "RESERVED"
                l_Ar(48) = "RESERVED"
                l_Ar(49) = "RESERVED"

            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'inscription des Options d'insertion !." & vbCrLf & ex.Message, "SetInsOptions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' If an AutoCAD runtime error is caught, the list may hold only the slots filled so far
        ' and is still returned.
        Return l_Ar
    End Function

    ''' <summary>
    ''' Returns Nothing for a Null id, for an object without the record, or when reading fails.
    ''' </summary>
    Public Shared Function GetInsOptionsItem(ByVal ObjectId As ObjectId) As InsOptionsItem
        Dim l_Item As InsOptionsItem = Nothing

        If ObjectId <> Autodesk.AutoCAD.DatabaseServices.ObjectId.Null Then
            l_Item = GetXrdInsOptions(ObjectId)
        End If

        Return l_Item
    End Function

    ''' <summary>
    ''' Rebuilds an InsOptionsItem from the record. The "RESERVED" slots and slot 50 are never read.
    ''' </summary>
    Private Shared Function GetXrdInsOptions(ByVal ObjectId As ObjectId) As InsOptionsItem
        Dim l_Opts As InsOptionsItem = Nothing
        Try
            If ObjectId <> Autodesk.AutoCAD.DatabaseServices.ObjectId.Null Then
                Dim l_Ar As New ArrayList
                ' The new ArrayList created above is replaced at once by the list returned here.
                l_Ar = LorbeNia.CsXrecord.GetXrecord("SS_INSOPT_XRECORD", ObjectId)
                ' An empty list means there is no record, so l_Opts stays Nothing rather than
                ' holding an item with default values.
                If l_Ar.Count > 0 Then
                    l_Opts = New InsOptionsItem
                    With l_Opts
                        .InsLayerName = l_Ar(0).ToString
                        .InsToLayer = CBool(l_Ar(1))
                        ' The stored value is converted to Integer first, then cast to the
                        ' cTypeList enumeration.
                        .InsItemUse = CType(CInt(l_Ar(2)), cTypeList)
                        .InsItemName = l_Ar(3).ToString
                        .RotateSym = CBool(l_Ar(10))
                        .MirrorSym = CBool(l_Ar(11))
                        .MoveSym = CBool(l_Ar(12))
                        .MoveRefSym = CBool(l_Ar(13))
                        .XRef = CDbl(l_Ar(14))
                        .YRef = CDbl(l_Ar(15))
                        .Explode = CBool(l_Ar(16))
                        .AcOsmode = CBool(l_Ar(20))
                        .AcPTSmode = CBool(l_Ar(21))
                        .OSMODE = CInt(l_Ar(22))
                        .POLARANG = CDbl(l_Ar(23))
                        .AcPolarAng = CBool(l_Ar(24))
                    End With
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught here. Conversion errors from CBool, CDbl
            ' or CInt, or a missing slot in a short list, raise other exception types, which reach
            ' the caller.
            MessageBox.Show("Erreur lors de la collecte des Options d'insertion!." & vbCrLf & ex.Message, "GetXrdInsOptions", MessageBoxButtons.OK, MessageBoxIcon.Error)
            l_Opts = Nothing
        End Try
        Return l_Opts
    End Function

End Class

''' <summary>
''' Holds the insertion settings that are written to and read from the record. Every field
''' round-trips through a fixed slot in CsInsertOptions.
''' </summary>
Public Class InsOptionsItem
    ''' <summary>
    ''' Fields without an initialiser start as False, 0 or Nothing, and an item built by
    ''' GetXrdInsOptions overwrites all of them.
    ''' </summary>
    Dim m_InsToLayer As Boolean
    Dim m_InsLayerName As String
    Dim m_InsItemName As String
    Dim m_InsItemUse As cTypeList

    'Options activees - Data XRecord "SS_INSOPT_XRECORD"------------------------------------------
    Dim m_Rotate As Boolean
    Dim m_Mirror As Boolean
    Dim m_Move As Boolean
    Dim m_MoveRef As Boolean
    Dim m_XRef As Double
    Dim m_YRef As Double
    Dim m_Explode As Boolean
    '--------------------------------------------------------------------------------------------

    'Parametres du mode d'ancrage - Data XRecord "SS_INSOPT_XRECORD"-----------------------------
    Dim m_AcOsmode As Boolean
    Dim m_AcPTSmode As Boolean
    Dim m_OSMODE As Integer 'Variable
    Dim m_AcPolarAng As Boolean
    ''' <summary>
    ''' A new item starts at 90 for this value, while every other field starts at its type default.
    ''' </summary>
    Dim m_POLARANG As Double = 90 'Variable
    '--------------------------------------------------------------------------------------------

    Public Property InsToLayer() As Boolean
        Get
            Return Me.m_InsToLayer
        End Get

        Set(ByVal value As Boolean)
            Me.m_InsToLayer = value
        End Set
    End Property

    Public Property InsLayerName() As String
        Get
            Return Me.m_InsLayerName
        End Get

        Set(ByVal value As String)
            Me.m_InsLayerName = value
        End Set
    End Property

    Public Property InsItemName() As String
        Get
            Return Me.m_InsItemName
        End Get

        Set(ByVal value As String)
            Me.m_InsItemName = value
        End Set
    End Property

    Public Property InsItemUse() As cTypeList
        Get
            Return Me.m_InsItemUse
        End Get

        Set(ByVal value As cTypeList)
            Me.m_InsItemUse = value
        End Set
    End Property

    Public Property RotateSym() As Boolean
        Get
            Return Me.m_Rotate
        End Get

        Set(ByVal value As Boolean)
            Me.m_Rotate = value
        End Set
    End Property

    Public Property MirrorSym() As Boolean
        Get
            Return Me.m_Mirror
        End Get

        Set(ByVal value As Boolean)
            Me.m_Mirror = value
        End Set
    End Property

    Public Property MoveSym() As Boolean
        Get
            Return Me.m_Move
        End Get

        Set(ByVal value As Boolean)
            Me.m_Move = value
        End Set
    End Property

    Public Property MoveRefSym() As Boolean
        Get
            Return Me.m_MoveRef
        End Get

        Set(ByVal value As Boolean)
            Me.m_MoveRef = value
        End Set
    End Property

    Public Property XRef() As Double
        Get
            Return Me.m_XRef
        End Get

        Set(ByVal value As Double)
            Me.m_XRef = value
        End Set
    End Property


    Public Property YRef() As Double
        Get
            Return Me.m_YRef
        End Get

        Set(ByVal value As Double)
            Me.m_YRef = value
        End Set
    End Property

    Public Property Explode() As Boolean
        Get
            Return Me.m_Explode
        End Get

        Set(ByVal value As Boolean)
            Me.m_Explode = value
        End Set
    End Property


    Public Property AcOsmode() As Boolean
        Get
            Return Me.m_AcOsmode
        End Get

        Set(ByVal value As Boolean)
            Me.m_AcOsmode = value
        End Set
    End Property

    Public Property AcPTSmode() As Boolean
        Get
            Return Me.m_AcPTSmode
        End Get

        Set(ByVal value As Boolean)
            Me.m_AcPTSmode = value
        End Set
    End Property

    Public Property OSMODE() As Integer
        Get
            Return Me.m_OSMODE
        End Get

        Set(ByVal value As Integer)
            Me.m_OSMODE = value
        End Set
    End Property

    Public Property AcPolarAng() As Boolean
        Get
            Return Me.m_AcPolarAng
        End Get

        Set(ByVal value As Boolean)
            Me.m_AcPolarAng = value
        End Set
    End Property

    Public Property POLARANG() As Double
        Get
            Return Me.m_POLARANG
        End Get

        Set(ByVal value As Double)
            Me.m_POLARANG = value
        End Set
    End Property
End Class
End Namespace
