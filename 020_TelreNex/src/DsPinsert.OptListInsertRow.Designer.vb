Option Strict Off
Option Explicit On

Partial Public Class DsPinsert
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class pIns_Opt_ListInsertRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FolderPath() As String
            Get
                Return CType(Me(Me.tablepIns_Opt_ListInsert.FolderPathColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.FolderPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DwgName() As String
            Get
                Return CType(Me(Me.tablepIns_Opt_ListInsert.DwgNameColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.DwgNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsToLayer() As Boolean
            Get
                If Me.IsInsToLayerNull Then
                    Return false
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.InsToLayerColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.InsToLayerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsItemName() As String
            Get
                If Me.IsInsItemNameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.InsLayerNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.InsLayerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DynBlockName() As String
            Get
                If Me.IsDynBlockNameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.DynBlockNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.DynBlockNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IsSoudure() As Boolean
            Get
                If Me.IsIsSoudureNull Then
                    Return false
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.IsSoudureColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.IsSoudureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IsDynamic() As Boolean
            Get
                If Me.IsIsDynamicNull Then
                    Return false
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.IsDynamicColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.IsDynamicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptRotate() As Boolean
            Get
                If Me.IsOptRotateNull Then
                    Return true
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.OptRotateColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.OptRotateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptMirror() As Boolean
            Get
                If Me.IsOptMirrorNull Then
                    Return true
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.OptMirrorColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.OptMirrorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptMove() As Boolean
            Get
                If Me.IsOptMoveNull Then
                    Return false
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.OptMoveColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.OptMoveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptMoveRef() As Boolean
            Get
                If Me.IsOptMoveRefNull Then
                    Return false
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.OptMoveRefColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.OptMoveRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptExplode() As Boolean
            Get
                If Me.IsOptExplodeNull Then
                    Return false
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.OptExplodeColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.OptExplodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property XRef() As Double
            Get
                If Me.IsXRefNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.XRefColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.XRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property YRef() As Double
            Get
                If Me.IsYRefNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.YRefColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.YRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OSMODE() As Integer
            Get
                If Me.IsOSMODENull Then
                    Return 4133
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.OSMODEColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.OSMODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTOSNAP() As Short
            Get
                If Me.IsAUTOSNAPNull Then
                    Return 63
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.AUTOSNAPColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.AUTOSNAPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POLARANG() As Double
            Get
                If Me.IsPOLARANGNull Then
                    Return 90
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.POLARANGColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.POLARANGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POLARMODE() As Short
            Get
                If Me.IsPOLARMODENull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.POLARMODEColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.POLARMODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OSNAPCOORD() As Short
            Get
                If Me.IsOSNAPCOORDNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.OSNAPCOORDColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.OSNAPCOORDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AcOsmode() As Boolean
            Get
                If Me.IsAcOsmodeNull Then
                    Return false
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.AcOsmodeColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.AcOsmodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AcPTSmode() As Boolean
            Get
                If Me.IsAcPTSmodeNull Then
                    Return false
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.AcPTSmodeColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.AcPTSmodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AcPolarAng() As Boolean
            Get
                If Me.IsAcPolarAngNull Then
                    Return false
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.AcPolarAngColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.AcPolarAngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsItemUse() As Integer
            Get
                If Me.IsInsItemUseNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablepIns_Opt_ListInsert.InsItemUseColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_ListInsert.InsItemUseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property pIns_ListInsertRowParent() As Pins_ListInsertRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("ListInsertToOptions")),Pins_ListInsertRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("ListInsertToOptions"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInsToLayerNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.InsToLayerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInsToLayerNull()
            Me(Me.tablepIns_Opt_ListInsert.InsToLayerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInsItemNameNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.InsLayerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInsItemNameNull()
            Me(Me.tablepIns_Opt_ListInsert.InsLayerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDynBlockNameNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.DynBlockNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDynBlockNameNull()
            Me(Me.tablepIns_Opt_ListInsert.DynBlockNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIsSoudureNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.IsSoudureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIsSoudureNull()
            Me(Me.tablepIns_Opt_ListInsert.IsSoudureColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIsDynamicNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.IsDynamicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIsDynamicNull()
            Me(Me.tablepIns_Opt_ListInsert.IsDynamicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptRotateNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.OptRotateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptRotateNull()
            Me(Me.tablepIns_Opt_ListInsert.OptRotateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptMirrorNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.OptMirrorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptMirrorNull()
            Me(Me.tablepIns_Opt_ListInsert.OptMirrorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptMoveNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.OptMoveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptMoveNull()
            Me(Me.tablepIns_Opt_ListInsert.OptMoveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptMoveRefNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.OptMoveRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptMoveRefNull()
            Me(Me.tablepIns_Opt_ListInsert.OptMoveRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptExplodeNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.OptExplodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptExplodeNull()
            Me(Me.tablepIns_Opt_ListInsert.OptExplodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsXRefNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.XRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetXRefNull()
            Me(Me.tablepIns_Opt_ListInsert.XRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsYRefNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.YRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetYRefNull()
            Me(Me.tablepIns_Opt_ListInsert.YRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOSMODENull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.OSMODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOSMODENull()
            Me(Me.tablepIns_Opt_ListInsert.OSMODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAUTOSNAPNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.AUTOSNAPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAUTOSNAPNull()
            Me(Me.tablepIns_Opt_ListInsert.AUTOSNAPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPOLARANGNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.POLARANGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPOLARANGNull()
            Me(Me.tablepIns_Opt_ListInsert.POLARANGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPOLARMODENull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.POLARMODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPOLARMODENull()
            Me(Me.tablepIns_Opt_ListInsert.POLARMODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOSNAPCOORDNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.OSNAPCOORDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOSNAPCOORDNull()
            Me(Me.tablepIns_Opt_ListInsert.OSNAPCOORDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAcOsmodeNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.AcOsmodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAcOsmodeNull()
            Me(Me.tablepIns_Opt_ListInsert.AcOsmodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAcPTSmodeNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.AcPTSmodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAcPTSmodeNull()
            Me(Me.tablepIns_Opt_ListInsert.AcPTSmodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAcPolarAngNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.AcPolarAngColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAcPolarAngNull()
            Me(Me.tablepIns_Opt_ListInsert.AcPolarAngColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInsItemUseNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_ListInsert.InsItemUseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInsItemUseNull()
            Me(Me.tablepIns_Opt_ListInsert.InsItemUseColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class pIns_MaterielRow
        Inherits Global.System.Data.DataRow
        
        Private tablepIns_Materiel As pIns_MaterielDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablepIns_Materiel = CType(Me.Table,pIns_MaterielDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CFC() As String
            Get
                Return CType(Me(Me.tablepIns_Materiel.CFCColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Materiel.CFCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Materiel() As String
            Get
                Return CType(Me(Me.tablepIns_Materiel.MaterielColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Materiel.MaterielColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
