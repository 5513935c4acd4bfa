Partial Public Class DsPinsert
    Inherits Global.System.Data.DataSet
    
    Partial Public Class pIns_Opt_TypeRow
        Inherits Global.System.Data.DataRow
        
        Private tablepIns_Opt_Type As pIns_Opt_TypeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OSNAPCOORD() As Short
            Get
                If Me.IsOSNAPCOORDNull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.OSNAPCOORDColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.OSNAPCOORDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AcOsmode() As Boolean
            Get
                If Me.IsAcOsmodeNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.AcOsmodeColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.AcOsmodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AcPTSmode() As Boolean
            Get
                If Me.IsAcPTSmodeNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.AcPTSmodeColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.AcPTSmodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AcPolarAng() As Boolean
            Get
                If Me.IsAcPolarAngNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.AcPolarAngColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.AcPolarAngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IsSoudure() As Boolean
            Get
                If Me.IsIsSoudureNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.IsSoudureColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.IsSoudureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FolderPath() As String
            Get
                If Me.IsFolderPathNull Then
                    Return CType("",String)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.FolderPathColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.FolderPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsItemUse() As Integer
            Get
                If Me.IsInsItemUseNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.InsItemUseColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.InsItemUseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property pIns_TypeRowParent() As pIns_TypeRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("pIns_TypeToOptions")),pIns_TypeRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("pIns_TypeToOptions"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInsItemNameNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.InsLayerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInsItemNameNull()
            Me(Me.tablepIns_Opt_Type.InsLayerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInsToLayerNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.InsToLayerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInsToLayerNull()
            Me(Me.tablepIns_Opt_Type.InsToLayerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptRotateNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.OptRotateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptRotateNull()
            Me(Me.tablepIns_Opt_Type.OptRotateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptMirrorNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.OptMirrorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptMirrorNull()
            Me(Me.tablepIns_Opt_Type.OptMirrorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptMoveNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.OptMoveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptMoveNull()
            Me(Me.tablepIns_Opt_Type.OptMoveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptMoveRefNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.OptMoveRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptMoveRefNull()
            Me(Me.tablepIns_Opt_Type.OptMoveRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptExplodeNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.OptExplodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptExplodeNull()
            Me(Me.tablepIns_Opt_Type.OptExplodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsXRefNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.XRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetXRefNull()
            Me(Me.tablepIns_Opt_Type.XRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsYRefNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.YRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetYRefNull()
            Me(Me.tablepIns_Opt_Type.YRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOSMODENull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.OSMODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOSMODENull()
            Me(Me.tablepIns_Opt_Type.OSMODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAUTOSNAPNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.AUTOSNAPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAUTOSNAPNull()
            Me(Me.tablepIns_Opt_Type.AUTOSNAPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPOLARANGNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.POLARANGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPOLARANGNull()
            Me(Me.tablepIns_Opt_Type.POLARANGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPOLARMODENull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.POLARMODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPOLARMODENull()
            Me(Me.tablepIns_Opt_Type.POLARMODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOSNAPCOORDNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.OSNAPCOORDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOSNAPCOORDNull()
            Me(Me.tablepIns_Opt_Type.OSNAPCOORDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAcOsmodeNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.AcOsmodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAcOsmodeNull()
            Me(Me.tablepIns_Opt_Type.AcOsmodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAcPTSmodeNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.AcPTSmodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAcPTSmodeNull()
            Me(Me.tablepIns_Opt_Type.AcPTSmodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAcPolarAngNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.AcPolarAngColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAcPolarAngNull()
            Me(Me.tablepIns_Opt_Type.AcPolarAngColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIsSoudureNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.IsSoudureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIsSoudureNull()
            Me(Me.tablepIns_Opt_Type.IsSoudureColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFolderPathNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.FolderPathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFolderPathNull()
            Me(Me.tablepIns_Opt_Type.FolderPathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInsItemUseNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Type.InsItemUseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInsItemUseNull()
            Me(Me.tablepIns_Opt_Type.InsItemUseColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class pIns_Opt_TypeSymboleRow
        Inherits Global.System.Data.DataRow
        
        Private tablepIns_Opt_TypeSymbole As pIns_Opt_TypeSymboleDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablepIns_Opt_TypeSymbole = CType(Me.Table,pIns_Opt_TypeSymboleDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CFC() As String
            Get
                Return CType(Me(Me.tablepIns_Opt_TypeSymbole.CFCColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.CFCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Materiel() As String
            Get
                Return CType(Me(Me.tablepIns_Opt_TypeSymbole.MaterielColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.MaterielColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Type() As String
            Get
                Return CType(Me(Me.tablepIns_Opt_TypeSymbole.TypeColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TypeSymbole() As String
            Get
                Return CType(Me(Me.tablepIns_Opt_TypeSymbole.TypeSymboleColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.TypeSymboleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsItemName() As String
            Get
                If Me.IsInsItemNameNull Then
                    Return CType("0",String)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.InsLayerNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.InsLayerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsToLayer() As Boolean
            Get
                If Me.IsInsToLayerNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.InsToLayerColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.InsToLayerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptRotate() As Boolean
            Get
                If Me.IsOptRotateNull Then
                    Return CType(True,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.OptRotateColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.OptRotateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptMirror() As Boolean
            Get
                If Me.IsOptMirrorNull Then
                    Return CType(True,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.OptMirrorColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.OptMirrorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptMove() As Boolean
            Get
                If Me.IsOptMoveNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.OptMoveColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.OptMoveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptMoveRef() As Boolean
            Get
                If Me.IsOptMoveRefNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.OptMoveRefColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.OptMoveRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptExplode() As Boolean
            Get
                If Me.IsOptExplodeNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.OptExplodeColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.OptExplodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property XRef() As Double
            Get
                If Me.IsXRefNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.XRefColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.XRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property YRef() As Double
            Get
                If Me.IsYRefNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.YRefColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.YRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OSMODE() As Integer
            Get
                If Me.IsOSMODENull Then
                    Return CType(4133,Integer)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.OSMODEColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.OSMODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTOSNAP() As Short
            Get
                If Me.IsAUTOSNAPNull Then
                    Return CType(63,Short)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.AUTOSNAPColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.AUTOSNAPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POLARANG() As Double
            Get
                If Me.IsPOLARANGNull Then
                    Return CType(90,Double)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.POLARANGColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.POLARANGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POLARMODE() As Short
            Get
                If Me.IsPOLARMODENull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.POLARMODEColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.POLARMODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OSNAPCOORD() As Short
            Get
                If Me.IsOSNAPCOORDNull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.OSNAPCOORDColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.OSNAPCOORDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AcOsmode() As Boolean
            Get
                If Me.IsAcOsmodeNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_TypeSymbole.AcOsmodeColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_TypeSymbole.AcOsmodeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
