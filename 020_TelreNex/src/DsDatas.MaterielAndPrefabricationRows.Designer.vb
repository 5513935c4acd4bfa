Option Strict Off
Option Explicit On

Partial Public Class DsDatas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sMat_ReferenceRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixBrutNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.PrixBrutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixBrutNull()
            Me(Me.tablesMat_Reference.PrixBrutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixPrefabNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.PrixPrefabColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixPrefabNull()
            Me(Me.tablesMat_Reference.PrixPrefabColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixTotalNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.PrixTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixTotalNull()
            Me(Me.tablesMat_Reference.PrixTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsObjectTypeNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.ObjectTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetObjectTypeNull()
            Me(Me.tablesMat_Reference.ObjectTypeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class sMat_MaterielRow
        Inherits Global.System.Data.DataRow
        
        Private tablesMat_Materiel As sMat_MaterielDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesMat_Materiel = CType(Me.Table,sMat_MaterielDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoSortie() As String
            Get
                Return CType(Me(Me.tablesMat_Materiel.NoSortieColumn),String)
            End Get
            Set
                Me(Me.tablesMat_Materiel.NoSortieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Tarif() As String
            Get
                Return CType(Me(Me.tablesMat_Materiel.TarifColumn),String)
            End Get
            Set
                Me(Me.tablesMat_Materiel.TarifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                Return CType(Me(Me.tablesMat_Materiel.NoArticleColumn),String)
            End Get
            Set
                Me(Me.tablesMat_Materiel.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Index() As Integer
            Get
                If Me.IsIndexNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.IndexColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.IndexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoTarifCAN() As Short
            Get
                If Me.IsNoTarifCANNull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.NoTarifCANColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.NoTarifCANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoCAN() As Single
            Get
                If Me.IsNoCANNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.NoCANColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.NoCANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Qte() As Double
            Get
                If Me.IsQteNull Then
                    Return CType(1,Double)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.QteColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.QteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Désignation() As String
            Get
                If Me.IsDésignationNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.DésignationColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.DésignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Unité() As String
            Get
                If Me.IsUnitéNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.UnitéColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.UnitéColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EDV() As Integer
            Get
                If Me.IsEDVNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.EDVColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.EDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Dimension() As String
            Get
                If Me.IsDimensionNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.DimensionColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.DimensionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixNet() As Single
            Get
                If Me.IsPrixNetNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.PrixNetColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.PrixNetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixBrut() As Single
            Get
                If Me.IsPrixBrutNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.PrixBrutColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.PrixBrutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixPrefab() As Single
            Get
                If Me.IsPrixPrefabNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.PrixPrefabColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.PrixPrefabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixTotal() As Single
            Get
                If Me.IsPrixTotalNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.PrixTotalColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.PrixTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ObjectType() As String
            Get
                If Me.IsObjectTypeNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.ObjectTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.ObjectTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MQte() As Double
            Get
                If Me.IsMQteNull Then
                    Return CType(1,Double)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.MQteColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.MQteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Majoration() As Double
            Get
                If Me.IsMajorationNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tablesMat_Materiel.MajorationColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_Materiel.MajorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property sMat_EnteteRow() As sMat_EnteteRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("sMat_EnteteToMateriel")),sMat_EnteteRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("sMat_EnteteToMateriel"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIndexNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.IndexColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIndexNull()
            Me(Me.tablesMat_Materiel.IndexColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoTarifCANNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.NoTarifCANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoTarifCANNull()
            Me(Me.tablesMat_Materiel.NoTarifCANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoCANNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.NoCANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoCANNull()
            Me(Me.tablesMat_Materiel.NoCANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsQteNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.QteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetQteNull()
            Me(Me.tablesMat_Materiel.QteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDésignationNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.DésignationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDésignationNull()
            Me(Me.tablesMat_Materiel.DésignationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUnitéNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.UnitéColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUnitéNull()
            Me(Me.tablesMat_Materiel.UnitéColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsEDVNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.EDVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetEDVNull()
            Me(Me.tablesMat_Materiel.EDVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDimensionNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.DimensionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDimensionNull()
            Me(Me.tablesMat_Materiel.DimensionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixNetNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.PrixNetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixNetNull()
            Me(Me.tablesMat_Materiel.PrixNetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixBrutNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.PrixBrutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixBrutNull()
            Me(Me.tablesMat_Materiel.PrixBrutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixPrefabNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.PrixPrefabColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixPrefabNull()
            Me(Me.tablesMat_Materiel.PrixPrefabColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixTotalNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.PrixTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixTotalNull()
            Me(Me.tablesMat_Materiel.PrixTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsObjectTypeNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.ObjectTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetObjectTypeNull()
            Me(Me.tablesMat_Materiel.ObjectTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMQteNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.MQteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMQteNull()
            Me(Me.tablesMat_Materiel.MQteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMajorationNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Materiel.MajorationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMajorationNull()
            Me(Me.tablesMat_Materiel.MajorationColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class sMat_PrefabricationRow
        Inherits Global.System.Data.DataRow
        
        Private tablesMat_Prefabrication As sMat_PrefabricationDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesMat_Prefabrication = CType(Me.Table,sMat_PrefabricationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoSortie() As String
            Get
                Return CType(Me(Me.tablesMat_Prefabrication.NoSortieColumn),String)
            End Get
            Set
                Me(Me.tablesMat_Prefabrication.NoSortieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Index() As Integer
            Get
                Return CType(Me(Me.tablesMat_Prefabrication.IndexColumn),Integer)
            End Get
            Set
                Me(Me.tablesMat_Prefabrication.IndexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Tarif() As String
            Get
                If Me.IsTarifNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tablesMat_Prefabrication.TarifColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Prefabrication.TarifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoTarifCAN() As Short
            Get
                If Me.IsNoTarifCANNull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tablesMat_Prefabrication.NoTarifCANColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablesMat_Prefabrication.NoTarifCANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoCAN() As Single
            Get
                If Me.IsNoCANNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Prefabrication.NoCANColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Prefabrication.NoCANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                If Me.IsNoArticleNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tablesMat_Prefabrication.NoArticleColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Prefabrication.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Qte() As Double
            Get
                If Me.IsQteNull Then
                    Return CType(1,Double)
                Else
                    Return CType(Me(Me.tablesMat_Prefabrication.QteColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_Prefabrication.QteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Désignation() As String
            Get
                If Me.IsDésignationNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tablesMat_Prefabrication.DésignationColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Prefabrication.DésignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Unité() As String
            Get
                If Me.IsUnitéNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tablesMat_Prefabrication.UnitéColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Prefabrication.UnitéColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EDV() As Integer
            Get
                If Me.IsEDVNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablesMat_Prefabrication.EDVColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablesMat_Prefabrication.EDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Dimension() As String
            Get
                If Me.IsDimensionNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tablesMat_Prefabrication.DimensionColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Prefabrication.DimensionColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
