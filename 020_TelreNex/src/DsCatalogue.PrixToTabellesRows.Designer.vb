Option Strict Off
Option Explicit On

Partial Public Class DsCatalogue
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Article_PrixRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixHeure() As Single
            Get
                If Me.IsPrixHeureNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tableArticle_Prix.PrixHeureColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.PrixHeureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixMetré() As Single
            Get
                If Me.IsPrixMetréNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tableArticle_Prix.PrixMetréColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.PrixMetréColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixBrut() As Single
            Get
                If Me.IsPrixBrutNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tableArticle_Prix.PrixBrutColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.PrixBrutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixPrefab() As Single
            Get
                If Me.IsPrixPrefabNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tableArticle_Prix.PrixPrefabColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.PrixPrefabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixFixe() As Boolean
            Get
                If Me.IsPrixFixeNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tableArticle_Prix.PrixFixeColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.PrixFixeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FacteurMatériel() As Single
            Get
                Try 
                    Return CType(Me(Me.tableArticle_Prix.FacteurMatérielColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'FacteurMatériel' dans la table 'Article Prix' est DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArticle_Prix.FacteurMatérielColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Article_TexteRowParent() As Article_TexteRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("TexteToPrix")),Article_TexteRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("TexteToPrix"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Article_TabellesRowParent() As Article_TabellesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("TabellesToPrix")),Article_TabellesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("TabellesToPrix"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoTabelleNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.NoTabelleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoTabelleNull()
            Me(Me.tableArticle_Prix.NoTabelleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoSSIVNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.NoSSIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoSSIVNull()
            Me(Me.tableArticle_Prix.NoSSIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoCANNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.NoCANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoCANNull()
            Me(Me.tableArticle_Prix.NoCANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDimensionNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.DimensionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDimensionNull()
            Me(Me.tableArticle_Prix.DimensionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDimension1Null() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.Dimension1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDimension1Null()
            Me(Me.tableArticle_Prix.Dimension1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSaisieNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.SaisieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSaisieNull()
            Me(Me.tableArticle_Prix.SaisieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUnitéNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.UnitéColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUnitéNull()
            Me(Me.tableArticle_Prix.UnitéColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRabaisNetNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.RabaisNetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRabaisNetNull()
            Me(Me.tableArticle_Prix.RabaisNetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFacteurAchatNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.FacteurAchatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFacteurAchatNull()
            Me(Me.tableArticle_Prix.FacteurAchatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTempsPréparationNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.TempsPréparationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTempsPréparationNull()
            Me(Me.tableArticle_Prix.TempsPréparationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTempsFabricationNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.TempsFabricationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTempsFabricationNull()
            Me(Me.tableArticle_Prix.TempsFabricationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTempsMontageNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.TempsMontageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTempsMontageNull()
            Me(Me.tableArticle_Prix.TempsMontageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixNetNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.PrixNetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixNetNull()
            Me(Me.tableArticle_Prix.PrixNetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixRégieNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.PrixRégieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixRégieNull()
            Me(Me.tableArticle_Prix.PrixRégieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixHeureNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.PrixHeureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixHeureNull()
            Me(Me.tableArticle_Prix.PrixHeureColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixMetréNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.PrixMetréColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixMetréNull()
            Me(Me.tableArticle_Prix.PrixMetréColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixBrutNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.PrixBrutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixBrutNull()
            Me(Me.tableArticle_Prix.PrixBrutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixPrefabNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.PrixPrefabColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixPrefabNull()
            Me(Me.tableArticle_Prix.PrixPrefabColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixFixeNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.PrixFixeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixFixeNull()
            Me(Me.tableArticle_Prix.PrixFixeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFacteurMatérielNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Prix.FacteurMatérielColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFacteurMatérielNull()
            Me(Me.tableArticle_Prix.FacteurMatérielColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Article_UnitéRow
        Inherits Global.System.Data.DataRow
        
        Private tableArticle_Unité As Article_UnitéDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArticle_Unité = CType(Me.Table,Article_UnitéDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoUnité() As Short
            Get
                Return CType(Me(Me.tableArticle_Unité.NoUnitéColumn),Short)
            End Get
            Set
                Me(Me.tableArticle_Unité.NoUnitéColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Unité() As String
            Get
                If Me.IsUnitéNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tableArticle_Unité.UnitéColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Unité.UnitéColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUnitéNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Unité.UnitéColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUnitéNull()
            Me(Me.tableArticle_Unité.UnitéColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Article_DimensionRow
        Inherits Global.System.Data.DataRow
        
        Private tableArticle_Dimension As Article_DimensionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArticle_Dimension = CType(Me.Table,Article_DimensionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Tarif() As String
            Get
                Return CType(Me(Me.tableArticle_Dimension.TarifColumn),String)
            End Get
            Set
                Me(Me.tableArticle_Dimension.TarifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EDV() As Short
            Get
                Return CType(Me(Me.tableArticle_Dimension.EDVColumn),Short)
            End Get
            Set
                Me(Me.tableArticle_Dimension.EDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Saisie() As String
            Get
                If Me.IsSaisieNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tableArticle_Dimension.SaisieColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Dimension.SaisieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Dimension() As String
            Get
                If Me.IsDimensionNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tableArticle_Dimension.DimensionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Dimension.DimensionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Article_TarifsRow() As Article_TarifsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("TarifToDimension")),Article_TarifsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("TarifToDimension"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSaisieNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Dimension.SaisieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSaisieNull()
            Me(Me.tableArticle_Dimension.SaisieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDimensionNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Dimension.DimensionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDimensionNull()
            Me(Me.tableArticle_Dimension.DimensionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Article_TabellesRow
        Inherits Global.System.Data.DataRow
        
        Private tableArticle_Tabelles As Article_TabellesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArticle_Tabelles = CType(Me.Table,Article_TabellesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Tarif() As String
            Get
                Return CType(Me(Me.tableArticle_Tabelles.TarifColumn),String)
            End Get
            Set
                Me(Me.tableArticle_Tabelles.TarifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoTabelle() As Short
            Get
                Return CType(Me(Me.tableArticle_Tabelles.NoTabelleColumn),Short)
            End Get
            Set
                Me(Me.tableArticle_Tabelles.NoTabelleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MFmNet() As Single
            Get
                If Me.IsMFmNetNull Then
                    Return CType(1,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MFmNetColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MFmNetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MFmFG() As Single
            Get
                If Me.IsMFmFGNull Then
                    Return CType(0.18,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MFmFGColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MFmFGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MFmRB() As Single
            Get
                If Me.IsMFmRBNull Then
                    Return CType(0.1,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MFmRBColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MFmRBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MFmTVA() As Single
            Get
                If Me.IsMFmTVANull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MFmTVAColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MFmTVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MFmVc() As Single
            Get
                If Me.IsMFmVcNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MFmVcColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MFmVcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MFmFacteur() As Single
            Get
                If Me.IsMFmFacteurNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MFmFacteurColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MFmFacteurColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MSnSN() As Single
            Get
                If Me.IsMSnSNNull Then
                    Return CType(29,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MSnSNColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MSnSNColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
