' Stores a symbol entity's property list in its extension dictionary as three parallel Xrecords:
' one holds the values, one the labels and one the format strings, and entry i of each record
' describes property i. PropertiesItem is one labelled, typed value, and PropertiesColl is an
' ordered list of them. CsSymProperties builds a 100-item header of four identity values and 96
' reserved slots, and caller properties go after it. SetAtProperties reads what is stored through
' GetAt, keeps or rebuilds the header, appends the new properties and writes the result back
' through SetAt; GetAtProperties returns only the part after the header. Option Compare Text makes
' the label comparison in PropertiesColl.Key case-insensitive.
Option Compare Text

Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Colors
Imports acApp = Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.EditorInput
Imports System.Windows.Forms
Imports MelviBex
Imports SSAcShared.CsSymInformations

''' <summary>
''' One property: a label, a value, the DXF group code the value is written under, and a format
''' string. SetAt spreads these over separate Xrecords and GetAt rebuilds the item from them by
''' position.
''' </summary>
Public Class PropertiesItem

    Private m_Label As String, m_Data As Object
    Private m_DataType As DxfCode
    Private m_DataFormat As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal sLabel As String, ByVal sData As Object, ByVal sDataType As DxfCode, ByVal sDataFormat As String)
        m_Label = sLabel
        m_Data = sData
        m_DataType = sDataType
        m_DataFormat = sDataFormat
    End Sub

    '------------------------ Label
    Public Property Label() As String
        Get
            Return m_Label
        End Get
        Set(ByVal Value As String)
            m_Label = Value
        End Set
    End Property

    '------------------------ Data
    Public Property Data() As Object
        Get
            Return m_Data
        End Get
        Set(ByVal Value As Object)
            m_Data = Value
        End Set
    End Property

    '------------------------ DataType
    Public Property DataType() As DxfCode
        Get
            Return m_DataType
        End Get
        Set(ByVal Value As DxfCode)
            m_DataType = Value
        End Set
    End Property

    '------------------------ DataFormat
    Public Property DataFormat() As String
        Get
            Return m_DataFormat
        End Get
        Set(ByVal Value As String)
            m_DataFormat = Value
        End Set
    End Property

End Class

''' <summary>
''' Ordered, index-addressed list of PropertiesItem built on CollectionBase; an item's position is
''' what ties it to its label and format in the stored Xrecords, so order matters.
''' </summary>
Public Class PropertiesColl
    Inherits CollectionBase

    ''' <summary>
    ''' Returns the index the item was stored at, which equals the Count before the call.
    ''' </summary>
    Public Function Add(ByVal Item As PropertiesItem) As Integer
        Return List.Add(Item)
    End Function

    '------------------------ Index
    Public Default Property Item(ByVal Index As Integer) As PropertiesItem
        Get
            ' An index outside 0 to Count-1 raises ArgumentOutOfRangeException from the underlying
            ' list.
            Return CType(List.Item(Index), PropertiesItem)
        End Get
        Set(ByVal Value As PropertiesItem)
            List.Item(Index) = Value
        End Set
    End Property

    ' By its label, as 021 (CsBwModify) reads it: the item of Key.
    Public Default ReadOnly Property Item(ByVal sKey As String) As PropertiesItem
        Get
            Return Key(sKey)
        End Get
    End Property

    '------------------------ KEY
    Public ReadOnly Property Key(ByVal sKey As String) As PropertiesItem
        Get
            ' Linear search that returns the first item whose label matches, or Nothing if none
            ' does. Duplicate labels, such as the 96 "RESERVED" slots of the header, always
            ' resolve to the lowest index, and under Option Compare Text "appname" finds
            ' "AppName".
            Dim curItem As PropertiesItem = Nothing

            For Each Item As PropertiesItem In Me
                If Item.Label = sKey Then
                    curItem = Item
                    Exit For
                End If
            Next

            Return curItem
        End Get
    End Property

End Class

''' <summary>
''' Builds, writes and reads a symbol's property list, keeping the four identity values both in
''' private fields and in the first four header items.
''' </summary>
Public Class CsSymProperties

    ''' <summary>
    ''' Collection read back from the entity by SetAtProperties and then extended; each call
    ''' replaces it.
    ''' </summary>
    Private CurPrpColl As New PropertiesColl
    ''' <summary>
    ''' Header template built once by InitPrpEntête; items 0 to 3 carry the identity values, and
    ''' AddProperties can append further items to it.
    ''' </summary>
    Private NewPrpColl As New PropertiesColl
    ''' <summary>
    ''' Scratch item reused while InitPrpEntête fills the header.
    ''' </summary>
    Private PrpItem As PropertiesItem
    Private InfosItem As MelviBex.InformationItem
    ''' <summary>
    ''' Defaults used by the parameterless constructor; InitPrpEntête copies them into header items
    ''' 0 to 3.
    ''' </summary>
    Private m_AppName As String = "SELREVEL"
    Private m_ObjectType As String = "SS_SYMBOLE"
    Private m_CFC As String = "SS_S"
    Private m_TypeName As String = "SS_SYMBOLE"
    ''' <summary>
    ''' Index of the first caller property: the header holds 4 identity items plus 6 and 90 reserved
    ''' items, so 4 + 6 + 90 = 100 items occupy indexes 0 to 99.
    ''' </summary>
    Private Const StartIndexProperties As Integer = 100

    '------------------------ AppName
    Public Property AppName() As String
        Get
            Return m_AppName
        End Get
        Set(ByVal Value As String)
            ' Each identity setter calls SetValues so the matching header item in NewPrpColl
            ' follows the field; only NewPrpColl changes, and nothing reaches the drawing until
            ' SetAtProperties or SetAt runs.
            m_AppName = Value
            SetValues()
        End Set
    End Property

    '------------------------ ObjectType
    Public Property ObjectType() As String
        Get
            Return m_ObjectType
        End Get
        Set(ByVal Value As String)
            m_ObjectType = Value
            SetValues()
        End Set
    End Property

    '------------------------ CFC
    Public Property CFC() As String
        Get
            Return m_CFC
        End Get
        Set(ByVal Value As String)
            m_CFC = Value
            SetValues()
        End Set
    End Property

    '------------------------ TYPENAME
    Public Property TypeName() As String
        Get
            Return m_TypeName
        End Get
        Set(ByVal Value As String)
            m_TypeName = Value
            SetValues()
        End Set
    End Property

    '------------------------ SymInfos
    Public Property SymInfos() As MelviBex.InformationItem
        Get
            ' Holds what GetSymInfos fetched last or what was assigned here; Nothing until either
            ' happens.
            Return InfosItem
        End Get
        Set(ByVal Value As MelviBex.InformationItem)
            InfosItem = Value
        End Set
    End Property

    Public Sub New()
        InitPrpEntête()
    End Sub

    Public Sub New(ByVal sAppName As String, ByVal sObjectType As String, ByVal sCFC As String, ByVal sTypeName As String)
        ' The fields are set before InitPrpEntête runs, so header items 0 to 3 take these
        ' arguments rather than the defaults.
        m_AppName = sAppName
        m_ObjectType = sObjectType
        m_CFC = sCFC
        m_TypeName = sTypeName
        InitPrpEntête()
    End Sub

    ''' <summary>
    ''' Appends the 100 header items to NewPrpColl in the fixed order AppName, ObjectType, CFC,
    ''' TypeName, then the reserved slots. Every item is DxfCode.Text and its DataFormat is left
    ''' Nothing. A second call would append a second header, and only the constructors call it.
    ''' </summary>
    Private Sub InitPrpEntête()

        'propriété generique : application
        PrpItem = New PropertiesItem
        PrpItem.Data = m_AppName
        PrpItem.DataType = DxfCode.Text
        PrpItem.Label = "AppName"
        NewPrpColl.Add(PrpItem)

        'propriété generique : ensemble
        PrpItem = New PropertiesItem
        PrpItem.Data = m_ObjectType
        PrpItem.DataType = DxfCode.Text
        PrpItem.Label = "ObjectType"
        NewPrpColl.Add(PrpItem)

        'propriété generique : Classe
        PrpItem = New PropertiesItem
        PrpItem.Data = m_CFC
        PrpItem.DataType = DxfCode.Text
        PrpItem.Label = "CFC"
        NewPrpColl.Add(PrpItem)

        'propriété generique : Nom du type de l'objet
        PrpItem = New PropertiesItem
        PrpItem.Data = m_TypeName
        PrpItem.DataType = DxfCode.Text
        PrpItem.Label = "TypeName"
        NewPrpColl.Add(PrpItem)

        '6 Réservés
        For i As Integer = 0 To 5
            PrpItem = New PropertiesItem
            PrpItem.Data = "RESERVED"
            PrpItem.DataType = DxfCode.Text
            PrpItem.Label = "RESERVED"
            NewPrpColl.Add(PrpItem)
        Next

        '90 Réservés
        For i As Integer = 0 To 89
            PrpItem = New PropertiesItem
            PrpItem.Data = "RESERVED"
            PrpItem.DataType = DxfCode.Text
            PrpItem.Label = "RESERVED"
            NewPrpColl.Add(PrpItem)
        Next

    End Sub

    Private Sub SetValues()
        If Not NewPrpColl.Count > 0 Then Exit Sub
        ' Indexes 0 to 3 are the positions InitPrpEntête gave the identity items, and GetAt reads
        ' the same positions back.
        NewPrpColl.Item(0).Data = m_AppName
        NewPrpColl.Item(1).Data = m_ObjectType
        NewPrpColl.Item(2).Data = m_CFC
        NewPrpColl.Item(3).Data = m_TypeName
    End Sub

    Public Function GetSymInfos(ByVal ObjId As ObjectId) As MelviBex.InformationItem
        ' Replaces the cached SymInfos value with what CsSymInformations.GetInformations returns
        ' for the object.
        InfosItem = CsSymInformations.GetInformations(ObjId)
        Return InfosItem
    End Function

    '-----------------------------------------de même type que au precedent-----------------------
    Public Function AddProperties(ByVal sPrpColl As PropertiesColl) As PropertiesColl
        Dim index As Integer
        ' A Nothing or empty argument leaves NewPrpColl unchanged.
        If Not sPrpColl Is Nothing AndAlso sPrpColl.Count > 0 Then
            For index = 0 To sPrpColl.Count - 1
                ' The same item objects are shared, not copied, and they stay in the header
                ' template. SetAtProperties therefore places them before its own argument whenever
                ' it rebuilds from NewPrpColl.
                NewPrpColl.Add(sPrpColl(index))
            Next
        End If
        ' Returns the live template, so changes made through the result also change NewPrpColl.
        Return NewPrpColl
    End Function

    '-------------------------------------Dictionnaire COLL au dictionnaire Objet SS_INFOS -------
    Public Function SetAtProperties(ByVal ObjId As ObjectId, _
                               ByVal sPrpColl As PropertiesColl) As Boolean
        Try
            '----------------------------Recuperation des properties existants
            CurPrpColl = GetAt(ObjId)
            ' Reduces the stored list to a header: exactly 100 items are kept as they are, more
            ' than 100 are cut back to the first 100 so previously stored caller properties are
            ' dropped, and none falls back to the template. Example: with 103 stored items,
            ' indexes 102, 101 and 100 are removed, and two new properties then give 102 items
            ' written.
            Select Case CurPrpColl.Count
                Case Is > 0
                    Select Case True
                        Case CurPrpColl.Count = StartIndexProperties
                            'Nothing
                        Case CurPrpColl.Count > StartIndexProperties
                            ' Removing from the end keeps the lower indexes from shifting while
                            ' the loop runs.
                            For i As Integer = CurPrpColl.Count - 1 To StartIndexProperties Step -1
                                CurPrpColl.RemoveAt(i)
                            Next
                        Case (CurPrpColl.Count >= 1 AndAlso CurPrpColl.Count <= (StartIndexProperties - 1))
                            ' Stored data with 1 to 99 items loses its own header, which is
                            ' replaced by NewPrpColl's.
                            CurPrpColl = NewPrpColl
                    End Select

                Case Else
                    CurPrpColl = NewPrpColl
            End Select
            ' The Adds below go to a copy of NewPrpColl, so its header stays as it is for the next
            ' call.
            If CurPrpColl Is NewPrpColl Then
                CurPrpColl = New PropertiesColl
                For Each Item As PropertiesItem In NewPrpColl
                    CurPrpColl.Add(Item)
                Next
            End If

            '------------------------------Ajout des properties
            'Liste des propriétés à ajouter
            For index As Integer = 0 To sPrpColl.Count - 1
                CurPrpColl.Add(sPrpColl(index))
            Next

            '---------------------- Remplir le dictionnaire   
            SetAt(ObjId, CurPrpColl)
            Return True

        Catch
            Return False
        End Try

    End Function

    '-------------------------------------extraction liste propertypes dans le dictionnaire Objet SS_INFOS -------
    Public Function GetAtProperties(ByVal ObjId As ObjectId) As PropertiesColl
        Dim tmpPrpColl As New PropertiesColl
        ' Copies the items from index 100 on. A stored list of 100 or fewer items, or an object
        ' GetAt cannot read (it then returns an empty list), gives an empty result.
        Dim PrpColl As PropertiesColl = GetAt(ObjId)
        If PrpColl.Count > 0 AndAlso PrpColl.Count > StartIndexProperties Then
            For i As Integer = StartIndexProperties To PrpColl.Count - 1
                tmpPrpColl.Add(PrpColl(i))
            Next
        End If
        Return tmpPrpColl
    End Function

    '-------------------------------------Verifier presence propriété dans le dictionnaire Objet SS_INFOS -------
    Public Function AsProperties(ByVal ObjId As ObjectId) As Boolean
        ' True only when the entity has an extension dictionary containing an SS_PRP_DATA entry,
        ' as judged by CsXrecord.ExistDictionary. With no dictionary, or when the object cannot be
        ' opened as an Entity, the function ends without a Return and so yields False. Using
        ' disposes the read-only transaction without Commit.
        Using tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Try
                Dim ObjSym As Entity = CType(tr.GetObject(ObjId, OpenMode.ForRead, False), Entity)
                If ObjSym.ExtensionDictionary.IsValid = True Then
                    Dim objDictionary As DBDictionary = CType(tr.GetObject(ObjSym.ExtensionDictionary, OpenMode.ForRead, False), DBDictionary)
                    Return CsXrecord.ExistDictionary(objDictionary, "SS_PRP_DATA")
                End If
            Catch ex As System.Exception
            End Try
        End Using
    End Function
    '-------------------------------------Propriétés au dictionnaire Objet SS_PROPERTIES -------
    Public Function SetAt(ByVal ObjId As ObjectId, _
                            ByVal sPrpColl As PropertiesColl) As Boolean

        ' Writes only for a valid, not-erased id and a non-empty list; otherwise it returns False
        ' without opening a transaction.
        If ObjId.IsValid = True And ObjId.IsErased = False And sPrpColl.Count > 0 Then
            Dim db As Database = HostApplicationServices.WorkingDatabase
            Dim tr As Transaction = db.TransactionManager.StartTransaction
            Try
                ' Undo recording is off while the Xrecords are written, and Finally turns it back
                ' on whether or not the write succeeded.
                db.DisableUndoRecording(True) 'suite oublie commande UNDO

                Dim ent As Entity = CType(tr.GetObject(ObjId, OpenMode.ForWrite, False), Entity)

                'creation des objets Xrecord
                Dim index As Integer
                'liste des propriétés
                Dim ResBufLabel As New ResultBuffer
                ' Every label is stored under group code 1 (text), whatever the type of its value.
                For index = 0 To sPrpColl.Count - 1
                    ResBufLabel.Add(New TypedValue(1, sPrpColl.Item(index).Label))
                Next
                Dim XrecLabel As New Xrecord
                XrecLabel.Data = ResBufLabel

                'Valeur des propriétés
                Dim ResBufData As New ResultBuffer
                For index = 0 To sPrpColl.Count - 1
                    ' Each value is stored under the item's own DataType. All three loops walk the
                    ' list in the same order, so entry i of each Xrecord belongs to item i.
                    ResBufData.Add(New TypedValue(sPrpColl.Item(index).DataType, sPrpColl.Item(index).Data))
                Next
                Dim XrecData As New Xrecord
                XrecData.Data = ResBufData

                'Formatage des propriétés
                Dim ResBufFormat As New ResultBuffer
                For index = 0 To sPrpColl.Count - 1
                    ResBufFormat.Add(New TypedValue(1, sPrpColl.Item(index).DataFormat))
                Next
                Dim XrecFormat As New Xrecord
                XrecFormat.Data = ResBufFormat

                'creation dictionnaire pour objet
                Dim DictObj As ObjectId = ent.ExtensionDictionary
                ' The entity is open for write, which CreateExtensionDictionary needs.
                If Not DictObj.IsValid Then
                    ent.CreateExtensionDictionary()
                End If
                'obtient l'objet dictionnaire de l'objet autocad 
                Dim OwnerDict As DBDictionary = CType(tr.GetObject(ent.ExtensionDictionary, OpenMode.ForWrite, False), DBDictionary)

                'Ajout des 3 objets Xrecord dans le dictionnaire objet
                With OwnerDict
                    ' DBDictionary.SetAt replaces any earlier entry under the same key, so each
                    ' call overwrites all three records instead of merging with them. Each new
                    ' Xrecord is also added to the transaction so it becomes part of the database.
                    .SetAt("SS_PRP_DATA", XrecData)
                    tr.AddNewlyCreatedDBObject(XrecData, True)

                    .SetAt("SS_PRP_LABEL", XrecLabel)
                    tr.AddNewlyCreatedDBObject(XrecLabel, True)

                    .SetAt("SS_PRP_FORMAT", XrecFormat)
                    tr.AddNewlyCreatedDBObject(XrecFormat, True)
                End With
                ' Without this Commit, disposing the transaction in Finally discards every change,
                ' which is what happens after an exception.
                tr.Commit()
                Return True
            Catch
                Return False
            Finally
                If tr IsNot Nothing Then
                    tr.Dispose()
                End If
                db.DisableUndoRecording(False)
            End Try
        End If

        Return False
    End Function

    '-------------------------------------Recuper la liste des proprietes de l'objet -------
    Public Function GetAt(ByVal ObjId As ObjectId) As PropertiesColl
        ' The editor is used only to print messages when a stored buffer cannot be read.
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        ' Read-only use: the transaction is disposed in Finally without Commit, so nothing is
        ' changed.
        Dim tr As Transaction = db.TransactionManager.StartTransaction
        ' Item i is created from SS_PRP_DATA entry i, and labels and formats are then laid onto
        ' the same indexes.
        Dim ColInfos As New PropertiesColl
        Try
            Dim ent As Entity = CType(tr.GetObject(ObjId, OpenMode.ForRead, False), Entity)

            'verification de l'existence du dictionnaire -------------------
            If ent.ExtensionDictionary.IsValid Then
                Dim OwnerDict As DBDictionary = CType(tr.GetObject(ent.ExtensionDictionary, OpenMode.ForRead, False), DBDictionary)

                If CsXrecord.ExistDictionary(OwnerDict, "SS_PRP_DATA") Then

                    Dim Dicobj As Xrecord = CType(tr.GetObject(OwnerDict.GetAt("SS_PRP_DATA"), OpenMode.ForRead), Xrecord)
                    If Not Dicobj.Data Is Nothing Then  'dictionnaire non vide
                        Try
                            Dim DataBuff() As TypedValue = Dicobj.Data.AsArray
                            If DataBuff.Length > 0 Then
                                For index As Integer = 0 To DataBuff.Length - 1
                                    Dim PrpItem As New PropertiesItem
                                    ' Every value becomes a string whatever its type. The original
                                    ' group code is kept in DataType so SetAt can write the value
                                    ' back under the same code.
                                    PrpItem.Data = CStr(DataBuff(index).Value)
                                    PrpItem.DataType = DataBuff(index).TypeCode
                                    ColInfos.Add(PrpItem)
                                Next
                            End If

                        Catch ex As System.Exception  'probleme de typedvalue
                            ed.WriteMessage(vbCrLf & "*Error SymProperties > GetAt > TypedValue*")
                        End Try
                    End If
                End If

                ' The label and format passes index into items made by the data pass. A label
                ' record longer than the data record, or one present without a data record, throws
                ' at the first missing index; that is caught and reported below, and the remaining
                ' labels stay unset.
                If CsXrecord.ExistDictionary(OwnerDict, "SS_PRP_LABEL") Then
                    'Le dictionnaire SS_PROPERTIES existe : extraction des noms 
                    Dim Dicobj As Xrecord = CType(tr.GetObject(OwnerDict.GetAt("SS_PRP_LABEL"), OpenMode.ForRead), Xrecord)
                    If Not Dicobj.Data Is Nothing Then  'dictionnaire non vide

                        Try
                            Dim LabelBuff() As TypedValue = Dicobj.Data.AsArray
                            If LabelBuff.Length > 0 Then
                                For index As Integer = 0 To LabelBuff.Length - 1
                                    ColInfos(index).Label = CStr(LabelBuff(index).Value)
                                Next
                            End If
                        Catch ex As System.Exception  'probleme de typedvalue
                            ed.WriteMessage(vbCrLf & "*Error SymProperties > GetAt > TypedValue*")
                        End Try
                    End If
                End If

                ' Formats follow the same positional pattern as the labels.
                If CsXrecord.ExistDictionary(OwnerDict, "SS_PRP_FORMAT") Then
                    'Le dictionnaire SS_PROPERTIES existe : extraction des formats 
                    Dim Dicobj As Xrecord = CType(tr.GetObject(OwnerDict.GetAt("SS_PRP_FORMAT"), OpenMode.ForRead), Xrecord)
                    If Not Dicobj.Data Is Nothing Then  'dictionnaire non vide
                        Try
                            Dim LabelBuff() As TypedValue = Dicobj.Data.AsArray
                            If LabelBuff.Length > 0 Then
                                For index As Integer = 0 To LabelBuff.Length - 1
                                    ColInfos(index).DataFormat = CStr(LabelBuff(index).Value)
                                Next
                            End If
                        Catch ex As System.Exception  'probleme de typedvalue
                            ed.WriteMessage(vbCrLf & "*Error SymProperties > GetAt > TypedValue*")
                        End Try
                    End If
                End If
            End If

            ' Items 0 to 3 are taken to be the header identity values and copied into the fields.
            ' A list of 1 to 3 items makes one of these reads throw, and the Catch turns that into
            ' an empty result.
            If (ColInfos.Count > 0) Then
                m_AppName = CStr(ColInfos.Item(0).Data)
                m_ObjectType = CStr(ColInfos.Item(1).Data)
                m_CFC = CStr(ColInfos.Item(2).Data)
                m_TypeName = CStr(ColInfos.Item(3).Data)
            End If
            Return ColInfos

        Catch ex As System.Exception
            ' Any failure, such as an id that is not an entity, returns an empty list, which
            ' SetAtProperties treats as nothing stored.
            ColInfos.Clear()
            Return ColInfos
        Finally
            If tr IsNot Nothing Then
                tr.Dispose()
            End If
        End Try
    End Function

    '-------------------------------------suppression des properties du dictionnaire -------
    Public Sub ClearProperties(ByVal ObjectId As ObjectId)

        '----------------------------------Dictionnaire informations 
        Dim xRecord As String

        ' Clears, through CsXrecord.ClearXrecord, the same three keys that SetAt writes and GetAt
        ' reads.
        xRecord = "SS_PRP_DATA"
        CsXrecord.ClearXrecord(xRecord, ObjectId)

        xRecord = "SS_PRP_LABEL"
        CsXrecord.ClearXrecord(xRecord, ObjectId)

        xRecord = "SS_PRP_FORMAT"
        CsXrecord.ClearXrecord(xRecord, ObjectId)

    End Sub

End Class
