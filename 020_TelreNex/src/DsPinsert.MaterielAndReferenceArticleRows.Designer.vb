Option Strict Off
Option Explicit On

Partial Public Class DsPinsert
    Inherits Global.System.Data.DataSet
    
    Partial Public Class pIns_MaterielRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property URL() As String
            Get
                If Me.IsURLNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Materiel.URLColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Materiel.URLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property URLlabel() As String
            Get
                If Me.IsURLlabelNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Materiel.URLlabelColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Materiel.URLlabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NotList() As Boolean
            Get
                If Me.IsNotListNull Then
                    Return False
                Else
                    Return CType(Me(Me.tablepIns_Materiel.NotListColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Materiel.NotListColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Create() As String
            Get
                If Me.IsCreateNull Then
                    Return "USER"
                Else
                    Return CType(Me(Me.tablepIns_Materiel.CreateColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Materiel.CreateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FolderPath() As String
            Get
                If Me.IsFolderPathNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Materiel.FolderPathColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Materiel.FolderPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsItemName() As String
            Get
                If Me.IsInsItemNameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Materiel.InsLayerNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Materiel.InsLayerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IsSoudure() As Boolean
            Get
                If Me.IsIsSoudureNull Then
                    Return False
                Else
                    Return CType(Me(Me.tablepIns_Materiel.IsSoudureColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Materiel.IsSoudureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsItemUse() As Integer
            Get
                If Me.IsInsItemUseNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablepIns_Materiel.InsItemUseColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablepIns_Materiel.InsItemUseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsToLayer() As Boolean
            Get
                If Me.IsInsToLayerNull Then
                    Return False
                Else
                    Return CType(Me(Me.tablepIns_Materiel.InsToLayerColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Materiel.InsToLayerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsURLNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Materiel.URLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetURLNull()
            Me(Me.tablepIns_Materiel.URLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsURLlabelNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Materiel.URLlabelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetURLlabelNull()
            Me(Me.tablepIns_Materiel.URLlabelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNotListNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Materiel.NotListColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNotListNull()
            Me(Me.tablepIns_Materiel.NotListColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCreateNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Materiel.CreateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCreateNull()
            Me(Me.tablepIns_Materiel.CreateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFolderPathNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Materiel.FolderPathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFolderPathNull()
            Me(Me.tablepIns_Materiel.FolderPathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInsItemNameNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Materiel.InsLayerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInsItemNameNull()
            Me(Me.tablepIns_Materiel.InsLayerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIsSoudureNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Materiel.IsSoudureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIsSoudureNull()
            Me(Me.tablepIns_Materiel.IsSoudureColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInsItemUseNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Materiel.InsItemUseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInsItemUseNull()
            Me(Me.tablepIns_Materiel.InsItemUseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInsToLayerNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Materiel.InsToLayerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInsToLayerNull()
            Me(Me.tablepIns_Materiel.InsToLayerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetpIns_Opt_MaterielRows() As pIns_Opt_MaterielRow()
            If (Me.Table.ChildRelations("pIns_MaterielToOptions") Is Nothing) Then
                Return New pIns_Opt_MaterielRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("pIns_MaterielToOptions")),pIns_Opt_MaterielRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetpIns_TypeRows() As pIns_TypeRow()
            If (Me.Table.ChildRelations("pIns_MaterielToType") Is Nothing) Then
                Return New pIns_TypeRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("pIns_MaterielToType")),pIns_TypeRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class pIns_Reference_ArticleRow
        Inherits Global.System.Data.DataRow
        
        Private tablepIns_Reference_Article As pIns_Reference_ArticleDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablepIns_Reference_Article = CType(Me.Table,pIns_Reference_ArticleDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FolderPath() As String
            Get
                Return CType(Me(Me.tablepIns_Reference_Article.FolderPathColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Reference_Article.FolderPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DwgName() As String
            Get
                Return CType(Me(Me.tablepIns_Reference_Article.DwgNameColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Reference_Article.DwgNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Tarif() As String
            Get
                Return CType(Me(Me.tablepIns_Reference_Article.TarifColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Reference_Article.TarifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                Return CType(Me(Me.tablepIns_Reference_Article.NoArticleColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Reference_Article.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Désignation() As String
            Get
                If Me.IsDésignationNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Reference_Article.DésignationColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Reference_Article.DésignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Dimension() As String
            Get
                If Me.IsDimensionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Reference_Article.DimensionColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Reference_Article.DimensionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TexteEti() As String
            Get
                If Me.IsTexteEtiNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Reference_Article.TexteEtiColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Reference_Article.TexteEtiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Qte() As Single
            Get
                If Me.IsQteNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablepIns_Reference_Article.QteColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablepIns_Reference_Article.QteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoPrincipal() As Boolean
            Get
                If Me.IsNoPrincipalNull Then
                    Return False
                Else
                    Return CType(Me(Me.tablepIns_Reference_Article.NoPrincipalColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Reference_Article.NoPrincipalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property pIns_ListInsertRowParent() As Pins_ListInsertRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("ListInsertToReference")),Pins_ListInsertRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("ListInsertToReference"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDésignationNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Reference_Article.DésignationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDésignationNull()
            Me(Me.tablepIns_Reference_Article.DésignationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDimensionNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Reference_Article.DimensionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDimensionNull()
            Me(Me.tablepIns_Reference_Article.DimensionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTexteEtiNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Reference_Article.TexteEtiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTexteEtiNull()
            Me(Me.tablepIns_Reference_Article.TexteEtiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsQteNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Reference_Article.QteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetQteNull()
            Me(Me.tablepIns_Reference_Article.QteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoPrincipalNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Reference_Article.NoPrincipalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoPrincipalNull()
            Me(Me.tablepIns_Reference_Article.NoPrincipalColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class pIns_Opt_MaterielRow
        Inherits Global.System.Data.DataRow
        
        Private tablepIns_Opt_Materiel As pIns_Opt_MaterielDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablepIns_Opt_Materiel = CType(Me.Table,pIns_Opt_MaterielDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CFC() As String
            Get
                Return CType(Me(Me.tablepIns_Opt_Materiel.CFCColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.CFCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Materiel() As String
            Get
                Return CType(Me(Me.tablepIns_Opt_Materiel.MaterielColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.MaterielColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsItemName() As String
            Get
                If Me.IsInsItemNameNull Then
                    Return "0"
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.InsLayerNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.InsLayerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IsSoudure() As Boolean
            Get
                If Me.IsIsSoudureNull Then
                    Return False
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.IsSoudureColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.IsSoudureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptTriListInsert() As Short
            Get
                If Me.IsOptTriListInsertNull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.OptTriListInsertColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.OptTriListInsertColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsToLayer() As Boolean
            Get
                If Me.IsInsToLayerNull Then
                    Return False
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.InsToLayerColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.InsToLayerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptRotate() As Boolean
            Get
                If Me.IsOptRotateNull Then
                    Return True
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.OptRotateColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.OptRotateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptMirror() As Boolean
            Get
                If Me.IsOptMirrorNull Then
                    Return True
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.OptMirrorColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.OptMirrorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptMove() As Boolean
            Get
                If Me.IsOptMoveNull Then
                    Return False
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.OptMoveColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.OptMoveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptMoveRef() As Boolean
            Get
                If Me.IsOptMoveRefNull Then
                    Return False
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.OptMoveRefColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.OptMoveRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptExplode() As Boolean
            Get
                If Me.IsOptExplodeNull Then
                    Return False
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.OptExplodeColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.OptExplodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property XRef() As Double
            Get
                If Me.IsXRefNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.XRefColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.XRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property YRef() As Double
            Get
                If Me.IsYRefNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.YRefColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.YRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OSMODE() As Integer
            Get
                If Me.IsOSMODENull Then
                    Return 4133
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.OSMODEColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.OSMODEColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
