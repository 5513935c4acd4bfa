Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DsDatas
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DsDatas"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsDatas.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablesMat_Entete = New sMat_EnteteDataTable()
        MyBase.Tables.Add(Me.tablesMat_Entete)
        Me.tablesMat_Reference = New sMat_ReferenceDataTable()
        MyBase.Tables.Add(Me.tablesMat_Reference)
        Me.tablesMat_Materiel = New sMat_MaterielDataTable()
        MyBase.Tables.Add(Me.tablesMat_Materiel)
        Me.tablesMat_Prefabrication = New sMat_PrefabricationDataTable()
        MyBase.Tables.Add(Me.tablesMat_Prefabrication)
        Me.tablesCom_Client = New sCom_ClientDataTable()
        MyBase.Tables.Add(Me.tablesCom_Client)
        Me.tablesCom_Contact = New sCom_ContactDataTable()
        MyBase.Tables.Add(Me.tablesCom_Contact)
        Me.tablesCom_Objet = New sCom_ObjetDataTable()
        MyBase.Tables.Add(Me.tablesCom_Objet)
        Me.tablesCom_CodePostal = New sCom_CodePostalDataTable()
        MyBase.Tables.Add(Me.tablesCom_CodePostal)
        Me.tablesCom_Etiquette = New sCom_EtiquetteDataTable()
        MyBase.Tables.Add(Me.tablesCom_Etiquette)
        Me.tablesCom_Etiquette_Catégorie = New sCom_Etiquette_CatégorieDataTable()
        MyBase.Tables.Add(Me.tablesCom_Etiquette_Catégorie)
        Me.tablesCom_CodePays = New sCom_CodePaysDataTable()
        MyBase.Tables.Add(Me.tablesCom_CodePays)
        Me.tablesMat_Debitage = New sMat_DebitageDataTable()
        MyBase.Tables.Add(Me.tablesMat_Debitage)
        Me.tablesMat_DebitageRegroupe = New sMat_DebitageRegroupeDataTable()
        MyBase.Tables.Add(Me.tablesMat_DebitageRegroupe)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("sMat_EnteteToReference", New Global.System.Data.DataColumn() {Me.tablesMat_Entete.NoSortieColumn}, New Global.System.Data.DataColumn() {Me.tablesMat_Reference.NoSortieColumn})
        Me.tablesMat_Reference.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("sMat_EnteteToMateriel", New Global.System.Data.DataColumn() {Me.tablesMat_Entete.NoSortieColumn}, New Global.System.Data.DataColumn() {Me.tablesMat_Materiel.NoSortieColumn})
        Me.tablesMat_Materiel.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("sMat_EnteteToPrefabrication", New Global.System.Data.DataColumn() {Me.tablesMat_Entete.NoSortieColumn}, New Global.System.Data.DataColumn() {Me.tablesMat_Prefabrication.NoSortieColumn})
        Me.tablesMat_Prefabrication.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("ClientsToContact", New Global.System.Data.DataColumn() {Me.tablesCom_Client.NoClientColumn}, New Global.System.Data.DataColumn() {Me.tablesCom_Contact.NoClientColumn})
        Me.tablesCom_Contact.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("ClientsToObjet", New Global.System.Data.DataColumn() {Me.tablesCom_Client.NoClientColumn}, New Global.System.Data.DataColumn() {Me.tablesCom_Objet.NoClientColumn})
        Me.tablesCom_Objet.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("sComEtiquetteToCatégories", New Global.System.Data.DataColumn() {Me.tablesCom_Etiquette_Catégorie.CatégorieColumn}, New Global.System.Data.DataColumn() {Me.tablesCom_Etiquette.CatégorieColumn})
        Me.tablesCom_Etiquette.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("sMat_EnteteToDebitage", New Global.System.Data.DataColumn() {Me.tablesMat_Entete.NoSortieColumn}, New Global.System.Data.DataColumn() {Me.tablesMat_Debitage.NoSortieColumn})
        Me.tablesMat_Debitage.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationsMat_EnteteToReference = New Global.System.Data.DataRelation("sMat_EnteteToReference", New Global.System.Data.DataColumn() {Me.tablesMat_Entete.NoSortieColumn}, New Global.System.Data.DataColumn() {Me.tablesMat_Reference.NoSortieColumn}, false)
        Me.Relations.Add(Me.relationsMat_EnteteToReference)
        Me.relationsMat_EnteteToMateriel = New Global.System.Data.DataRelation("sMat_EnteteToMateriel", New Global.System.Data.DataColumn() {Me.tablesMat_Entete.NoSortieColumn}, New Global.System.Data.DataColumn() {Me.tablesMat_Materiel.NoSortieColumn}, false)
        Me.Relations.Add(Me.relationsMat_EnteteToMateriel)
        Me.relationsMat_EnteteToPrefabrication = New Global.System.Data.DataRelation("sMat_EnteteToPrefabrication", New Global.System.Data.DataColumn() {Me.tablesMat_Entete.NoSortieColumn}, New Global.System.Data.DataColumn() {Me.tablesMat_Prefabrication.NoSortieColumn}, false)
        Me.Relations.Add(Me.relationsMat_EnteteToPrefabrication)
        Me.relationClientsToContact = New Global.System.Data.DataRelation("ClientsToContact", New Global.System.Data.DataColumn() {Me.tablesCom_Client.NoClientColumn}, New Global.System.Data.DataColumn() {Me.tablesCom_Contact.NoClientColumn}, false)
        Me.Relations.Add(Me.relationClientsToContact)
        Me.relationClientsToObjet = New Global.System.Data.DataRelation("ClientsToObjet", New Global.System.Data.DataColumn() {Me.tablesCom_Client.NoClientColumn}, New Global.System.Data.DataColumn() {Me.tablesCom_Objet.NoClientColumn}, false)
        Me.Relations.Add(Me.relationClientsToObjet)
        Me.relationsComEtiquetteToCatégories = New Global.System.Data.DataRelation("sComEtiquetteToCatégories", New Global.System.Data.DataColumn() {Me.tablesCom_Etiquette_Catégorie.CatégorieColumn}, New Global.System.Data.DataColumn() {Me.tablesCom_Etiquette.CatégorieColumn}, false)
        Me.Relations.Add(Me.relationsComEtiquetteToCatégories)
        Me.relationsMat_EnteteToDebitage = New Global.System.Data.DataRelation("sMat_EnteteToDebitage", New Global.System.Data.DataColumn() {Me.tablesMat_Entete.NoSortieColumn}, New Global.System.Data.DataColumn() {Me.tablesMat_Debitage.NoSortieColumn}, false)
        Me.Relations.Add(Me.relationsMat_EnteteToDebitage)
        Me.relationsMat_EnteteToDebitageRegroupe = New Global.System.Data.DataRelation("sMat_EnteteToDebitageRegroupe", New Global.System.Data.DataColumn() {Me.tablesMat_Entete.NoSortieColumn}, New Global.System.Data.DataColumn() {Me.tablesMat_DebitageRegroupe.NoSortieColumn}, false)
        Me.Relations.Add(Me.relationsMat_EnteteToDebitageRegroupe)
        Me.relationsCom_ClientToMat_Entete = New Global.System.Data.DataRelation("sCom_ClientToMat_Entete", New Global.System.Data.DataColumn() {Me.tablesCom_Client.NoClientColumn}, New Global.System.Data.DataColumn() {Me.tablesMat_Entete.NoClientColumn}, false)
        Me.Relations.Add(Me.relationsCom_ClientToMat_Entete)
        Me.relationsCom_ObjetToMat_Entete = New Global.System.Data.DataRelation("sCom_ObjetToMat_Entete", New Global.System.Data.DataColumn() {Me.tablesCom_Objet.ObjetColumn}, New Global.System.Data.DataColumn() {Me.tablesMat_Entete.ObjetColumn}, false)
        Me.Relations.Add(Me.relationsCom_ObjetToMat_Entete)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesMat_Entete() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesMat_Reference() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesMat_Materiel() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesMat_Prefabrication() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesCom_Client() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesCom_Contact() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesCom_Objet() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesCom_CodePostal() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesCom_Etiquette() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesCom_Etiquette_Catégorie() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesCom_CodePays() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesMat_Debitage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializesMat_DebitageRegroupe() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsDatas = New DsDatas()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class sMat_EnteteDataTable
        Inherits Global.System.Data.TypedTableBase(Of sMat_EnteteRow)
        
        Private columnNoSortie As Global.System.Data.DataColumn
        
        Private columnDate As Global.System.Data.DataColumn
        
        Private columnQte As Global.System.Data.DataColumn
        
        Private columnDwgName As Global.System.Data.DataColumn
        
        Private columnNoClient As Global.System.Data.DataColumn
        
        Private columnObjet As Global.System.Data.DataColumn
        
        Private columnNoAffaire As Global.System.Data.DataColumn
        
        Private columnChantier As Global.System.Data.DataColumn
        
        Private columnDésignation As Global.System.Data.DataColumn
        
        Private columnRemLstMat As Global.System.Data.DataColumn
        
        Private columnRemLstPref As Global.System.Data.DataColumn
        
        Private columnMajorationMat As Global.System.Data.DataColumn
        
        Private columnMajorationPref As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "sMat_Entete"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NoSortieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoSortie
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property QteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DwgNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDwgName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NoClientColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoClient
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ObjetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnObjet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NoAffaireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoAffaire
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ChantierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChantier
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DésignationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDésignation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RemLstMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemLstMat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RemLstPrefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemLstPref
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MajorationMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMajorationMat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MajorationPrefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMajorationPref
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As sMat_EnteteRow
            Get
                Return CType(Me.Rows(index),sMat_EnteteRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_EnteteRowChanging As sMat_EnteteRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_EnteteRowChanged As sMat_EnteteRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_EnteteRowDeleting As sMat_EnteteRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_EnteteRowDeleted As sMat_EnteteRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddsMat_EnteteRow(ByVal row As sMat_EnteteRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
