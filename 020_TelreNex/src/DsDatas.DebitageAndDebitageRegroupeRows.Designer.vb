Option Strict Off
Option Explicit On

Partial Public Class DsDatas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sMat_DebitageRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoCAN() As Single
            Get
                If Me.IsNoCANNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Debitage.NoCANColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.NoCANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                If Me.IsNoArticleNull Then
                    Return CType("0",String)
                Else
                    Return CType(Me(Me.tablesMat_Debitage.NoArticleColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Qte() As Double
            Get
                If Me.IsQteNull Then
                    Return CType(1,Double)
                Else
                    Return CType(Me(Me.tablesMat_Debitage.QteColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.QteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MQte() As Double
            Get
                If Me.IsMQteNull Then
                    Return CType(1,Double)
                Else
                    Return CType(Me(Me.tablesMat_Debitage.MQteColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.MQteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Majoration() As Double
            Get
                If Me.IsMajorationNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tablesMat_Debitage.MajorationColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.MajorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Désignation() As String
            Get
                If Me.IsDésignationNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Debitage.DésignationColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.DésignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Unité() As String
            Get
                If Me.IsUnitéNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Debitage.UnitéColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.UnitéColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EDV() As Integer
            Get
                If Me.IsEDVNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablesMat_Debitage.EDVColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.EDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Dimension() As String
            Get
                If Me.IsDimensionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Debitage.DimensionColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.DimensionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoTroncon() As Integer
            Get
                If Me.IsNoTronconNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablesMat_Debitage.NoTronconColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.NoTronconColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Longueur() As Double
            Get
                If Me.IsLongueurNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tablesMat_Debitage.LongueurColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.LongueurColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixNet() As Single
            Get
                If Me.IsPrixNetNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Debitage.PrixNetColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.PrixNetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixBrut() As Single
            Get
                If Me.IsPrixBrutNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Debitage.PrixBrutColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.PrixBrutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixPrefab() As Single
            Get
                If Me.IsPrixPrefabNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Debitage.PrixPrefabColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.PrixPrefabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixTotal() As Single
            Get
                If Me.IsPrixTotalNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Debitage.PrixTotalColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.PrixTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property sMat_EnteteRow() As sMat_EnteteRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("sMat_EnteteToDebitage")),sMat_EnteteRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("sMat_EnteteToDebitage"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsObjectTypeNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.ObjectTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetObjectTypeNull()
            Me(Me.tablesMat_Debitage.ObjectTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTarifNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.TarifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTarifNull()
            Me(Me.tablesMat_Debitage.TarifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoTarifCANNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.NoTarifCANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoTarifCANNull()
            Me(Me.tablesMat_Debitage.NoTarifCANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoCANNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.NoCANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoCANNull()
            Me(Me.tablesMat_Debitage.NoCANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoArticleNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.NoArticleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoArticleNull()
            Me(Me.tablesMat_Debitage.NoArticleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsQteNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.QteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetQteNull()
            Me(Me.tablesMat_Debitage.QteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMQteNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.MQteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMQteNull()
            Me(Me.tablesMat_Debitage.MQteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMajorationNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.MajorationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMajorationNull()
            Me(Me.tablesMat_Debitage.MajorationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDésignationNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.DésignationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDésignationNull()
            Me(Me.tablesMat_Debitage.DésignationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUnitéNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.UnitéColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUnitéNull()
            Me(Me.tablesMat_Debitage.UnitéColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsEDVNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.EDVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetEDVNull()
            Me(Me.tablesMat_Debitage.EDVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDimensionNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.DimensionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDimensionNull()
            Me(Me.tablesMat_Debitage.DimensionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoTronconNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.NoTronconColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoTronconNull()
            Me(Me.tablesMat_Debitage.NoTronconColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLongueurNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.LongueurColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLongueurNull()
            Me(Me.tablesMat_Debitage.LongueurColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixNetNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.PrixNetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixNetNull()
            Me(Me.tablesMat_Debitage.PrixNetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixBrutNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.PrixBrutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixBrutNull()
            Me(Me.tablesMat_Debitage.PrixBrutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixPrefabNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.PrixPrefabColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixPrefabNull()
            Me(Me.tablesMat_Debitage.PrixPrefabColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixTotalNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Debitage.PrixTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixTotalNull()
            Me(Me.tablesMat_Debitage.PrixTotalColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class sMat_DebitageRegroupeRow
        Inherits Global.System.Data.DataRow
        
        Private tablesMat_DebitageRegroupe As sMat_DebitageRegroupeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesMat_DebitageRegroupe = CType(Me.Table,sMat_DebitageRegroupeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoSortie() As String
            Get
                Return CType(Me(Me.tablesMat_DebitageRegroupe.NoSortieColumn),String)
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.NoSortieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Index() As Integer
            Get
                Return CType(Me(Me.tablesMat_DebitageRegroupe.IndexColumn),Integer)
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.IndexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ObjectType() As String
            Get
                If Me.IsObjectTypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.ObjectTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.ObjectTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Tarif() As String
            Get
                If Me.IsTarifNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.TarifColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.TarifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoTarifCAN() As Short
            Get
                If Me.IsNoTarifCANNull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.NoTarifCANColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.NoTarifCANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoCAN() As Single
            Get
                If Me.IsNoCANNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.NoCANColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.NoCANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                If Me.IsNoArticleNull Then
                    Return CType("0",String)
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.NoArticleColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Qte() As Double
            Get
                If Me.IsQteNull Then
                    Return CType(1,Double)
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.QteColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.QteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MQte() As Double
            Get
                If Me.IsMQteNull Then
                    Return CType(1,Double)
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.MQteColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.MQteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Majoration() As Double
            Get
                If Me.IsMajorationNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.MajorationColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.MajorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Désignation() As String
            Get
                If Me.IsDésignationNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.DésignationColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.DésignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Unité() As String
            Get
                If Me.IsUnitéNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.UnitéColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.UnitéColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EDV() As Integer
            Get
                If Me.IsEDVNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.EDVColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.EDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Dimension() As String
            Get
                If Me.IsDimensionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.DimensionColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.DimensionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoTroncon() As Integer
            Get
                If Me.IsNoTronconNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablesMat_DebitageRegroupe.NoTronconColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablesMat_DebitageRegroupe.NoTronconColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
