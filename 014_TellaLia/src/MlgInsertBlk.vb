' Holds three pieces: an AutoCAD command that inserts the SSDYNTUPE block into model space, a
' class that looks up values by diameter in property tables of a shared dataset, and a collection
' of cut items keyed by a K label. Option Compare Text makes every string "=" in this file
' case-insensitive, so KLabel matching in CoupeInfosColl treats "k1" and "K1" as the same label.
' Each diameter lookup first rounds its input to the LUPREC precision read when the lookup object
' was built. Callers can therefore pass raw geometric values.
Option Compare Text

Imports System
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Colors
Imports Exception = System.Exception

Imports MelviBex.CsComVB

Imports SSAcTools.CsTools

''' <summary>
''' Holds the one command, SSINSTUPE, which adds a single reference to the SSDYNTUPE block
''' definition at the world origin.
''' </summary>
Public Class CsInsertTpe
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''' Insertion des dynamiques '''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    <CommandMethod("SSINSTUPE")> _
    Public Sub CmdInsTpe()
        ' The editor is used here only to print error messages on the command line.
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Dim db As Database = HostApplicationServices.WorkingDatabase
        ' The transaction is disposed in Finally, so every exit path ends it, whether or not it
        ' was committed.
        Dim Trans As Transaction = db.TransactionManager.StartTransaction

        Dim BrefSsDynTpe As BlockReference
        ' Model space must be opened for write because the new reference is appended to it; the
        ' two True arguments also open the records if they are erased or on a locked layer.
        Dim BlckTable As BlockTable = Trans.GetObject(db.BlockTableId, OpenMode.ForWrite, True, True)
        Dim MSpace As BlockTableRecord = Trans.GetObject(BlckTable(BlockTableRecord.ModelSpace), OpenMode.ForWrite, True, True)

        Try
            ' Checking with Has first is needed because the BlockTable indexer throws when the
            ' name is absent. With this check, a missing definition only produces a message.
            If BlckTable.Has("SSDYNTUPE") Then
                BrefSsDynTpe = New BlockReference(New Point3d(0, 0, 0), BlckTable("SSDYNTUPE"))
                ' UnitFactor converts the block's insertion units into the drawing's units. For
                ' example, a block defined in millimetres inserted into a drawing in metres is
                ' scaled by 0.001.
                BrefSsDynTpe.ScaleFactors = New Scale3d(BrefSsDynTpe.UnitFactor)

                MSpace.AppendEntity(BrefSsDynTpe)
                ' Registering the new reference with the transaction lets the commit write it and
                ' lets disposal discard it if the commit is never reached.
                Trans.AddNewlyCreatedDBObject(BrefSsDynTpe, True)

            Else
                ed.WriteMessage(vbCrLf & "*Error* SSDYNTUPE pas trouvé !.")
            End If

            ' The transaction is also committed when the block was not found; in that case nothing
            ' has been changed.
            Trans.Commit()

        Catch ex As Exception
            ' The exception detail is not shown. Because Commit was skipped, disposing the
            ' transaction in Finally rolls back the appended reference.
            ed.WriteMessage(vbCrLf & "*Error* INSTPE")

        Finally
            Trans.Dispose()

        End Try

    End Sub
End Class
''' <summary>
''' Reads pipe, sleeve and union property tables, in plain and silent variants, from the shared
''' dataset. Each public getter returns the caller's default when the diameter is not found or when
''' an error occurs.
''' </summary>
Public Class CsDatasPrTpe
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''' Déclaration des variables '''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private CnDatas As TelreNex.CsDatasOleDbConnection = Nothing
    ''' <summary>
    ''' The constructor declares a local with this same name. The tables below therefore come from
    ''' the shared server's dataset, not from this new instance.
    ''' </summary>
    Private DsAcDatas As TelreNex.DsAcDatas = New TelreNex.DsAcDatas
    Private TblPrTpe As TelreNex.DsAcDatas.Prp_EuTpeDataTable
    Private TblPrMpe As TelreNex.DsAcDatas.Prp_EUTpeManchonDataTable
    Private TblPrUpe As TelreNex.DsAcDatas.Prp_EuTpeUnionDataTable
    Private TblPrTpeSilent As TelreNex.DsAcDatas.Prp_EuTpeSilentDataTable
    Private TblPrMpeSilent As TelreNex.DsAcDatas.Prp_EUTpeSilentManchonDataTable
    Private TblPrUpeSilent As TelreNex.DsAcDatas.Prp_EuTpeSilentUnionDataTable

    ''' <summary>
    ''' LUPREC is read once, when the object is created. If the setting changes later, rounding
    ''' keeps the old precision. With LUPREC = 2, a diameter of 110.004 becomes 110.
    ''' </summary>
    Private m_Luprec As Integer = CInt(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("LUPREC"))

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''' Cette objet permet de récupérer le serveur Access et le fichier DBA '
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private ObjAcDatasOleDbServer As TelreNex.CsAcDatasOleDbServer = TelreNex.CsAcDatasOleDbServer.SharedAcDatasServer


    ''' <summary>
    ''' The table fields are references into the shared server's dataset, so they show whatever data
    ''' that server has loaded.
    ''' </summary>
    Public Sub New()
        Dim DsAcDatas As TelreNex.DsAcDatas = ObjAcDatasOleDbServer.DataSetDatas

        Me.TblPrTpe = DsAcDatas.Prp_EuTpe
        Me.TblPrMpe = DsAcDatas.Prp_EUTpeManchon
        Me.TblPrUpe = DsAcDatas.Prp_EuTpeUnion
        Me.TblPrTpeSilent = DsAcDatas.Prp_EuTpeSilent
        Me.TblPrMpeSilent = DsAcDatas.Prp_EUTpeSilentManchon
        Me.TblPrUpeSilent = DsAcDatas.Prp_EuTpeSilentUnion

        ' This clears only the local variable; the table references stored in the fields are
        ' unaffected.
        DsAcDatas = Nothing

    End Sub
    ''' <summary>
    ''' Returns DefautValue when the table is empty, when the rounded diameter is not a primary key
    ''' value, or when any exception is caught. Rows.Contains needs a primary key on the table;
    ''' without one it throws, and this method then returns the default.
    ''' </summary>
    Public Function GetTpeSoudure(ByVal Diamètre As Double, ByVal TypeSoudure As EuPeTypeSoudure, ByVal DefautValue As Double) As Double

        GetTpeSoudure = DefautValue

        ' Math.Round uses banker's rounding by default. With LUPREC = 0, a diameter of 110.5
        ' becomes 110 and 111.5 becomes 112.
        Diamètre = Math.Round(Diamètre, m_Luprec)

        Try
            If Me.TblPrTpe.Rows.Count > 0 Then
                If Me.TblPrTpe.Rows.Contains(Diamètre) = True Then
                    Dim Filter As String = "Diamètre ='" & Diamètre.ToString & "'"
                    Dim ItemFind As DataRow() = Me.TblPrTpe.Select(Filter)
                    If ItemFind.Length > 0 Then
                        ' A weld type other than the three listed leaves the default value in
                        ' place.
                        Select Case TypeSoudure
                            Case EuPeTypeSoudure.Mirroir
                                GetTpeSoudure = CType(ItemFind(0), TelreNex.DsAcDatas.Prp_EuTpeRow).SoudureMirroir
                            Case EuPeTypeSoudure.Manchon
                                GetTpeSoudure = CType(ItemFind(0), TelreNex.DsAcDatas.Prp_EuTpeRow).SoudureManchon
                            Case EuPeTypeSoudure.Union
                                GetTpeSoudure = CType(ItemFind(0), TelreNex.DsAcDatas.Prp_EuTpeRow).SoudureUnion
                        End Select
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Uses the same rounding, key check and first-row filter as GetTpeSoudure, but returns the
    ''' article number instead.
    ''' </summary>
    Public Function GetTpeNoArticle(ByVal Diamètre As Double, ByVal DefautValue As String) As String

        GetTpeNoArticle = DefautValue

        Diamètre = Math.Round(Diamètre, m_Luprec)

        Try
            If Me.TblPrTpe.Rows.Count > 0 Then
                If Me.TblPrTpe.Rows.Contains(Diamètre) = True Then
                    Dim Filter As String = "Diamètre ='" & Diamètre.ToString & "'"
                    Dim ItemFind As DataRow() = Me.TblPrTpe.Select(Filter)
                    If ItemFind.Length > 0 Then
                        GetTpeNoArticle = CType(ItemFind(0), TelreNex.DsAcDatas.Prp_EuTpeRow).NoArticle
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Unlike the getters, this has no Try block. If the table has no primary key, the exception
    ''' from Rows.Contains reaches the caller.
    ''' </summary>
    Public Function ExistTpeDiamètre(ByVal Diamètre As Double) As Boolean
        Diamètre = Math.Round(Diamètre, m_Luprec)

        If Me.TblPrTpe.Rows.Count > 0 Then
            Return Me.TblPrTpe.Rows.Contains(Diamètre)
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Mirrors GetTpeSoudure, but reads from the silent pipe table and its row type.
    ''' </summary>
    Public Function GetTpeSilentSoudure(ByVal Diamètre As Double, ByVal TypeSoudure As EuPeTypeSoudure, ByVal DefautValue As Double) As Double

        GetTpeSilentSoudure = DefautValue

        Diamètre = Math.Round(Diamètre, m_Luprec)

        Try
            If Me.TblPrTpeSilent.Rows.Count > 0 Then
                If Me.TblPrTpeSilent.Rows.Contains(Diamètre) = True Then
                    Dim Filter As String = "Diamètre ='" & Diamètre.ToString & "'"
                    Dim ItemFind As DataRow() = Me.TblPrTpeSilent.Select(Filter)
                    If ItemFind.Length > 0 Then
                        Select Case TypeSoudure
                            Case EuPeTypeSoudure.Mirroir
                                GetTpeSilentSoudure = CType(ItemFind(0), TelreNex.DsAcDatas.Prp_EuTpeSilentRow).SoudureMirroir
                            Case EuPeTypeSoudure.Manchon
                                GetTpeSilentSoudure = CType(ItemFind(0), TelreNex.DsAcDatas.Prp_EuTpeSilentRow).SoudureManchon
                            Case EuPeTypeSoudure.Union
                                GetTpeSilentSoudure = CType(ItemFind(0), TelreNex.DsAcDatas.Prp_EuTpeSilentRow).SoudureUnion
                        End Select
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Mirrors GetTpeNoArticle, but reads from the silent pipe table.
    ''' </summary>
    Public Function GetTpeSilentNoArticle(ByVal Diamètre As Double, ByVal DefautValue As String) As String

        GetTpeSilentNoArticle = DefautValue

        Diamètre = Math.Round(Diamètre, m_Luprec)

        Try
            If Me.TblPrTpeSilent.Rows.Count > 0 Then
                If Me.TblPrTpeSilent.Rows.Contains(Diamètre) = True Then
                    Dim Filter As String = "Diamètre ='" & Diamètre.ToString & "'"
                    Dim ItemFind As DataRow() = Me.TblPrTpeSilent.Select(Filter)
                    If ItemFind.Length > 0 Then
                        GetTpeSilentNoArticle = CType(ItemFind(0), TelreNex.DsAcDatas.Prp_EuTpeSilentRow).NoArticle
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Like ExistTpeDiamètre, this lets a primary key exception from the silent table propagate.
    ''' </summary>
    Public Function ExistTpeSilentDiamètre(ByVal Diamètre As Double) As Boolean
        Diamètre = Math.Round(Diamètre, m_Luprec)
        If Me.TblPrTpeSilent.Rows.Count > 0 Then
            Return Me.TblPrTpeSilent.Rows.Contains(Diamètre)
        Else
            Return False
        End If
    End Function
    ' Sleeve (manchon) article number and drawing by diameter, as the pipe lookups above (written for
    ' the build: CsEuTpeUnion calls them).
    Public Function GetMpeNoArticle(ByVal Diamètre As Double, ByVal DefautValue As String) As String
        Return GetMpeValue(Me.TblPrMpe, Diamètre, "NoArticle", DefautValue)
    End Function
    Public Function GetMpeDwgName(ByVal Diamètre As Double, ByVal DefautValue As String) As String
        Return GetMpeValue(Me.TblPrMpe, Diamètre, "DwgName", DefautValue)
    End Function
    Public Function GetMpeSilentNoArticle(ByVal Diamètre As Double, ByVal DefautValue As String) As String
        Return GetMpeValue(Me.TblPrMpeSilent, Diamètre, "NoArticle", DefautValue)
    End Function
    Public Function GetMpeSilentDwgName(ByVal Diamètre As Double, ByVal DefautValue As String) As String
        Return GetMpeValue(Me.TblPrMpeSilent, Diamètre, "DwgName", DefautValue)
    End Function
    ''' <summary>
    ''' Shared helper for the four sleeve getters. It skips the count and Rows.Contains checks, so
    ''' it also works on a table without a primary key. An empty table or an unmatched diameter
    ''' gives an empty array, and DefautValue is returned.
    ''' </summary>
    Private Function GetMpeValue(ByVal Tbl As DataTable, ByVal Diamètre As Double, ByVal ColumnName As String, ByVal DefautValue As String) As String
        GetMpeValue = DefautValue
        Diamètre = Math.Round(Diamètre, m_Luprec)
        Try
            Dim ItemFind As DataRow() = Tbl.Select("Diamètre ='" & Diamètre.ToString & "'")
            ' A DBNull cell also falls back to DefautValue instead of failing inside CStr.
            If ItemFind.Length > 0 AndAlso Not IsDBNull(ItemFind(0)(ColumnName)) Then
                GetMpeValue = CStr(ItemFind(0)(ColumnName))
            End If
        Catch ex As Exception

        End Try
    End Function
End Class

''' <summary>
''' Stores the K values of one cut for one diameter, plus the handle of its label entity.
''' </summary>
Public Class CoupeInfosItem
    Private m_KLabel As String   ' Désigne dans le cas où la coupe affecte plusieurs TPE de diamètre différent la valeur K que contient cette instance de la coupe,
    Private m_KValue As Double
    Private m_KcValue As Double
    ''' <summary>
    ''' This stays 0 until SetAtEtiObjectId stores the Handle value of a label's ObjectId.
    ''' </summary>
    Private m_HandleEti As Long = 0

    Private m_Diamètre As Double ' Désigne le diamètre traite

    Public Property KLabel As String
        Get
            Return Me.m_KLabel
        End Get
        Set(value As String)
            Me.m_KLabel = value
        End Set
    End Property
    Public Property KValue As Double
        Get
            Return Me.m_KValue
        End Get
        Set(value As Double)
            Me.m_KValue = value
        End Set
    End Property
    Public Property KcValue As Double
        Get
            Return Me.m_KcValue
        End Get
        Set(value As Double)
            Me.m_KcValue = value
        End Set
    End Property

    Public Property HandleEti As Long
        Get
            Return Me.m_HandleEti
        End Get
        Set(value As Long)
            Me.m_HandleEti = value
        End Set
    End Property
    Public Property Diamètre As Double
        Get
            Return Me.m_Diamètre
        End Get
        Set(value As Double)
            Me.m_Diamètre = value
        End Set
    End Property

End Class
''' <summary>
''' A CollectionBase typed for CoupeInfosItem. Lookups scan the list in insertion order and compare
''' KLabel values.
''' </summary>
Public Class CoupeInfosColl
    Inherits CollectionBase

    Public Sub New()

    End Sub

    Public Function Add(Item As CoupeInfosItem) As Integer
        Return MyBase.List.Add(Item)
    End Function

    Default Public ReadOnly Property Item(Index As Integer) As CoupeInfosItem
        Get
            Return CType(MyBase.List(Index), CoupeInfosItem)
        End Get
    End Property
    ''' <summary>
    ''' Scans the whole list in order; the match is case-insensitive under Option Compare Text.
    ''' </summary>
    Public Function Contains(ByVal KLabel As String) As Boolean
        If MyBase.List.Count > 0 Then
            For Each Item As CoupeInfosItem In MyBase.List
                If Item.KLabel = KLabel Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns the first item whose label matches, or Nothing when there is none.
    ''' </summary>
    Public Function GetAtItem(ByVal KLabel As String) As CoupeInfosItem
        Dim Item As CoupeInfosItem = Nothing
        If MyBase.List.Count > 0 Then
            For Each Item In MyBase.List
                If Item.KLabel = KLabel Then
                    Return Item
                End If
            Next
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Updates the first item whose label matches Pts.Klabel and removes every later item with the
    ''' same label. It returns the updated item, or Nothing when no item matches; no item is ever
    ''' added. For example, a list A, B, a with Pts.Klabel "A" becomes A, B, and the kept item takes
    ''' the label case given by Pts.
    ''' </summary>
    Public Function SetAtEtiObjectId(ByVal Pts As CsPts, ByVal EtiObjectId As ObjectId) As CoupeInfosItem
        Dim Item As CoupeInfosItem = Nothing
        Dim FindItem As Boolean
        If MyBase.List.Count > 0 Then
            Dim ColSuppr As ArrayList
            Dim Item0 As CoupeInfosItem = Nothing
            Item = Nothing
            ColSuppr = New ArrayList
            For Each Item0 In MyBase.List
                ' Diamètre is not updated here; only the handle, label and K values are
                ' overwritten.
                If Item0.KLabel = Pts.Klabel Then
                    If FindItem Then
                        ColSuppr.Add(Item0)
                    Else
                        FindItem = True
                        With Item0
                            .HandleEti = EtiObjectId.Handle.Value
                            .KLabel = Pts.Klabel
                            .KValue = Pts.Kvalue
                            .KcValue = Pts.KcValue
                            Item = Item0
                        End With
                    End If
                End If
            Next
            ' Duplicates are removed only after the first loop ends, because removing from
            ' MyBase.List inside its For Each would invalidate the enumerator.
            For Each Item0 In ColSuppr
                MyBase.List.Remove(Item0)
            Next
        End If
        Return Item
    End Function

End Class
