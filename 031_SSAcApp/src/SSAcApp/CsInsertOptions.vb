' Saves a block's insertion options into an extended record named SS_INSOPT_XRECORD on a drawing
' object, and reads them back into an InsOptionsItem. On write, the item's properties are laid out
' by position in a flat list, and the helper LorbeNia.CsXrecord.SetXrecord stores that list. On
' read, LorbeNia.CsXrecord.GetXrecord returns the list, and each property is rebuilt from the same
' fixed index. The writer and reader share only this positional layout, so both must agree on
' every slot. AutoCAD runtime errors are shown to the user in a message box rather than thrown on.
Option Strict On
Option Explicit On
Imports System.Collections
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.DatabaseServices

Namespace SSAcApp
Public Class CsInsertOptions

    '----------------------------------------------------------------
    ' VB.NET
    ' Nom          : CsInsertOptions
    ' Type         : Class
    ' Objet        : Gestion des options d'insertion du bloc 
    ' Utilisation  : Blocs 
    ' Objet pour les propriétés des Blocs
    '-------------------------------------------------------------------------------
    Public Shared Function SetInsOptions(ObjectId As ObjectId, Item As InsOptionsItem) As Boolean
        ' In a Boolean function, Return Nothing yields False, so a null id reports failure without
        ' touching the drawing.
        If ObjectId = ObjectId.Null Then Return Nothing
        Try
            ' A Nothing item writes nothing at all, yet the call still falls through to return
            ' True.
            If Not Item Is Nothing Then
                Dim ListInsOpts As ArrayList = SetInsOptionsItem(Item)
                ' The record is written only when the builder produced slots. For a non-null item
                ' the builder normally returns 51 entries.
                If ListInsOpts.Count > 0 Then LorbeNia.CsXrecord.SetXrecord("SS_INSOPT_XRECORD", ObjectId, ListInsOpts)
            End If
            ' True means no AutoCAD runtime exception was raised, not that a record was
            ' necessarily written.
            Return True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only Autodesk.AutoCAD.Runtime.Exception is caught here. Other exception types reach
            ' the caller.
            MessageBox.Show("Erreur lors de l'inscription des Options d'insertion !." & vbCrLf & ex.Message, "SetInsOptions", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Builds the positional list that SetInsOptions stores. Each index is fixed, and
    ''' GetXrdInsOptions reads back by the same numbers, so moving a value means changing both
    ''' methods.
    ''' </summary>
    Private Shared Function SetInsOptionsItem(Item As InsOptionsItem) As ArrayList
        '--- Déclaration des variables de travail 
        Dim ELNSet As New ArrayList
        Try
            If Not Item Is Nothing Then
                ' The loop runs 0 To 50 inclusive, which gives 51 entries. It pre-fills them with
                ' empty strings so the indexed assignments below replace existing elements instead
                ' of running past the end. Slot 50 is never assigned and stays an empty string.
                For i As Integer = 0 To 50 Step 1
                    ELNSet.Add("")
                Next
                ' Slots 0 to 3 hold the layer name, the layer flag, the item use value and the
                ' item name.
                ELNSet(0) = Item.InsLayerName
                ELNSet(1) = Item.InsToLayer
                ELNSet(2) = Item.InsItemUse
                ELNSet(3) = Item.InsItemName
                ' The RESERVED placeholders in slots 4 to 9 keep the later groups at fixed
                ' indices. The reader skips them.
                ELNSet(4) = "RESERVED"
                ELNSet(5) = "RESERVED"
                ELNSet(6) = "RESERVED"
                ELNSet(7) = "RESERVED"
                ELNSet(8) = "RESERVED"
                ELNSet(9) = "RESERVED"
                ' Symétries:
                ELNSet(10) = Item.RotateSym
                ELNSet(11) = Item.MirrorSym
                ELNSet(12) = Item.MoveSym
                ELNSet(13) = Item.MoveRefSym
                ' Coordonnées de Référence
                ELNSet(14) = Item.XRef
                ELNSet(15) = Item.YRef
                ' EXPLODE 
                ELNSet(16) = Item.Explode
                ELNSet(17) = "RESERVED"
                ELNSet(18) = "RESERVED"
                ELNSet(19) = "RESERVED"
                ' --- Etat de fonctionnement 
                ELNSet(20) = Item.AcOsmode
                ELNSet(21) = Item.AcPTSmode
                ELNSet(22) = Item.OSMODE
                ELNSet(23) = Item.POLARANG
                ELNSet(24) = Item.AcPolarAng
                ' LIBRES 
                ELNSet(25) = "RESERVED"
                ELNSet(26) = "RESERVED"
                ELNSet(27) = "RESERVED"
                ELNSet(28) = "RESERVED"
                ELNSet(29) = "RESERVED"
                ELNSet(30) = "RESERVED"
                ELNSet(31) = "RESERVED"
                ELNSet(32) = "RESERVED"
                ELNSet(33) = "RESERVED"
                ELNSet(34) = "RESERVED"
                ELNSet(35) = "RESERVED"
                ELNSet(36) = "RESERVED"
                ELNSet(37) = "RESERVED"
                ELNSet(38) = "RESERVED"
                ELNSet(39) = "RESERVED"
                ELNSet(40) = "RESERVED"
                ELNSet(41) = "RESERVED"
                ELNSet(42) = "RESERVED"
                ELNSet(43) = "RESERVED"
                ELNSet(44) = "RESERVED"
                ELNSet(45) = "RESERVED"
                ELNSet(46) = "RESERVED"
                ELNSet(47) = "RESERVED"
                ELNSet(48) = "RESERVED"
                ELNSet(49) = "RESERVED"
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'inscription des Options d'insertion !." & vbCrLf & ex.Message, "SetInsOptions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' When the item is Nothing, the list comes back empty, and the caller's Count check then
        ' skips the write.
        Return ELNSet
    End Function
    ''' <summary>
    ''' Public read entry point. A null id returns Nothing before any record lookup.
    ''' </summary>
    Public Shared Function GetInsOptionsItem(ObjectId As ObjectId) As InsOptionsItem
        If ObjectId = ObjectId.Null Then Return Nothing
        Return GetXrdInsOptions(ObjectId)
    End Function
    ''' <summary>
    ''' Rebuilds an InsOptionsItem from the stored list, using the same slot numbers that
    ''' SetInsOptionsItem writes.
    ''' </summary>
    Private Shared Function GetXrdInsOptions(ObjectId As ObjectId) As InsOptionsItem
        Dim LstItem As InsOptionsItem = Nothing
        Try
            If ObjectId = ObjectId.Null Then Return Nothing
            Dim ListIns As New System.Collections.ArrayList
            ' The New ArrayList above is replaced by whatever GetXrecord returns for this record
            ' name.
            ListIns = LorbeNia.CsXrecord.GetXrecord("SS_INSOPT_XRECORD", ObjectId)
            ' An empty list leaves LstItem as Nothing, so callers get Nothing both for a missing
            ' record and for a null id.
            If ListIns.Count > 0 Then
                ' The list must hold at least 25 entries, because slot 24 is the highest index
                ' read. Each slot is converted to its property type. For example, the Boolean True
                ' written to slot 16 comes back through CBool as Explode = True, and slot 22
                ' becomes OSMODE through CInt.
                LstItem = New InsOptionsItem() With {
                    .InsLayerName = ListIns(0).ToString(),
                    .InsToLayer = CBool(ListIns(1)),
                    .InsItemUse = CType(ListIns(2), cTypeList),
                    .InsItemName = ListIns(3).ToString(),
                    .RotateSym = CBool(ListIns(10)),
                    .MirrorSym = CBool(ListIns(11)),
                    .MoveSym = CBool(ListIns(12)),
                    .MoveRefSym = CBool(ListIns(13)),
                    .XRef = CDbl(ListIns(14)),
                    .YRef = CDbl(ListIns(15)),
                    .Explode = CBool(ListIns(16)),
                    .AcOsmode = CBool(ListIns(20)),
                    .AcPTSmode = CBool(ListIns(21)),
                    .OSMODE = CInt(ListIns(22)),
                    .POLARANG = CDbl(ListIns(23)),
                    .AcPolarAng = CBool(ListIns(24))
                }
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' After the message, Nothing is returned, the same value as for an absent record.
            MessageBox.Show("Erreur lors de la collecte des Options d'insertion!." & vbCrLf & ex.Message, "GetXrdInsOptions", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LstItem = Nothing
        End Try
        Return LstItem
    End Function

End Class
'----------------------------------------------
' Class des Options d'insertion de bloc
Public Class InsOptionsItem
    ''' <summary>
    ''' InsOptionsItem is a plain holder for the options. Each property only reads and writes its
    ''' private field, with no validation, so any value passes straight into the stored list.
    ''' </summary>
    Public Property InsToLayer() As Boolean
        Set(value As Boolean)
            m_InsToLayer = value
        End Set
        Get
            Return m_InsToLayer
        End Get
    End Property
    Private m_InsToLayer As Boolean

    Public Property InsLayerName() As String
        Set(value As String)
            m_InsLayerName = value
        End Set
        Get
            Return m_InsLayerName
        End Get
    End Property
    Private m_InsLayerName As String

    Public Property InsItemName() As String
        Set(value As String)
            m_InsItemName = value
        End Set
        Get
            Return m_InsItemName
        End Get
    End Property
    Private m_InsItemName As String

    ''' <summary>
    ''' InsItemUse is stored in slot 2 and converted back with CType to cTypeList on read.
    ''' </summary>
    Public Property InsItemUse() As cTypeList
        Set(value As cTypeList)
            m_InsItemUse = value
        End Set
        Get
            Return m_InsItemUse
        End Get
    End Property
    Private m_InsItemUse As cTypeList

    ''' <summary>
    ''' RotateSym, MirrorSym, MoveSym and MoveRefSym map to slots 10 to 13 in that order.
    ''' </summary>
    Public Property RotateSym As Boolean
        Get
            Return m_Rotate
        End Get
        Set(value As Boolean)
            m_Rotate = value
        End Set
    End Property
    Private m_Rotate As Boolean

    Public Property MirrorSym As Boolean
        Get
            Return m_Mirror
        End Get
        Set(value As Boolean)
            m_Mirror = value
        End Set
    End Property
    Private m_Mirror As Boolean

    Public Property MoveSym As Boolean
        Get
            Return m_Move
        End Get
        Set(value As Boolean)
            m_Move = value
        End Set
    End Property
    Private m_Move As Boolean

    Public Property MoveRefSym As Boolean
        Get
            Return m_MoveRef
        End Get
        Set(value As Boolean)
            m_MoveRef = value
        End Set
    End Property
    Private m_MoveRef As Boolean

    ''' <summary>
    ''' XRef and YRef map to slots 14 and 15.
    ''' </summary>
    Public Property XRef As Double
        Get
            Return m_XRef
        End Get
        Set(value As Double)
            m_XRef = value
        End Set
    End Property
    Private m_XRef As Double

    Public Property YRef As Double
        Get
            Return m_YRef
        End Get
        Set(value As Double)
            m_YRef = value
        End Set
    End Property
    Private m_YRef As Double

    Public Property Explode As Boolean
        Get
            Return m_Explode
        End Get
        Set(value As Boolean)
            m_Explode = value
        End Set
    End Property
    Private m_Explode As Boolean

    Public Property AcOsmode As Boolean
        Get
            Return m_AcOsmode
        End Get
        Set(value As Boolean)
            m_AcOsmode = value
        End Set
    End Property
    Private m_AcOsmode As Boolean

    Public Property AcPTSmode As Boolean
        Get
            Return m_AcPTSmode
        End Get
        Set(value As Boolean)
            m_AcPTSmode = value
        End Set
    End Property
    Private m_AcPTSmode As Boolean

    ''' <summary>
    ''' OSMODE is the only Integer option and maps to slot 22.
    ''' </summary>
    Public Property OSMODE As Integer
        Get
            Return m_OSMODE
        End Get
        Set(value As Integer)
            m_OSMODE = value
        End Set
    End Property
    Private m_OSMODE As Integer

    Public Property AcPolarAng As Boolean
        Get
            Return m_AcPolarAng
        End Get
        Set(value As Boolean)
            m_AcPolarAng = value
        End Set
    End Property
    Private m_AcPolarAng As Boolean

    Public Property POLARANG As Double
        Get
            Return m_POLARANG
        End Get
        Set(value As Double)
            m_POLARANG = value
        End Set
    End Property
    ''' <summary>
    ''' POLARANG starts at 90 for a newly created item. An item loaded by GetXrdInsOptions always
    ''' takes slot 23 instead.
    ''' </summary>
    Private m_POLARANG As Double = 90

End Class
End Namespace
