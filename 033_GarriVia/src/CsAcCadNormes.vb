Option Compare Text
Imports System.Windows.Forms
Imports MelviBex
Imports SSAcShared.CsLayers
Imports TelreNex.DsAcCadNorm
Imports Autodesk.AutoCAD.DatabaseServices
Imports TelreNex
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.EditorInput


''' <summary>
'''Classe de gestion des Alias
''' </summary>
''' <remarks></remarks>
''' <summary>
''' Shared helpers that resolve layer aliases against two alias tables: the drawing's own dataset,
''' written to the drawing's .xrd file, and the central database dataset. Drawing entries take
''' precedence over central ones. Option Compare Text makes every = comparison of strings in this
''' file case-insensitive.
''' </summary>
Public Class CsAcCadNormes
    '##################################################################################
    'Class:Module de gestion des Alias
    '##################################################################################

#Region " Routine ALIAS Calques "
    'Déclaration des routines d'accés aux lignes types
#Region "Routines alias calques"

#Region "Routine de prise en compte des alias Calques "

    ''' <summary>
    ''' A stored layer name that starts with this character has its prefix computed by
    ''' AddCadnormPrefix; the character itself never appears in the result.
    ''' </summary>
    Public Const REPLACE_PREFIX_CAR As String = "%"

    ''' <summary>
    ''' The row filter on an alias name, its quotes doubled so that a name such as "L'ALIAS" is
    ''' matched rather than breaking the expression.
    ''' </summary>
    Private Shared Function AliasNameFilter(ByVal AliasName As String) As String
        Return "AliasName='" & AliasName.Replace("'", "''") & "'"
    End Function


    '''<summary>
    '''Retourne une valeur de retour LayerItem avec les informations de 
    '''colle parameterisée dans le Aliasthèquedes Alias calques de 
    ''' CadNorm 
    ''' Si IsXref Au niveau d'un base de données de dessin  la valeur de l'Alias est de Type Xref
    '''<example> 
    '''<code>
    ''' Objrep = Sscadnorm.CsAcCadNormes.GetAliasLayer("XREF", "LePrefix_XREF",1, MelviBex.TypeCadNorm.Dwg, False)
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="AliasName">De l'Alias</param>
    ''' <param name="DefLayerName">Calque par defaut</param>
    ''' <param name="DefColorIndex">Couleur par defaut</param>
    ''' <returns>LayerItem</returns>
    ''' <remarks>
    ''' Exécute Sub Handler
    ''' </remarks>
    Public Shared Function GetAliasLayer(ByVal AliasName As String, ByVal DefLayerName As String, ByVal DefColorIndex As Short, ByVal TypeCadNorm As TypeCadNorm, ByVal IsXref As Boolean) As LayerItem
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function GetAliasLayer
        '############################################################
        Dim objLayer As New LayerItem
        ' Lookup order is the drawing's alias table first, reloaded from the .xrd file when empty,
        ' then the central database table. A hit in the central table is copied into the drawing
        ' dataset and the .xrd file is rewritten. A plain lookup can therefore change the
        ' drawing's data, and the next lookup then resolves locally.
        Dim Existe As Boolean
        Dim lstLayersXref As MelviBex.LayerColl
        Dim ValueAlias As String = AliasName
        Dim strWhere As String = String.Empty
        ' With IsXref set, only rows in the XREF category match, in both the drawing table and the
        ' central table.
        If IsXref = True Then strWhere = AliasNameFilter(AliasName) & " And " & "Categorie='XREF'"
        If IsXref = False Then strWhere = AliasNameFilter(AliasName)
        ' These defaults are returned when the alias is found nowhere: the given layer name or
        ' "0", and colour index 7 when DefColorIndex is 0. AliasName stays unset, so callers
        ' detect a miss by comparing LayerName with the default they passed.
        objLayer.LayerName = IIf(DefLayerName = String.Empty, "0", DefLayerName).ToString
        objLayer.Freeze = False
        objLayer.LayerOn = True
        objLayer.Lock = False
        objLayer.ColorIndex = IIf(DefColorIndex = 0, 7, DefColorIndex)
        objLayer.LineType = "Continuous"
        objLayer.LineWeight = LineWeight.ByLineWeightDefault
        objLayer.ColorBitmap = Nothing

        Try

            lstLayersXref = LorbeNia.CsLayers.LstLayers(False, False, True)
            Dim objCadNormesData As DsAcCadNorm.CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias
            If objCadNormesData.Rows.Count = 0 Then
                LoadDwgDatasCadNorm(True)
                objCadNormesData = DwgDataSetCadNorm.CadNorm_Alias
            End If
            If objCadNormesData.Rows.Count > 0 Then
                Dim rowsAlias() As DsAcCadNorm.CadNorm_AliasRow = objCadNormesData.Select(strWhere)
                If rowsAlias.Length > 0 Then
                    ' When several rows share the alias, the first row returned by Select is used.
                    Dim rowAlias As CadNorm_AliasRow = rowsAlias(0)
                    Select Case TypeCadNorm
                        Case TypeCadNorm.Dwg
                            'Si le calques existent dans le dessin
                            If lstLayersXref.ExistAliasName(AliasName) = True Then
                                ValueAlias = lstLayersXref.KeyAlias(AliasName).LayerName
                            Else
                                ValueAlias = AddCadnormPrefix(rowAlias.LayerName, rowAlias.Categorie)
                            End If
                        Case TypeCadNorm.XrdCadNorm
                            ' XrdCadNorm returns the CadNorm column value instead of a layer name.
                            ValueAlias = rowAlias.CadNorm
                    End Select
                    With rowAlias
                        objLayer.AliasName = AliasName
                        objLayer.LayerName = ValueAlias
                        objLayer.LayerNewName = ValueAlias
                        objLayer.Freeze = .Freeze
                        objLayer.LayerOn = .LayerOn
                        objLayer.Lock = .Lock
                        objLayer.ColorIndex = .ColorIndex
                        objLayer.LineType = .LineType
                        objLayer.LineWeight = .LineWeight
                        objLayer.ColorBitmap = Nothing
                    End With
                    Existe = True
                End If
            End If

            If Existe = False Then
                ' This is reached only when the drawing table had no matching row. The central
                ' branch does not consult the drawing's layers; for Dwg it always yields the
                ' prefixed standard name.
                If ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                    Dim rowsAlias() As DsAcCadNorm.CadNorm_AliasRow = ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias.Select(strWhere)
                    If rowsAlias.Length > 0 Then
                        Dim rowAlias As CadNorm_AliasRow = rowsAlias(0)
                        Select Case TypeCadNorm
                            Case TypeCadNorm.Dwg
                                ValueAlias = AddCadnormPrefix(rowAlias.LayerName, rowAlias.Categorie)
                            Case TypeCadNorm.XrdCadNorm
                                ValueAlias = rowAlias.CadNorm
                        End Select
                        With rowAlias
                            objLayer.AliasName = AliasName
                            objLayer.LayerName = ValueAlias
                            objLayer.LayerNewName = ValueAlias
                            objLayer.Freeze = .Freeze
                            objLayer.LayerOn = .LayerOn
                            objLayer.Lock = .Lock
                            objLayer.ColorIndex = .ColorIndex
                            objLayer.LineType = .LineType
                            objLayer.LineWeight = .LineWeight
                            objLayer.ColorBitmap = Nothing
                        End With
                        Dim newRow As CadNorm_AliasRow
                        'Ajoute l'Alias dans le fichier .xrd du Dessin
                        newRow = CType(DwgDataSetCadNorm.CadNorm_Alias.NewRow, CadNorm_AliasRow)
                        ' Copying ItemArray gives the new drawing row every column value of the
                        ' central row.
                        newRow.ItemArray = rowAlias.ItemArray
                        DwgDataSetCadNorm.CadNorm_Alias.Rows.Add(newRow)
                        ' The file is written at once, so each alias found only centrally costs
                        ' one .xrd write.
                        objCadNormXrd.WriteXrdCadNorm(DwgDataSetCadNorm)
                        Existe = True
                    End If
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught; filter or data errors reach the caller.
            ' After the message the default item is still returned.
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de l'Alias !.", "Error GetAliasLayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return objLayer

    End Function

    '''<summary>
    '''Retourne une valeur de retour LayerItem avec les informations de 
    '''colle parameterisée dans le Aliasthèquedes Alias calques de 
    ''' CadNorm 
    ''' Si IsXref Au niveau d'un base de données de dessin  la valeur de l'Alias est de Type Xref
    '''<example> 
    '''<code>
    ''' Objrep = Sscadnorm.CsAcCadNormes.GetDbAliasLayer("XREF", "LePrefix_XREF",1, MelviBex.TypeCadNorm.Dwg)
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="AliasName">De l'Alias</param>
    ''' <param name="DefLayerName">Calque par defaut</param>
    ''' <param name="DefColorIndex">Couleur par defaut</param>
    ''' <returns>LayerItem</returns>
    ''' <remarks>
    ''' Exécute Sub Handler
    ''' </remarks>
    Public Shared Function GetDbAliasLayer(ByVal AliasName As String, ByVal DefLayerName As String, ByVal DefColorIndex As Short, ByVal TypeCadNorm As TypeCadNorm) As LayerItem
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function GetDbAliasLayer
        '############################################################
        Dim objLayer As New LayerItem
        ' This overload reads the central database only. It does no drawing lookup and writes
        ' nothing back. For Dwg the name is always the prefixed standard name.
        Dim ValueAlias As String = AliasName
        objLayer.LayerName = IIf(DefLayerName = String.Empty, "0", DefLayerName).ToString
        objLayer.Freeze = False
        objLayer.LayerOn = True
        objLayer.Lock = False
        objLayer.ColorIndex = IIf(DefColorIndex = 0, 7, DefColorIndex)
        objLayer.LineType = "Continuous"
        objLayer.LineWeight = LineWeight.ByLineWeightDefault
        objLayer.ColorBitmap = Nothing

        Try

            If ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                Dim rowsAlias() As DsAcCadNorm.CadNorm_AliasRow = ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias.Select(AliasNameFilter(AliasName))
                If rowsAlias.Length > 0 Then
                    Dim rowAlias As CadNorm_AliasRow = rowsAlias(0)
                    Select Case TypeCadNorm
                        Case TypeCadNorm.Dwg
                            ValueAlias = AddCadnormPrefix(rowAlias.LayerName, rowAlias.Categorie)
                        Case TypeCadNorm.XrdCadNorm
                            ValueAlias = rowAlias.CadNorm
                    End Select
                    With rowAlias
                        objLayer.AliasName = AliasName
                        objLayer.LayerName = ValueAlias
                        objLayer.LayerNewName = ValueAlias
                        objLayer.Freeze = .Freeze
                        objLayer.LayerOn = .LayerOn
                        objLayer.Lock = .Lock
                        objLayer.ColorIndex = .ColorIndex
                        objLayer.LineType = .LineType
                        objLayer.LineWeight = .LineWeight
                        objLayer.ColorBitmap = Nothing
                    End With
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de l'Alias !.", "Error GetDbAliasLayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return objLayer

    End Function

    '''<summary>
    '''Retourne une valeur de retour LayerItem avec les informations de 
    '''colle parameterisée dans le Aliasthèquedes Alias calques de 
    ''' CadNorm 
    ''' Si IsXref Au niveau d'un base de données de dessin  la valeur de l'Alias est de Type Xref
    '''<example> 
    '''<code>
    ''' Objrep = Sscadnorm.CsAcCadNormes.GetDwgAliasLayer("XREF", "LePrefix_XREF",1, MelviBex.TypeCadNorm.Dwg)
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="AliasName">De l'Alias</param>
    ''' <param name="DefLayerName">Calque par defaut</param>
    ''' <param name="DefColorIndex">Couleur par defaut</param>
    ''' <returns>LayerItem</returns>
    ''' <remarks>
    ''' Exécute Sub Handler
    ''' </remarks>
    Public Shared Function GetDwgAliasLayer(ByVal AliasName As String, ByVal DefLayerName As String, ByVal DefColorIndex As Short, ByVal TypeCadNorm As TypeCadNorm) As LayerItem
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function GetDwgAliasLayer
        '############################################################
        Dim objLayer As New LayerItem
        ' This overload reads drawing data only. Unlike the five-argument GetAliasLayer, it has no
        ' central fallback, no XREF filter and no write to the .xrd file.
        Dim lstLayersXref As MelviBex.LayerColl
        Dim ValueAlias As String = AliasName
        objLayer.LayerName = IIf(DefLayerName = String.Empty, "0", DefLayerName).ToString
        objLayer.Freeze = False
        objLayer.LayerOn = True
        objLayer.Lock = False
        objLayer.ColorIndex = IIf(DefColorIndex = 0, 7, DefColorIndex)
        objLayer.LineType = "Continuous"
        objLayer.LineWeight = LineWeight.ByLineWeightDefault
        objLayer.ColorBitmap = Nothing

        Try

            lstLayersXref = LorbeNia.CsLayers.LstLayers(False, False, True)
            Dim objCadNormesData As DsAcCadNorm.CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias
            If objCadNormesData.Rows.Count = 0 Then
                LoadDwgDatasCadNorm(True)
                objCadNormesData = DwgDataSetCadNorm.CadNorm_Alias
            End If
            If objCadNormesData.Rows.Count > 0 Then
                Dim rowsAlias() As DsAcCadNorm.CadNorm_AliasRow = objCadNormesData.Select(AliasNameFilter(AliasName))
                If rowsAlias.Length > 0 Then
                    Dim rowAlias As CadNorm_AliasRow = rowsAlias(0)
                    Select Case TypeCadNorm
                        Case TypeCadNorm.Dwg
                            'Si le calques existent dans le dessin
                            If lstLayersXref.ExistAliasName(AliasName) = True Then
                                ValueAlias = lstLayersXref.KeyAlias(AliasName).LayerName
                            Else
                                ValueAlias = AddCadnormPrefix(rowAlias.LayerName, rowAlias.Categorie)
                            End If
                        Case TypeCadNorm.XrdCadNorm
                            ValueAlias = rowAlias.CadNorm
                    End Select
                    With rowAlias
                        objLayer.AliasName = AliasName
                        objLayer.LayerName = ValueAlias
                        objLayer.LayerNewName = ValueAlias
                        objLayer.Freeze = .Freeze
                        objLayer.LayerOn = .LayerOn
                        objLayer.Lock = .Lock
                        objLayer.ColorIndex = .ColorIndex
                        objLayer.LineType = .LineType
                        objLayer.LineWeight = .LineWeight
                        objLayer.ColorBitmap = Nothing
                    End With
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de l'Alias !.", "Error GetDwgAliasLayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return objLayer

    End Function

    '''<summary>
    '''Retourne une valeur String de retour avec le nom de 
    '''calque  parameterisée dans le dessin ou dans un fichier Aliasthèque
    '''des Alias calques de  CadNorm 
    '''<example> 
    '''<code>
    ''' Dim Str As String
    ''' Str = Sscadnorm.CsAcCadNormes.GetdwgAliasLayer("XREF",MelviBex.TypeCadNorm.XrdCadNorm)</code>
    ''' </example>
    ''' </summary>
    ''' <param name="AliasName">De l'Alias</param>
    ''' <param name="TypeCadNorm">Type de cadnorm: Dwg ou Aliasthèque CadNorm</param>
    ''' <returns>String</returns>
    ''' <remarks>
    ''' Exécute Sub Handler
    ''' </remarks>
    Public Shared Function GetAliasLayer(ByVal AliasName As String, ByVal TypeCadNorm As TypeCadNorm) As String
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function GetAliasLayer
        '############################################################
        Dim LayerName As String = String.Empty
        ' String.Empty is returned when the alias is found nowhere; that empty value is also what
        ' triggers the central fallback below.
        Dim lstLayersXref As MelviBex.LayerColl

        Try

            lstLayersXref = LorbeNia.CsLayers.LstLayers(False, False, True)
            ' Without a drawing dataset, only drawing layers already tied to the alias are
            ' checked.
            If DwgDataSetCadNorm IsNot Nothing Then
                Dim objCadNormesData As DsAcCadNorm.CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias
                If objCadNormesData.Rows.Count = 0 Then
                    LoadDwgDatasCadNorm(True)
                    objCadNormesData = DwgDataSetCadNorm.CadNorm_Alias
                End If
                If objCadNormesData.Rows.Count > 0 Then
                    Dim rowsAlias() As DsAcCadNorm.CadNorm_AliasRow = objCadNormesData.Select(AliasNameFilter(AliasName))
                    If rowsAlias.Length > 0 Then
                        Dim rowAlias As CadNorm_AliasRow = rowsAlias(0)
                        Select Case TypeCadNorm
                            Case TypeCadNorm.Dwg
                                'Si le calques existent dans le dessin
                                If lstLayersXref.ExistAliasName(AliasName) = True Then
                                    LayerName = lstLayersXref.KeyAlias(AliasName).LayerName
                                Else
                                    LayerName = AddCadnormPrefix(rowAlias.LayerName, rowAlias.Categorie)
                                End If
                            Case TypeCadNorm.XrdCadNorm
                                LayerName = rowAlias.CadNorm
                        End Select
                    End If
                End If
            Else If lstLayersXref.Count > 0 Then
                'Si le calques existent dans le dessin
                If lstLayersXref.ExistAliasName(AliasName) = True Then
                    LayerName = lstLayersXref.KeyAlias(AliasName).LayerName
                End If
            End If

            ' An XrdCadNorm hit whose CadNorm column is empty also leads here.
            If LayerName = String.Empty Then

                If ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                    Dim rowsAlias() As DsAcCadNorm.CadNorm_AliasRow = ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias.Select(AliasNameFilter(AliasName))
                    If rowsAlias.Length > 0 Then
                        Dim rowAlias As CadNorm_AliasRow = rowsAlias(0)
                        Select Case TypeCadNorm
                            Case TypeCadNorm.Dwg
                                LayerName = AddCadnormPrefix(rowAlias.LayerName, rowAlias.Categorie)
                            Case TypeCadNorm.XrdCadNorm
                                LayerName = rowAlias.CadNorm
                        End Select
                        Dim newRow As CadNorm_AliasRow

                        'Ajoute l'Alias dans le fichier .xrd du Dessin
                        If DwgDataSetCadNorm IsNot Nothing Then
                            newRow = CType(DwgDataSetCadNorm.CadNorm_Alias.NewRow, CadNorm_AliasRow)
                            newRow.ItemArray = rowAlias.ItemArray
                            DwgDataSetCadNorm.CadNorm_Alias.Rows.Add(newRow)
                            ' When a drawing dataset exists, the central row is copied into it and
                            ' the .xrd file is rewritten, as in the five-argument overload.
                            objCadNormXrd.WriteXrdCadNorm(DwgDataSetCadNorm)
                        End If

                    End If
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de l'Alias !.", "Error GetAliasLayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return LayerName
    End Function

    '''<summary>
    '''Retourne une valeur Boolean True ou False si l'Alias
    ''' est présent dans le Dessin ou dans Aliasthèque d'Alias 
    ''' de Cadnorm   
    '''<example> 
    '''<code>
    ''' If Sscadnorm.CsAcCadNormes.ExistAliasName("XREF") = True
    '''      '...OK
    ''' End If
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="AliasName">De l'Alias</param>
    ''' <returns>Boolean</returns>
    ''' <remarks>
    ''' </remarks>
    Public Shared Function ExistAliasName(ByVal AliasName As String) As Boolean
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function ExistAliasName
        '############################################################
        Dim Existe As Boolean
        ' Returns True when either the drawing table, reloaded when empty, or the central table
        ' has a row with this alias. No category filter or layer check is applied.
        Try
            Dim objCadNormesData As DsAcCadNorm.CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias
            If objCadNormesData.Rows.Count = 0 Then
                LoadDwgDatasCadNorm(True)
                objCadNormesData = DwgDataSetCadNorm.CadNorm_Alias
            End If
            If objCadNormesData.Rows.Count > 0 Then
                ' Compute over no matching rows returns DBNull, not Nothing. The sum of ColorIndex
                ' serves only as an existence test, so a matching alias whose colours sum to zero
                ' still counts as found.
                Dim strObj As Object = objCadNormesData.Compute("Sum([ColorIndex])", AliasNameFilter(AliasName))
                If Not strObj Is Nothing AndAlso Not TypeOf strObj Is DBNull Then
                    Existe = True
                End If
            End If
            If Existe = False Then
                If ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                    Dim objCadNormesBdd As DsAcCadNorm.CadNorm_AliasDataTable = ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias
                    If objCadNormesBdd.Rows.Count > 0 Then
                        Dim strObj As Object = objCadNormesBdd.Compute("Sum([ColorIndex])", AliasNameFilter(AliasName))
                        If Not strObj Is Nothing AndAlso Not TypeOf strObj Is DBNull Then
                            Existe = True
                        End If
                    End If
                End If
            End If


        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de l'Alias !.", "Error ExistAliasName", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Existe
    End Function

    '''<summary>
    '''Retourne une valeur Boolean True ou False si l'Alias
    ''' est présent dans le Dessin ou dans Aliasthèque d'Alias 
    ''' de Cadnorm   
    '''<example> 
    '''<code>
    ''' If Sscadnorm.CsAcCadNormes.ExistDbAliasName("XREF") = True
    '''      '...OK
    ''' End If
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="AliasName">De l'Alias</param>
    ''' <returns>Boolean</returns>
    ''' <remarks>
    ''' </remarks>
    Public Shared Function ExistDbAliasName(ByVal AliasName As String) As Boolean
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function ExistDbAliasName
        '############################################################
        Dim Existe As Boolean
        ' Only the central alias table is searched.
        Try
            If ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                Dim objCadNormesBdd As DsAcCadNorm.CadNorm_AliasDataTable = ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias
                If objCadNormesBdd.Rows.Count > 0 Then
                    Dim strObj As Object = objCadNormesBdd.Compute("Sum([ColorIndex])", AliasNameFilter(AliasName))
                    If Not strObj Is Nothing AndAlso Not TypeOf strObj Is DBNull Then
                        Existe = True
                    End If
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de l'Alias !.", "Error ExistDbAliasName", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Existe
    End Function

    '''<summary>
    '''Retourne une valeur Boolean True ou False si l'Alias
    ''' est présent dans le Dessin.   
    '''<example> 
    '''<code>
    ''' If Sscadnorm.CsAcCadNormes.ExistDwglAliasName("XREF") = True
    '''      '...OK
    ''' End If
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="AliasName">De l'Alias</param>
    ''' <returns>Boolean</returns>
    ''' <remarks>
    ''' </remarks>
    Public Shared Function ExistDwgAliasName(ByVal AliasName As String) As Boolean
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function ExistDwgAliasName
        '############################################################
        Dim Existe As Boolean
        ' Only drawing data is searched, never the central table.
        Dim lstLayersXref As MelviBex.LayerColl

        Try

            lstLayersXref = LorbeNia.CsLayers.LstLayers(False, False, True)
            Dim objCadNormesData As DsAcCadNorm.CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias
            If objCadNormesData.Rows.Count = 0 Then
                LoadDwgDatasCadNorm(True)
                objCadNormesData = DwgDataSetCadNorm.CadNorm_Alias
            End If
            If objCadNormesData.Rows.Count > 0 Then
                Dim strObj As Object = objCadNormesData.Compute("Sum([ColorIndex])", AliasNameFilter(AliasName))
                If strObj Is Nothing Then
                    Existe = lstLayersXref.ExistAliasName(AliasName)
                Else
                    If Not TypeOf strObj Is DBNull Then
                        Existe = True
                    End If
                End If
            Else
                ' When the drawing alias table is still empty after the reload, the answer comes
                ' from the drawing layers tied to the alias.
                Existe = lstLayersXref.ExistAliasName(AliasName)
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de l'Alias !.", "Error ExistDwgAliasName", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Existe

    End Function


#End Region

#Region " Routine de Liste Alias "
    '''<summary>
    '''Retourne une valeur LayerColl 
    '''A partir du Nom du Groupe
    '''<example> 
    '''<code>
    ''' Dim colLayerItem As MelviBex.LayerColl
    ''' colLayerItem = Sscadnorm.CsAcCadNormes.GetAliasLayer("mLayers")</code>
    ''' </example>
    ''' </summary>
    ''' <returns>LayerColl</returns>
    ''' <remarks>
    ''' Exécute Sub Handler
    ''' </remarks>
    Public Shared Function GetAliasLayerColl(Optional ByVal GroupName As String = "") As LayerColl
        '############################################################
        'Class:Module de gestion des Alias
        'Method: GetAliasLayerColl
        '############################################################
        Dim colLayerItem As New LayerColl
        ' Without a group name, the result is every alias of the drawing table, then each central
        ' alias whose name is not already in the list, so a drawing row overrides the central row
        ' with the same alias. With a group name, each group member is resolved through
        ' GetAliasLayer, and members found nowhere are left out.
        Dim rowAliasArray() As CadNorm_AliasRow = {}
        Dim rowGroupeAliasArray() As CadNorm_Groupe_AliasRow = {}

        Try
            Dim tableAlias As DsAcCadNorm.CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias
            If tableAlias.Rows.Count = 0 Then
                LoadDwgDatasCadNorm(True)
                tableAlias = DwgDataSetCadNorm.CadNorm_Alias
            End If
            Dim tableGroupeAlias As DsAcCadNorm.CadNorm_Groupe_AliasDataTable = DwgDataSetCadNorm.CadNorm_Groupe_Alias

            ' The central part further down runs even when the drawing table is empty.
            If tableAlias.Rows.Count > 0 Then
                If GroupName = String.Empty Then
                    rowAliasArray = tableAlias.Select()

                    For Each rowAlias As CadNorm_AliasRow In tableAlias
                        Dim objLayer As New LayerItem
                        With rowAlias
                            ' Here LayerName is always the prefixed standard name; existing
                            ' drawing layer names are not looked up, unlike in the group path.
                            objLayer.LayerName = AddCadnormPrefix(.LayerName, .Categorie)
                            objLayer.AliasName = .AliasName
                            objLayer.CadNormName = .CadNorm
                            objLayer.Freeze = .Freeze
                            objLayer.LayerOn = .LayerOn
                            objLayer.Lock = .Lock
                            objLayer.ColorIndex = .ColorIndex
                            objLayer.LineType = .LineType
                            objLayer.LineWeight = .LineWeight
                            objLayer.ColorBitmap = MelviBex.CsAcColor.GetColorBitmap(.ColorIndex)
                        End With
                        colLayerItem.add(objLayer)
                    Next
                Else
                    rowGroupeAliasArray = tableGroupeAlias.Select("GroupeName='" & GroupName & "'")
                    Dim objLayerRsf As LayerItem
                    Dim countRows As Integer
                    For countRows = 0 To rowGroupeAliasArray.Length - 1
                        ' "_NotFoundLayer" is a sentinel default that GetAliasLayer returns
                        ' unchanged only on a miss; the comparison below ignores case under Option
                        ' Compare Text. Each call may copy a central alias into the drawing and
                        ' rewrite the .xrd file.
                        objLayerRsf = GetAliasLayer(rowGroupeAliasArray(countRows).AliasName, "_NotFoundLayer", 7, MelviBex.TypeCadNorm.Dwg, False)
                        If Not objLayerRsf.LayerName = "_NotFoundLayer" Then
                            colLayerItem.add(objLayerRsf)
                        End If
                    Next
                End If
            End If
            If ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                Dim tableAliasBdd As DsAcCadNorm.CadNorm_AliasDataTable = ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias
                Dim tableGroupeAliasBdd As DsAcCadNorm.CadNorm_Groupe_AliasDataTable = ObjAcDatasServer.DataSetCadNorm.CadNorm_Groupe_Alias
                If tableAliasBdd.Rows.Count > 0 Then
                    If GroupName = String.Empty Then
                        rowAliasArray = tableAliasBdd.Select()

                        For Each rowAlias As CadNorm_AliasRow In tableAliasBdd
                            If Not colLayerItem.ExistAliasName(rowAlias.AliasName) Then
                                Dim objLayer As New LayerItem
                                With rowAlias
                                    objLayer.LayerName = AddCadnormPrefix(.LayerName, .Categorie)
                                    objLayer.AliasName = .AliasName
                                    objLayer.CadNormName = .CadNorm
                                    objLayer.Freeze = .Freeze
                                    objLayer.LayerOn = .LayerOn
                                    objLayer.Lock = .Lock
                                    objLayer.ColorIndex = .ColorIndex
                                    objLayer.LineType = .LineType
                                    objLayer.LineWeight = .LineWeight
                                    objLayer.ColorBitmap = MelviBex.CsAcColor.GetColorBitmap(.ColorIndex)
                                End With
                                colLayerItem.add(objLayer)
                            End If
                        Next
                    Else
                        ' Group membership is read from the central group table here, so groups
                        ' defined only centrally also resolve.
                        rowGroupeAliasArray = tableGroupeAliasBdd.Select("GroupeName='" & GroupName & "'")
                        For Each rowGroupAlias As CadNorm_Groupe_AliasRow In rowGroupeAliasArray
                            If Not colLayerItem.ExistAliasName(rowGroupAlias.AliasName) Then
                                Dim objLayerRsf As LayerItem
                                objLayerRsf = GetAliasLayer(rowGroupAlias.AliasName, "_NotFoundLayer", 7, MelviBex.TypeCadNorm.Dwg, False)
                                If Not objLayerRsf.LayerName = "_NotFoundLayer" Then
                                    colLayerItem.add(objLayerRsf)
                                End If
                            End If
                        Next
                    End If
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de la liste des Alias !.", "Error GetAliasLayerColl", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return colLayerItem

    End Function
    '''<summary>
    '''Retourne une valeur ValueList pour
    '''les Alias du dessin 
    '''<example> 
    '''<code>
    ''' Dim vlst As  Infragistics.Win.ValueList
    ''' vlst = Sscadnorm.CsAcCadNormes.GetValueListAlias
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <returns>ValueList</returns>
    ''' <remarks>
    ''' Exécute Sub Handler
    ''' </remarks>
    Public Shared Function GetValueListAlias() As Infragistics.Win.ValueList

        '############################################################
        'Class:Module de gestion des Alias
        'Method: GetValueListAlias
        '############################################################
        Dim vListAliasLayer As New Infragistics.Win.ValueList
        ' Drawing aliases are added first, and a central alias is skipped when the list already
        ' contains its name. Each item shows the colour image for its ColorIndex.
        Try
            If DwgDataSetCadNorm IsNot Nothing Then
                Dim objCadNormesData As DsAcCadNorm.CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias
                If objCadNormesData.Rows.Count = 0 Then
                    LoadDwgDatasCadNorm(True)
                    objCadNormesData = DwgDataSetCadNorm.CadNorm_Alias
                End If
                If objCadNormesData.Rows.Count > 0 Then
                    For Each Row As CadNorm_AliasRow In objCadNormesData
                        With Row
                            vListAliasLayer.ValueListItems.Add(.AliasName, .AliasName).Appearance.Image = MelviBex.CsAcColor.GetColorBitmap(.ColorIndex)
                        End With
                    Next
                End If
            End If
            If ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                Dim objCadNormesBdd As DsAcCadNorm.CadNorm_AliasDataTable = ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias
                If objCadNormesBdd.Rows.Count > 0 Then
                    For Each Row As CadNorm_AliasRow In objCadNormesBdd
                        With Row
                            If vListAliasLayer.ValueListItems.Contains(Row.AliasName) = False Then
                                vListAliasLayer.ValueListItems.Add(.AliasName, .AliasName).Appearance.Image = MelviBex.CsAcColor.GetColorBitmap(.ColorIndex)
                            End If
                        End With
                    Next
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de la liste des Alias !.", "Error GetListAlias", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return vListAliasLayer

    End Function
#End Region

#Region " Routines de Purge "
    ''' <summary>
    ''' Retourne une valeur Integer avec le nombre d'Alias
    ''' purgé du dessin
    '''<example> 
    '''<code>
    ''' Dim Cmpt As integer 
    ''' Cmpt = Sscadnorm.CsAcCadNormes.PurgeDwgAlias</code>
    ''' </example>
    ''' </summary>
    ''' <returns>Integer</returns>
    ''' <remarks>Sub Handler</remarks>
    Public Shared Function PurgeDwgAlias() As Integer
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Sub PurgeDwgAlias
        '############################################################
        Dim CmptAlias As Integer
        ' Removes drawing alias rows whose prefixed layer name does not exist in the drawing, and
        ' returns how many were removed.
        Try
            'Accepte les changement de ligne puis Ecrit dans le fichier .xrd du dessin
            If DwgDataSetCadNorm IsNot Nothing Then
                DwgDataSetCadNorm.AcceptChanges()
                If DwgDataSetCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                    'Parcours chaque Row
                    Dim RowsCount = DwgDataSetCadNorm.CadNorm_Alias.Rows.Count - 1
                    ' Rows are addressed by index while they are deleted. The AcceptChanges call
                    ' above leaves every row Unchanged, so Delete only marks a row as Deleted and
                    ' the indexes stay stable. An Added row would instead be removed at once,
                    ' shifting the rows after it.
                    For Cpt As Integer = 0 To RowsCount
                        'Si l'Alias n'est pas utilisé on le supprime
                        Dim rowAlias As CadNorm_AliasRow = CType(DwgDataSetCadNorm.CadNorm_Alias.Rows(Cpt), CadNorm_AliasRow)
                        ' Existence is tested with the prefixed name under the current registry
                        ' and header settings. After those settings change, an alias whose layer
                        ' still carries the old prefixed name is purged.
                        If Not LorbeNia.CsLayers.ExistLayer(AddCadnormPrefix(rowAlias.LayerName, rowAlias.Categorie)) Then
                            rowAlias.Delete()
                            CmptAlias = CmptAlias + 1
                        End If
                    Next
                End If
                'Accepte les changement de ligne puis Ecrit dans le fichier .xrd du dessin
                If CmptAlias > 0 Then
                    ' This second AcceptChanges physically removes the rows marked Deleted, so
                    ' they are not written to the .xrd file.
                    DwgDataSetCadNorm.AcceptChanges()
                    objCadNormXrd.WriteXrdCadNorm(DwgDataSetCadNorm)
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de la purge des l'Alias du dessin !.", "Error PurgeDwgAlias", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return CmptAlias

    End Function

#End Region

#Region " Routines CadnormAlias Layer Manquant "
    ''' <summary>
    ''' Retourne une valeur LayerColl 
    ''' etructure(calque) issue du dataTable des Alias
    ''' TypeCadNorm Aliasthèque
    '''<example> 
    '''<code>
    ''' Dim coll As Layercoll 
    ''' coll = Sscadnorm.CsAcCadNormes.CreateCadNormLayerColl(DsAcCadNorm.CadNorm_AliasDataTable)</code>
    ''' </example>
    ''' </summary>
    ''' <param name="AliasDataTable"></param>
    ''' <returns>Layercoll</returns>
    ''' <remarks>
    ''' Exécute Function Handler
    ''' </remarks>
    Public Shared Function CreateCadNormLayerColl(ByVal AliasDataTable As DsAcCadNorm.CadNorm_AliasDataTable) As LayerColl
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function CreateCadNormLayerColl
        '############################################################
        Dim colLayerItem As New LayerColl
        For Each rowAliasLayer As CadNorm_AliasRow In AliasDataTable

            ' Fields of a Deleted row cannot be read without an exception, so those rows are
            ' skipped. ColorBitmap is not set on these items.
            If Not rowAliasLayer.RowState = DataRowState.Deleted Then
                Dim objLayerItem As New LayerItem
                With rowAliasLayer
                    objLayerItem.AliasName = .AliasName
                    objLayerItem.CadNormName = .CadNorm
                    objLayerItem.LayerName = AddCadnormPrefix(.LayerName, .Categorie)
                    objLayerItem.ColorIndex = .ColorIndex
                    objLayerItem.LayerOn = .LayerOn
                    objLayerItem.Freeze = .Freeze
                    objLayerItem.Lock = .Lock
                    objLayerItem.LineType = .LineType
                    objLayerItem.LineWeight = .LineWeight

                End With
                colLayerItem.add(objLayerItem)
            End If
        Next
        Return colLayerItem
    End Function

    '''<summary>
    '''Retourne une valeur LayerColl  
    '''Si des les calques <see cref="getLayersNoMatch" />  qui n'ont pas les mêmes 
    '''propriétés que ceux inscrit dans CadNorm  dans le dessin
    '''<example> 
    '''<code>
    ''' Dim colLayersItem MelviBex.LayerColl 
    ''' colLayersItem = Sscadnorm.CsAcCadNormes.LayersNoMatch(Layercoll , Layercoll , False)</code>
    ''' </example>
    ''' </summary>
    ''' <param name="CadNormLayersColl">Layersoll créer à partir duTypeCadNorm</param>
    ''' <param name="CurLayerColl">Layersoll valeur des Layers du dessin</param>
    ''' <param name="MajLayers">Mise à jour des calques</param>
    ''' <returns>MelviBex.LayerColl</returns>
    ''' <remarks>
    ''' Exécute Function Handler
    ''' </remarks>
    Public Shared Function LayersNoMatch(ByVal CadNormLayersColl As LayerColl, ByVal CurLayerColl As LayerColl, ByVal MajLayers As Boolean) As LayerColl
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function LayersNoMatch()
        '############################################################
        Dim colLayerItem As New LayerColl

        ' Only colour index, lineweight and linetype are compared; freeze, on and lock differences
        ' are not reported.
        Dim existLayerName As Boolean
        Dim existAlias As Boolean

        ' AutoCAD exceptions are swallowed here, and the caller gets the differences collected up
        ' to that point.
        Try
            If CadNormLayersColl IsNot Nothing Then
                For Each objLayerCadN As LayerItem In CadNormLayersColl
                    ' A drawing layer is matched by the standard prefixed name first and by alias
                    ' second.
                    existLayerName = CurLayerColl.ExistLayerName(objLayerCadN.LayerName)
                    existAlias = CurLayerColl.ExistAliasName(objLayerCadN.AliasName)
                    If existLayerName Or existAlias Then
                        Dim objLayerCur As LayerItem = Nothing
                        If existLayerName Then
                            objLayerCur = CurLayerColl.Key(objLayerCadN.LayerName)
                        Else If existAlias Then
                            objLayerCur = CurLayerColl.KeyAlias(objLayerCadN.AliasName)
                        End If
                        ' The list collects the standard items, not the drawing layers they differ
                        ' from.
                        If Not objLayerCur Is Nothing Then
                            If Not objLayerCadN.ColorIndex = objLayerCur.ColorIndex Or Not objLayerCadN.LineWeight = objLayerCur.LineWeight Or Not objLayerCadN.LineType = objLayerCur.LineType Then
                                'Ajoute l'objet réf dans une Liste
                                colLayerItem.add(objLayerCadN)
                                ' The update targets the drawing layer's own name, which can
                                ' differ from the standard name when the match was by alias.
                                If MajLayers = True Then
                                    'Mise à jour des propriétés des calques dans le dessin
                                    LorbeNia.CsLayers.MajLayer(objLayerCur.LayerName, objLayerCadN.ColorIndex, objLayerCadN.LineWeight, objLayerCadN.LineType)
                                End If
                            End If
                        End If
                    End If
                Next
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        End Try
        Return colLayerItem

    End Function

    ''' <summary>
    ''' Retourne une valeur Boolean avec une True 
    ''' si des les calques  qui n'ont pas les mêmes 
    ''' propriétés que ceux inscrit dans CadNorm  dans le dessin
    '''<example> 
    '''<code>
    ''' If Sscadnorm.CsAcCadNormes.GetLayersNoMatch(True,False) = True Then
    '''       '...OK  
    ''' End If       
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="ShowMessage">Affichage du message</param>
    ''' <param name="MajLayers">Calques modifiés</param>
    ''' <returns></returns>
    ''' <remarks>
    ''' Exécute Function Handler
    ''' </remarks>
    Public Shared Function GetLayersNoMatch(ByRef ShowMessage As Boolean, ByVal MajLayers As Boolean) As Boolean
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function GetLayersNoMatch()
        '############################################################
        Dim result As Boolean
        ' Returns False when the drawing has no dataset.
        If Not DwgDataSetCadNorm Is Nothing Then
            'Lecture des calques
            Dim lstLayersCadNorm As MelviBex.LayerColl = CreateCadNormLayerColl(DwgDataSetCadNorm.CadNorm_Alias)
            Dim lstLayersCur As MelviBex.LayerColl = LorbeNia.CsLayers.LstLayers(False, False)
            Dim lstLayersNoMatch As MelviBex.LayerColl = LayersNoMatch(lstLayersCadNorm, lstLayersCur, False)
            ' Returns True when at least one standard layer differs; the warning is shown only
            ' when ShowMessage is set.
            If lstLayersNoMatch.Count > 0 Then
                If ShowMessage Then
                    MessageBox.Show("Des calques n'ont pas les mêmes propriétés que ceux inscrit dans CadNorm !.", "Contrôle les calques Cadnorm", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                result = True
            End If
        End If
        Return result
    End Function

#End Region


#Region "Routine Synchro des Layers du dessin ->XRD"
    ''' <summary>
    '''Synchronisation par association des calques tout calques Alias 
    ''' de la Base de Données vers le dessin ainsi que le dessin vers 
    ''' Dwg Dataset 
    '''Retourne une valeur Integer  avec le nombre d'Alias calques 
    ''' sychronisés dans le base de données ainsi que dans dessin 
    '''Si <see cref="CsAcCadNormXrd.ReadXrdAsError" /> = True alors vérifie s'il y 
    ''' a un problème  de Base de de Données tel qu'il n'est pas à la version 
    ''' du fichier Xrd acceptée par le programme où si <see cref="CsAcCadNormXrd.ExistXrd" /> = False                             
    '''<example> 
    '''<code>
    ''' Dim CntMAJ As Integer
    ''' CntMAJ = Sscadnorm.CsAcCadNormes.SyncDbLayersCadNorm
    ''' </code>
    ''' </example> 
    ''' </summary>
    ''' <returns>Integer</returns>
    ''' <remarks>
    ''' Exécute Function Handler
    ''' </remarks>
    Public Shared Function SyncDbLayersCadNorm() As Integer
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function SyncDbLayersCadNorm()
        '############################################################
        Dim CfgCadNorm As New CsAcCadNormXrd
        ' Reloads the drawing dataset from its .xrd file and adds a drawing alias for every
        ' drawing layer whose name matches a prefixed central alias. It writes the file when any
        ' were added, then tags the alias layers' descriptions. Returns the number added.
        Dim CmptAlias As Integer
        Try
            With CfgCadNorm
                Dim versionDb = .VersionDataBase
                'Lecture de Base de Données Auto-Cadnorm
                Dim dsCadNorm As DsAcCadNorm = .ReadXrdCadNorm
                'Charge les informations à partir du .xrd 
                If Not .ReadXrdAsError Then
                    'Selectionne les données pour charger le .dwgdataset 
                    'à partir du fichier Cadnorm
                    DwgDataSetCadNorm.Clear()
                    ' Clear then Merge reloads the drawing dataset from its .xrd file.
                    ' AcceptChanges marks the loaded rows Unchanged, so only rows added later show
                    ' as Added. When the read reports an error, the in-memory dataset is kept as
                    ' it was.
                    DwgDataSetCadNorm.Merge(dsCadNorm)
                    DwgDataSetCadNorm.AcceptChanges()
                End If

                'Obtient les paramétres de Cadnorm
                Dim CadNorm_UseCatPreFixLayer As Boolean = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKCU, "SSCADNORM", "UseCatPreFixLayer", False)
                Dim CadNorm_UsePreFixLayer As Boolean = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKCU, "SSCADNORM", "UsePreFixLayer", True)
                Dim PreFixLayer As String = String.Empty
                ' The drawing header prefix DwgPrefix wins; the registry DefaultPreFixLayer is
                ' used only when the header value is empty.
                Dim DwgFprefix As String = LorbeNia.CsXrdVariable.DwgGetVar(Of String)("DwgPrefix", String.Empty)
                If DwgFprefix = String.Empty Then
                    PreFixLayer = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKCU, "SSCADNORM", "DefaultPreFixLayer", String.Empty, False)
                Else
                    PreFixLayer = CStr(DwgFprefix)
                End If

                'Parcours les Datatable de la Base de données 
                If ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                    Dim tableAliasDbs As CadNorm_AliasDataTable = ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias
                    'Construit les  Calques avec Préfix dbs afin de les comparer à ceux du dessin
                    Dim lstLyrDbs As New ArrayList
                    For Each rowAliasDbs As CadNorm_AliasRow In tableAliasDbs
                        ' Prefixed names are built once with the settings read above and kept in
                        ' LayerNamePrefix; the description step reads that column back from the
                        ' drawing rows.
                        Dim LayerDbs As String = AddCadnormPrefix(rowAliasDbs.LayerName, PreFixLayer, CadNorm_UsePreFixLayer, CadNorm_UseCatPreFixLayer, rowAliasDbs.Categorie)
                        lstLyrDbs.Add(LayerDbs)
                        rowAliasDbs.LayerNamePrefix = LayerDbs
                    Next

                    'Parcours les tables de Alias déjà contenu dans le dessin
                    Dim tableAliasDwg As CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias
                    'Construit les  Calques avec Préfix Dwg  afin de les comparer à ceux de la BD
                    Dim lstLyrDwg As New ArrayList
                    For Each rowAliasDwg As CadNorm_AliasRow In tableAliasDwg
                        Dim LayerDwg As String = AddCadnormPrefix(rowAliasDwg.LayerName, PreFixLayer, CadNorm_UsePreFixLayer, CadNorm_UseCatPreFixLayer, rowAliasDwg.Categorie)
                        lstLyrDwg.Add(LayerDwg)
                        rowAliasDwg.LayerNamePrefix = LayerDwg
                    Next

                    'Récupére tout les calques du dessin 
                    'pour les comparer à ceux de la BD
                    Dim lstLayCad As MelviBex.LayerColl = LorbeNia.CsLayers.LstLayers(False, False)
                    For Each objLayer1 As MelviBex.LayerItem In lstLayCad
                        'Verifie si le calque n'existe pas dans la table des Alias du dessin
                        'Obtient l'indice du layer dwg si celui de la BD existe
                        If Not lstLyrDwg.Contains(objLayer1.LayerName) Then
                            ' lstLyrDbs was filled in the same order as tableAliasDbs, so the
                            ' index found here is also the row index in tableAliasDbs. Both must
                            ' stay built from one pass over the same table. IndexOf returns the
                            ' first hit, so when two central aliases give the same prefixed name
                            ' the first row wins.
                            Dim ndx As Integer = lstLyrDbs.IndexOf(objLayer1.LayerName)
                            If ndx <> -1 Then
                                'Obtient les lignes correspondante des tables Alias dbs et Alias dwg
                                Dim rowAliasDwg As CadNorm_AliasRow = tableAliasDwg.NewRow
                                Dim rowAliasDbs As CadNorm_AliasRow = tableAliasDbs.Rows(ndx)
                                ' The whole ItemArray is copied, including the LayerNamePrefix
                                ' just computed for the central row.
                                rowAliasDwg.ItemArray = rowAliasDbs.ItemArray
                                'Ajoute l'Alias dans le fichier .xrd du Dessin
                                DwgDataSetCadNorm.CadNorm_Alias.Rows.Add(rowAliasDwg)
                                CmptAlias += 1
                            End If
                        End If
                    Next

                    If CmptAlias > 0 Then
                        'Ecrit tous Layers Alias CadNorm correspondant dans le fichier.xrd du dessin
                        CfgCadNorm.WriteXrdCadNorm(DwgDataSetCadNorm)
                    End If

                    'Modifie la Description de tous les calques Alias CadNorm
                    '------------------------------------------------------------
                    For Each rowAliasDwg As DsAcCadNorm.CadNorm_AliasRow In tableAliasDwg
                        ' This runs over every alias row of the drawing, including the rows just
                        ' added. Each prefixed layer gets a description of the form
                        ' "[ALIAS!name]"; alias "MUR" gives "[ALIAS!MUR]". Rows with an empty
                        ' alias or an empty prefixed name are skipped.
                        If rowAliasDwg.AliasName <> String.Empty AndAlso rowAliasDwg.LayerNamePrefix <> String.Empty Then
                            LorbeNia.CsLayers.LayerDescription(rowAliasDwg.LayerNamePrefix, "[ALIAS!" & rowAliasDwg.AliasName & "]")
                        End If
                    Next
                    ' This is set only when the central table has rows; otherwise, or after a
                    ' caught AutoCAD exception, the function returns 0.
                    SyncDbLayersCadNorm = CmptAlias
                End If
            End With
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de la sychronisation des Alias !." & vbCrLf & ex.Message, "SyncAlias", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Synchronisation par association des calques tout calques Alias 
    ''' du dessin vers Dwg Dataset
    ''' Retourne une valeur Integer  avec le nombre d'Alias calques 
    ''' sychronisés dans le dessin ainsi que le Dataset relatif au dessin
    ''' Si <see cref="CsAcCadNormXrd.ReadXrdAsError" /> = True alors vérifie s'il y 
    ''' a un problème  de Base de de Données tel qu'il n'est pas à la version 
    ''' du fichier Xrd acceptée par le programme où si <see cref="CsAcCadNormXrd.ExistXrd" /> = False 
    '''<example> 
    '''<code>
    ''' Dim CntMAJ As Integer
    ''' CntMAJ = Sscadnorm.CsAcCadNormes.SyncDwgLayersCadNorm
    ''' </code>
    ''' </example> 
    ''' </summary>
    ''' <returns>Integer</returns>
    ''' <remarks>
    ''' Exécute Function Handler
    ''' </remarks>
    Public Shared Function SyncDwgLayersCadNorm() As Integer
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function SyncDwgLayersCadNorm()
        '############################################################
        Dim CfgCadNorm As New CsAcCadNormXrd
        ' Links drawing layers the same way as SyncDbLayersCadNorm but through the two-argument
        ' prefix rule, without updating layer descriptions. Returns the number of aliases added.
        Dim CmptAlias As Integer
        Try
            'Charge les informations de base de données 'AutoCadnorm.mdb'  
            'à partir du .xrd du dessin
            With CfgCadNorm
                Dim versionDb = .VersionDataBase
                'Permet de recharger le dataSet du dessin par rapport aux
                'données du dessin pour éviter de réecrire à chaque fois 
                'la totalité des Alias dans le fichier Xrd  du dessin
                Dim dsCadNorm As DsAcCadNorm = .ReadXrdCadNorm
                'Charge les informations à partir du .xrd 
                If Not .ReadXrdAsError Then
                    'Selectionne les données pour charger le .dwgdataset 
                    'à partir du fichier Cadnorm
                    DwgDataSetCadNorm.Clear()
                    ' The same reload as in SyncDbLayersCadNorm; ExistDwgLayerName below then
                    ' tests against the rows read from the file.
                    DwgDataSetCadNorm.Merge(dsCadNorm)
                    DwgDataSetCadNorm.AcceptChanges()
                End If
                ' Nothing is linked when the central alias table is empty, and the function then
                ' returns 0.
                If ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias.Rows.Count > 0 Then

                    '-1-----------------------------------------------
                    'balye chaque table Alias dbs  
                    Dim tableAliasBdd As CadNorm_AliasDataTable = ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias
                    '-2-----------------------------------------------
                    'alimente le DwgDataset des Alias calques
                    Dim tableAliasDwg As CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias


                    '-3---------------------------------------------------------------------------------
                    'Si le calques du dessin n'existe pas dans les Alias 
                    'du dessin alors on le réference à partir de la BDD
                    'Récupére tout les calques du dessin 
                    'pour les comparer à ceux de la BD
                    Dim lstLayCad As MelviBex.LayerColl = LorbeNia.CsLayers.LstLayers(False, False)
                    ' This links drawing layers whose name equals the prefixed name of a central
                    ' alias but which have no alias in the drawing yet.
                    For Each objLayer4 As MelviBex.LayerItem In lstLayCad
                        ' ExistDwgLayerName and GetDbLayerName each scan a whole alias table and
                        ' reread the registry prefix settings for every row, so this loop costs
                        ' layers times aliases lookups. A row added here is seen by
                        ' ExistDwgLayerName on later passes, so a second layer with the same
                        ' prefixed name adds no duplicate.
                        If Not ExistDwgLayerName(objLayer4.LayerName) Then
                            Dim rowAliasBdd As DsAcCadNorm.CadNorm_AliasRow = GetDbLayerName(objLayer4.LayerName)
                            If Not rowAliasBdd Is Nothing Then
                                'Obtient les lignes correspondante des tables Alias dbs et Alias dwg
                                Dim rowAliasDwg As CadNorm_AliasRow = DwgDataSetCadNorm.CadNorm_Alias.NewRow
                                rowAliasDwg.ItemArray = rowAliasBdd.ItemArray
                                'Ajoute l'Alias dans le fichier .xrd du Dessin
                                DwgDataSetCadNorm.CadNorm_Alias.Rows.Add(rowAliasDwg)
                                CmptAlias += 1
                            End If
                        End If
                    Next
                    If CmptAlias > 0 Then
                        'Ecrit tous Layers Alias CadNorm correspondant dans le fichier.xrd du dessin
                        CfgCadNorm.WriteXrdCadNorm(DwgDataSetCadNorm)
                    End If
                End If
            End With
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de la sychronisation des Alias !." & vbCrLf & ex.Message, "SyncAlias", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return CmptAlias

    End Function

#End Region

#End Region

#Region "Routine Merge des Layers des dessins Autres à la BDD d'Auto-Cadnorm"
    '''<summary>
    '''Routine invoquée à partir de la commande Merge des calques dessin à la base de données
    ''' Retourne une valeur Integer avec le Nombre d'Alias fusionnés 
    ''' permet de synchro les Alias calques de la 
    ''' Base de données Auto-Cadnorm
    '''<example> 
    '''<code>
    ''' Dim CntMAJ As Integer
    ''' CntMAJ = Sscadnorm.CsAcCadNormes.MergeDbToDwg
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <returns>Integer</returns>
    ''' <remarks>
    ''' Exécute Function Handler
    ''' </remarks>
    Public Shared Function MergeDbToDwg() As Integer
        '############################################################
        'Class: CsAcCadNormXrd
        'Method: Function MergeDbToDwg()
        '############################################################
        Dim CfgCadNorm As New CsAcCadNormXrd
        ' An active document is required. The editor is fetched before the Try block, so a missing
        ' document is not handled here.
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor()
        Dim tableAliasBdd As CadNorm_AliasDataTable = ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias
        ' This table is captured before the reload below. DataSet.Clear and Merge keep the same
        ' DataTable objects, so this reference still sees the reloaded rows.
        Dim tableAliasDwg As CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias
        Dim i As Integer

        Try
            With CfgCadNorm
                'Lecture de Base de Données Auto-Cadnorm
                Dim versionDb = .VersionDataBase
                Dim dsCadNorm As DsAcCadNorm = .ReadXrdCadNorm
                'Charge les informations à partir du .xrd 
                If Not .ReadXrdAsError Then
                    'Recharge le dataset du dessin à partir du .xrd 
                    DwgDataSetCadNorm.Clear()
                    ' The drawing rows updated below are the ones just read from the file, not
                    ' earlier unsaved edits.
                    DwgDataSetCadNorm.Merge(dsCadNorm)
                    DwgDataSetCadNorm.AcceptChanges()
                End If
                'L'Alias du dessin est mis à jour par rapport à l’Alias de la BDD 
                For Each rowAliasBdd As CadNorm_AliasRow In tableAliasBdd
                    Dim selectRowAliasDwg() As CadNorm_AliasRow = tableAliasDwg.Select(AliasNameFilter(rowAliasBdd.AliasName))
                    If selectRowAliasDwg.Length > 0 Then
                        'Obtient la ligne des Alias du Dwg à modifier
                        Dim curRowAliasDwg As CadNorm_AliasRow = selectRowAliasDwg(0)
                        With curRowAliasDwg
                            'met à jour dans le DataSet courant
                            .LayerName = rowAliasBdd.LayerName
                            .CadNorm = rowAliasBdd.CadNorm
                            .ColorIndex = rowAliasBdd.ColorIndex
                            .Freeze = rowAliasBdd.Freeze
                            .Lock = rowAliasBdd.Lock
                            .LayerOn = rowAliasBdd.LayerOn
                            .LineType = rowAliasBdd.LineType
                            .LineWeight = rowAliasBdd.LineWeight
                            .Description = rowAliasBdd.Description
                            i += 1
                        End With
                    End If
                Next
            End With
            MergeDbToDwg = i
            ' The .xrd file is rewritten only when at least one alias was updated. The
            ' command-line message is written even when the count is zero.
            If MergeDbToDwg > 0 Then
                'Ecrit tous Layers Alias CadNorm correspondant dans le fichier.xrd du dessin
                CfgCadNorm.WriteXrdCadNorm(DwgDataSetCadNorm)
            End If
            'Affiche un message dans la ligne de commande
            Ed.WriteMessage(vbCrLf & i.ToString & " Alias fusionné(s)...")
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de la fusion des Alias !.", "MergeDbToDwg", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

#End Region

#Region "Routine Gestion des Aliases de la base de données Auto-Cadnorm"

#Region "Routine des Alias de la Base de données Autocadnorm"

    '''<summary>
    '''Retourne une valeur Boolean True ou False si l'Alias calque
    '''existe dans la table Alias de la base de données 
    '''Auto-Cadnorm
    '''<example> 
    '''<code>
    ''' If Sscadnorm.CsAcCadNormes.ExistDbLayerName("XREF = True Then
    '''      '...OK
    ''' End If
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="LayerName">Le nom du calque définie dans la table Alias</param>
    ''' <returns>Boolean</returns>
    ''' <remarks>
    ''' Exécute Function Handler
    ''' </remarks>
    Public Shared Function ExistDbLayerName(ByVal LayerName As String) As Boolean
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function ExistDbLayerName
        '############################################################
        Dim tableAlias As CadNorm_AliasDataTable = ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias
        'Type: Définit le type de base de données = Dbs
        For Each rowLayerAlias As CadNorm_AliasRow In tableAlias
            ' The prefixed name is compared under Option Compare Text, so the match ignores case.
            ' Returns False when nothing matches or the table is empty.
            If AddCadnormPrefix(rowLayerAlias.LayerName, rowLayerAlias.Categorie) = LayerName Then
                Return True
            End If
        Next
    End Function

    '''<summary>
    '''Retourne une valeur CadNorm_AliasRow d'un calque existant 
    '''dans la base de données Auto-Cadnorm 
    '''<example> 
    '''<code>
    ''' Dim rowDbAlias As DsAcCadNorm.CadNorm_AliasRow
    ''' rowDbAlias = Sscadnorm.CsAcCadNormes.GetdbLayerName("XREF")</code>
    ''' </example>
    ''' </summary>
    ''' <param name="LayerName">Le nom du calque définie dans la table Alias</param>
    ''' <returns>DsAcCadNorm.CadNorm_AliasRow</returns>
    ''' <remarks>
    ''' Exécute Function Handler
    ''' </remarks>
    Public Shared Function GetDbLayerName(ByVal LayerName As String) As CadNorm_AliasRow
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function GetDbLayerName
        '############################################################
        Dim rowDbAlias As CadNorm_AliasRow = Nothing
        ' Returns Nothing when no row matches, and the first match wins. The row belongs to the
        ' central table, so callers copy its ItemArray rather than adding the row itself to
        ' another table.
        Dim tableDbAlias As CadNorm_AliasDataTable = ObjAcDatasServer.DataSetCadNorm.CadNorm_Alias

        'Type: Définit le type de base de données = Dbs
        For Each rowLayerAlias As CadNorm_AliasRow In tableDbAlias
            If AddCadnormPrefix(rowLayerAlias.LayerName, rowLayerAlias.Categorie) = LayerName Then
                rowDbAlias = rowLayerAlias
                Exit For
            End If
        Next
        Return rowDbAlias
    End Function

#End Region

#Region "Routine Dwg DataSetAliasCalques"

    '''<summary>
    '''Retourne une valeur Boolean True ou False si l'Alias calque
    '''existe dans la table Alias du dessin
    '''<example> 
    '''<code>
    ''' If Sscadnorm.CsAcCadNormes.ExistDwgLayerName("XREF) = True Then
    '''      '...OK
    ''' End If
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="LayerName">Le nom du calque définie dans la table Alias</param>
    ''' <returns>Boolean</returns>
    ''' <remarks>
    ''' Exécute Function Handler
    ''' </remarks>
    Public Shared Function ExistDwgLayerName(ByVal LayerName As String) As Boolean
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Function ExistDwgLayerName
        '############################################################
        Dim tableAlias As CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias
        ' The drawing table is searched with the same case-insensitive prefixed match;
        ' DwgDataSetCadNorm must be loaded.
        For Each rowLayerAlias As CadNorm_AliasRow In tableAlias
            If AddCadnormPrefix(rowLayerAlias.LayerName, rowLayerAlias.Categorie) = LayerName Then
                Return True
            End If
        Next
    End Function

#End Region

#Region "Routine Préfix Dwg DataSetAliasCalques"

    ''' <summary>
    ''' Routine permettant la gestion du Dwg DataSetAliasCalques
    ''' qui permettera par la Suite  la mise à jour des propriétés des 
    ''' calques dans le dessin
    ''' Retourne une valeur String avec le Nom du calques Préfixés
    ''' en fonction du paramétrage definie par défaut (Entete du Dessin,
    ''' préfix. applicatif, préfix. de la categorie) 
    '''<example> 
    '''<code>
    ''' Dim StrPrefix as String 
    ''' StrPrefix = sscadnorm.CsAcCadNormes.AddCadnormPrefix("FPL (BA09)","XREF")
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="LayerName">Le nom du calque définie dans la table Alias</param>
    ''' <param name="CategorieName">Le nom de la catégorie associé au calque</param>
    ''' <returns>String</returns>
    ''' <remarks>Fonction Handler</remarks>
    Public Shared Function AddCadnormPrefix(ByVal LayerName As String, ByVal CategorieName As String) As String
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Sub AddCadnormPrefix
        '############################################################
        Dim NewLayerName As String = LayerName
        ' The registry default is True here, so prefixing applies when the key is missing. The
        ' settings and the header prefix are read again on every call.
        Dim UsePreFixLayer As Boolean = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKCU, "SSCADNORM", "UsePreFixLayer", True)

        'Si caractére Préfix = "%"
        If UsePreFixLayer = True And LayerName.StartsWith(REPLACE_PREFIX_CAR) = True Then
            'Supprime le Préfix "%" du Nom du calque
            LayerName = LayerName.Substring(1)
            'Obtient le Préfix dans l'entête du Dessin
            Dim DwgFprefix As String = LorbeNia.CsXrdVariable.DwgGetVar(Of String)("DwgPrefix", String.Empty)
            'Charge le Préfix par défaut définie dans le fichier de configuration 
            'Cadnorm  enregistré dans la base de registre
            Dim DefaultPreFixLayer As String = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKCU, "SSCADNORM", "DefaultPreFixLayer", String.Empty, False)
            'Charge le Préfix du dessin ou par défaut
            If DwgFprefix = String.Empty Then
                ' Worked example: "%MUR" with an empty header prefix and DefaultPreFixLayer "ABC_"
                ' gives "ABC_MUR"; with header prefix "LEP_" it gives "LEP_MUR". The prefix is
                ' used as stored, and no separator is added.
                NewLayerName = DefaultPreFixLayer
            Else
                NewLayerName = CStr(DwgFprefix)
            End If
            'Préfix-Categorie sélectionné(créer ou ajouter le nom de la categorie au calques)
            Dim UseCatPreFixLayer As Boolean = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKCU, "SSCADNORM", "UseCatPreFixLayer", False)
            If UseCatPreFixLayer = True Then
                ' The category prefix replaces the header or default prefix rather than adding to
                ' it: "%MUR" in category "XREF" gives "XREF_MUR".
                NewLayerName = CategorieName & "_"
            End If
            'Prefix par Défaut si aucun préfix existant sur un calques
            If DwgFprefix = String.Empty And NewLayerName = String.Empty Then
                ' When the header and default prefixes are both empty, the category is used
                ' anyway: "%MUR" in "XREF" gives "XREF_MUR".
                NewLayerName = CategorieName & "_"
            End If
            'O.K On Ajoute la valeur du préfix d'entête à celle du calque
            NewLayerName += LayerName.Trim
        Else
            ' With prefixing off, only the leading "%" is removed, so "%MUR" gives "MUR". A name
            ' without "%" is always returned unchanged.
            If LayerName.StartsWith(REPLACE_PREFIX_CAR) = True Then
                'Supprime le Préfix du Nom du calque
                LayerName = LayerName.Substring(1)
                NewLayerName = LayerName
            End If
        End If
        ' Only the part after "%" is trimmed, so the prefix keeps any surrounding spaces.
        Return NewLayerName

    End Function

    ''' <summary>
    ''' Retourne une valeur String avec le Nom du calques Préfixés
    ''' en fonction du paramétrage definie par défaut (Entete du Dessin,
    ''' préfix. applicatif, préfix. de la categorie) 
    '''<example> 
    '''<code>
    ''' Dim StrPrefix as String 
    ''' StrPrefix = sscadnorm.CsAcCadNormes.AddCadnormPrefix("FPL (BA09)","LEP","1","1","XREF")
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <param name="LayerName">Le nom du calque définie dans la table Alias</param>
    ''' <param name="PrefixLayer">Le préfix par defaut entete applicatif </param>
    ''' <param name="UsePreFixLayer">Paramètre d'utilisation d'un Préfix </param>
    ''' <param name="UseCatPreFixLayer">Paramètre d'utilisation d'un préfix de categorie à d'un préfix </param>
    ''' <param name="CategorieName">Le nom de la catégorie associé au calque</param>
    ''' <returns>String</returns>
    ''' <remarks>Function handler</remarks>
    Public Shared Function AddCadnormPrefix(ByVal LayerName As String, _
                                            ByVal PrefixLayer As String, _
                                            ByVal UsePreFixLayer As Boolean, _
                                            ByVal UseCatPreFixLayer As Boolean, _
                                            ByVal CategorieName As String) As String
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Sub AddCadnormPrefix
        '############################################################
        Dim NewLayerName As String = LayerName

        'Si Caractére Préfix = "%"
        If UsePreFixLayer = True And LayerName.StartsWith(REPLACE_PREFIX_CAR) = True Then
            'Supprime le Préfix "%" du Nom du calque
            LayerName = LayerName.Substring(1)
            'Préfix-Categorie sélectionné(créer ou ajouter le nom de la categorie au calques)
            If UseCatPreFixLayer Then
                ' Worked example: "%MUR" with PrefixLayer "LEP_" and prefixing on gives "LEP_MUR"
                ' when the category flag is off, and "XREF_MUR" for category "XREF" when it is on.
                ' Unlike the two-argument overload, an empty PrefixLayer gives plain "MUR" with no
                ' category fallback, and the whole result is trimmed.
                NewLayerName = CategorieName & "_" & LayerName
                NewLayerName = NewLayerName.Trim

            Else
                'O.K On Ajoute la valeur du préfix d'entête à celle du calque
                NewLayerName = PrefixLayer & LayerName
                NewLayerName = NewLayerName.Trim
            End If
        Else
            If LayerName.StartsWith(REPLACE_PREFIX_CAR) = True Then
                'Supprime le Préfix du Nom du calque
                LayerName = LayerName.Substring(1)
                NewLayerName = LayerName
            End If
        End If
        Return NewLayerName

    End Function

#End Region

#Region "Routine Layers ObjectID"
    ''' <summary>
    ''' Retourne un Alias pour créer des liens entre les calques 
    ''' modifiés par leur Alias ou des valeurs par defaut  
    '''<example> 
    '''<code>
    ''' Dim mLayerAlias As String = "XREF"
    ''' Dim objLayerId As Object = Sscadnorm.CsAcCadNormes.GetLayersAliasId(mLayerAlias))</code>
    ''' </example>
    ''' </summary>
    ''' <param name="AliasName">Le nom  de l'Alias calque </param>
    ''' <returns>ObjectId</returns>
    ''' <remarks>Fonction Handler</remarks>
    Public Shared Function GetLayersAliasId(ByRef AliasName As String) As ObjectId
        '############################################################
        'Class:Module de gestion des Alias
        'Method: Sub GetLayersAliasId
        '############################################################
        Dim i As Object = LorbeNia.CsLayers.LstLayers(False, False)

    End Function


#End Region
#End Region
#End Region

End Class
