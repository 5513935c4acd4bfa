' Gives typed access to the cells of two option tables in the DsPinsert data set, one row class
' per table, each reading and writing through the column objects of the table that owns the row.
' For a nullable column, the getter returns a fixed fallback value when the cell holds DBNull. A
' matching IsXNull / SetXNull pair lets callers test for a real null or store one, because the
' getter alone cannot show whether a value came from the cell or from the fallback.
' pIns_Opt_MaterielRow also reaches its owning pIns_MaterielRow through the relation named
' "pIns_MaterielToOptions". pIns_Opt_TypeRow can only be built from a DataRowBuilder, and its
' constructor must cache the table reference before any accessor works. The fallbacks for
' AUTOSNAP, POLARANG and POLARMODE are the same in both row classes (63, 90 and 0).
Partial Public Class DsPinsert
    Inherits Global.System.Data.DataSet
    
    Partial Public Class pIns_Opt_MaterielRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Reads AUTOSNAP as a Short and returns 63 when the cell is DBNull. The fallback is only
        ''' returned, never written back, so IsAUTOSNAPNull still returns True after the read. A row
        ''' whose cell stores 63 reads the same as a null row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTOSNAP() As Short
            Get
                If Me.IsAUTOSNAPNull Then
                    Return CType(63,Short)
                Else
                    ' CType from Object goes through the Visual Basic conversion routines, so a
                    ' boxed Integer or Decimal in the cell is converted to Short, and a value
                    ' outside the Short range raises an overflow.
                    Return CType(Me(Me.tablepIns_Opt_Materiel.AUTOSNAPColumn),Short)
                End If
            End Get
            Set
                ' The assignment goes through the DataRow indexer, so the column's data type,
                ' constraints and change events decide whether the value is accepted. This
                ' property does no checking of its own.
                Me(Me.tablepIns_Opt_Materiel.AUTOSNAPColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads POLARANG as a Double with a fallback of 90 for DBNull. Call IsPOLARANGNull to tell
        ''' a stored 90 from an empty cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POLARANG() As Double
            Get
                If Me.IsPOLARANGNull Then
                    Return CType(90,Double)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.POLARANGColumn),Double)
                End If
            End Get
            Set
                ' Any value the column accepts is stored as given, with no range check. For
                ' example, assigning 450 stores 450 and reads back as 450.
                Me(Me.tablepIns_Opt_Materiel.POLARANGColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads POLARMODE as a Short with a fallback of 0. A stored 0 and a null cell read the
        ''' same, so only IsPOLARMODENull can separate them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POLARMODE() As Short
            Get
                If Me.IsPOLARMODENull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.POLARMODEColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.POLARMODEColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads OSNAPCOORD as a Short with a fallback of 0. As with POLARMODE, null and zero give
        ''' the same value through this getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OSNAPCOORD() As Short
            Get
                If Me.IsOSNAPCOORDNull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.OSNAPCOORDColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.OSNAPCOORDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads AcOsmode as a Boolean and returns False when the cell is DBNull. Code that must
        ''' treat "not set" apart from "switched off" has to check IsAcOsmodeNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AcOsmode() As Boolean
            Get
                If Me.IsAcOsmodeNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.AcOsmodeColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.AcOsmodeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads AcPTSmode as a Boolean and returns False for a null cell, the same pattern as
        ''' AcOsmode.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AcPTSmode() As Boolean
            Get
                If Me.IsAcPTSmodeNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.AcPTSmodeColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.AcPTSmodeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads AcPolarAng as a Boolean and returns False for a null cell. Calling
        ''' SetAcPolarAngNull therefore makes later reads return False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AcPolarAng() As Boolean
            Get
                If Me.IsAcPolarAngNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.AcPolarAngColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.AcPolarAngColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads FolderPath and returns an empty string when the cell is DBNull. Assigning ""
        ''' stores an empty string rather than DBNull, so IsFolderPathNull is False afterwards even
        ''' though the getter's result looks the same.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FolderPath() As String
            Get
                If Me.IsFolderPathNull Then
                    ' An empty string is returned instead of Nothing, so callers can use string
                    ' members on the result without a null check.
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.FolderPathColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.FolderPathColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads InsItemUse as an Integer with a fallback of 0 for a null cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsItemUse() As Integer
            Get
                If Me.IsInsItemUseNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Materiel.InsItemUseColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Materiel.InsItemUseColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the "pIns_MaterielToOptions" relation from this option row to its owning
        ''' pIns_MaterielRow. The relation is looked up by name on each access.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property pIns_MaterielRowParent() As pIns_MaterielRow
            Get
                ' GetParentRow matches this row's key columns against the parent table. It returns
                ' Nothing when no parent row carries those key values, so callers must handle a
                ' missing parent.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("pIns_MaterielToOptions")),pIns_MaterielRow)
            End Get
            Set
                ' SetParentRow copies the key values of the given parent into this row's related
                ' columns, which moves the row under that parent.
                Me.SetParentRow(value, Me.Table.ParentRelations("pIns_MaterielToOptions"))
            End Set
        End Property
        
        ''' <summary>
        ''' Tests InsLayerNameColumn of this row's table for DBNull. That column is the one this
        ''' check and its setter act on, whatever the method name suggests.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInsItemNameNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.InsLayerNameColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in InsLayerNameColumn, the same column that IsInsItemNameNull tests.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInsItemNameNull()
            Me(Me.tablepIns_Opt_Materiel.InsLayerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the IsSoudure cell holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIsSoudureNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.IsSoudureColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in the IsSoudure cell. The next call to IsIsSoudureNull then returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIsSoudureNull()
            Me(Me.tablepIns_Opt_Materiel.IsSoudureColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the OptTriListInsert cell holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptTriListInsertNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.OptTriListInsertColumn)
        End Function
        
        ''' <summary>
        ''' Clears OptTriListInsert to DBNull through the row indexer, so the column's change events
        ''' fire as for any other write.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptTriListInsertNull()
            Me(Me.tablepIns_Opt_Materiel.OptTriListInsertColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the InsToLayer cell of this table holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInsToLayerNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.InsToLayerColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in InsToLayer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInsToLayerNull()
            Me(Me.tablepIns_Opt_Materiel.InsToLayerColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the OptRotate cell holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptRotateNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.OptRotateColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in OptRotate.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptRotateNull()
            Me(Me.tablepIns_Opt_Materiel.OptRotateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the OptMirror cell holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptMirrorNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.OptMirrorColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in OptMirror.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptMirrorNull()
            Me(Me.tablepIns_Opt_Materiel.OptMirrorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the OptMove cell holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptMoveNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.OptMoveColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in OptMove.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptMoveNull()
            Me(Me.tablepIns_Opt_Materiel.OptMoveColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the OptMoveRef cell holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptMoveRefNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.OptMoveRefColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in OptMoveRef.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptMoveRefNull()
            Me(Me.tablepIns_Opt_Materiel.OptMoveRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the OptExplode cell holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOptExplodeNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.OptExplodeColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in OptExplode.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOptExplodeNull()
            Me(Me.tablepIns_Opt_Materiel.OptExplodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the XRef cell holds DBNull. This is the only way to tell a missing
        ''' coordinate from a stored value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsXRefNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.XRefColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in XRef.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetXRefNull()
            Me(Me.tablepIns_Opt_Materiel.XRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the YRef cell holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsYRefNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.YRefColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in YRef.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetYRefNull()
            Me(Me.tablepIns_Opt_Materiel.YRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the OSMODE cell holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOSMODENull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.OSMODEColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in OSMODE.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOSMODENull()
            Me(Me.tablepIns_Opt_Materiel.OSMODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The AUTOSNAP getter calls this test first, so whatever it returns decides between the
        ''' stored Short and the fallback 63.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAUTOSNAPNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.AUTOSNAPColumn)
        End Function
        
        ''' <summary>
        ''' After this call, the AUTOSNAP getter returns 63 until a new value is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAUTOSNAPNull()
            Me(Me.tablepIns_Opt_Materiel.AUTOSNAPColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The POLARANG getter calls this test to choose between the stored Double and the fallback
        ''' 90.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPOLARANGNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.POLARANGColumn)
        End Function
        
        ''' <summary>
        ''' After this call, POLARANG reads 90. Trace: SetPOLARANGNull, then IsPOLARANGNull returns
        ''' True, so the getter takes its fallback branch.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPOLARANGNull()
            Me(Me.tablepIns_Opt_Materiel.POLARANGColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The POLARMODE getter calls this test to choose between the stored value and 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPOLARMODENull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.POLARMODEColumn)
        End Function
        
        ''' <summary>
        ''' After this call, POLARMODE reads 0, the same as a stored zero.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPOLARMODENull()
            Me(Me.tablepIns_Opt_Materiel.POLARMODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The OSNAPCOORD getter calls this test before reading the cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOSNAPCOORDNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.OSNAPCOORDColumn)
        End Function
        
        ''' <summary>
        ''' After this call, OSNAPCOORD reads 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOSNAPCOORDNull()
            Me(Me.tablepIns_Opt_Materiel.OSNAPCOORDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The AcOsmode getter calls this test, so a null cell reads as False rather than failing
        ''' the Boolean conversion.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAcOsmodeNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.AcOsmodeColumn)
        End Function
        
        ''' <summary>
        ''' After this call, AcOsmode reads False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAcOsmodeNull()
            Me(Me.tablepIns_Opt_Materiel.AcOsmodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The AcPTSmode getter calls this test to pick between the stored flag and False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAcPTSmodeNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.AcPTSmodeColumn)
        End Function
        
        ''' <summary>
        ''' After this call, AcPTSmode reads False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAcPTSmodeNull()
            Me(Me.tablepIns_Opt_Materiel.AcPTSmodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The AcPolarAng getter calls this test to pick between the stored flag and False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAcPolarAngNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.AcPolarAngColumn)
        End Function
        
        ''' <summary>
        ''' After this call, AcPolarAng reads False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAcPolarAngNull()
            Me(Me.tablepIns_Opt_Materiel.AcPolarAngColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Separates a truly null FolderPath from a stored empty string, which the getter cannot do
        ''' because both read as "".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFolderPathNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.FolderPathColumn)
        End Function
        
        ''' <summary>
        ''' After this call, FolderPath reads "" and IsFolderPathNull returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFolderPathNull()
            Me(Me.tablepIns_Opt_Materiel.FolderPathColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The InsItemUse getter calls this test to choose between the stored Integer and 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInsItemUseNull() As Boolean
            Return Me.IsNull(Me.tablepIns_Opt_Materiel.InsItemUseColumn)
        End Function
        
        ''' <summary>
        ''' After this call, InsItemUse reads 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInsItemUseNull()
            Me(Me.tablepIns_Opt_Materiel.InsItemUseColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class pIns_Opt_TypeRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Only a DataRowBuilder supplied by the owning table can create this row, so instances
        ''' come from that table and not from outside code.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor must run first because it binds the row to its table. Me.Table
            ' is not usable until then.
            MyBase.New(rb)
            ' Caches the owning table as pIns_Opt_TypeDataTable. Every accessor below reads its
            ' column objects through this field, so it must be set before any property is used.
            Me.tablepIns_Opt_Type = CType(Me.Table,pIns_Opt_TypeDataTable)
        End Sub
        
        ''' <summary>
        ''' Reads CFC with no null fallback. The cell is converted directly, so this getter has no
        ''' fallback branch for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CFC() As String
            Get
                Return CType(Me(Me.tablepIns_Opt_Type.CFCColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.CFCColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads Materiel directly as a String, with no fallback for a null cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Materiel() As String
            Get
                Return CType(Me(Me.tablepIns_Opt_Type.MaterielColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.MaterielColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads Type directly as a String, with no fallback for a null cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Type() As String
            Get
                Return CType(Me(Me.tablepIns_Opt_Type.TypeColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.TypeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads InsLayerNameColumn of the type table and returns the string "0" when the cell is
        ''' DBNull. A stored "0" and a null cell therefore read the same.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsItemName() As String
            Get
                If Me.IsInsItemNameNull Then
                    Return "0"
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.InsLayerNameColumn),String)
                End If
            End Get
            Set
                ' The setter writes to InsLayerNameColumn, the same column the getter reads, so a
                ' value written here reads back unchanged.
                Me(Me.tablepIns_Opt_Type.InsLayerNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads InsToLayer as a Boolean and returns False when the cell is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsToLayer() As Boolean
            Get
                If Me.IsInsToLayerNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.InsToLayerColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.InsToLayerColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads OptRotate and returns True when the cell is DBNull, unlike most Boolean columns
        ''' here, which fall back to False. Clearing the cell to null therefore makes later reads
        ''' return True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptRotate() As Boolean
            Get
                If Me.IsOptRotateNull Then
                    Return CType(true,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.OptRotateColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.OptRotateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads OptMirror and returns True for a null cell, the same as OptRotate. Only an
        ''' explicitly stored False reads as False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptMirror() As Boolean
            Get
                If Me.IsOptMirrorNull Then
                    Return CType(true,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.OptMirrorColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.OptMirrorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads OptMove and returns False for a null cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptMove() As Boolean
            Get
                If Me.IsOptMoveNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.OptMoveColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.OptMoveColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads OptMoveRef and returns False for a null cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptMoveRef() As Boolean
            Get
                If Me.IsOptMoveRefNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.OptMoveRefColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.OptMoveRefColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads OptExplode and returns False for a null cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OptExplode() As Boolean
            Get
                If Me.IsOptExplodeNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.OptExplodeColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.OptExplodeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads XRef as a Double and returns 0 for a null cell. An unset coordinate reads the same
        ''' as a stored 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property XRef() As Double
            Get
                If Me.IsXRefNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.XRefColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.XRefColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads YRef as a Double with the same 0 fallback as XRef, so an unset pair reads as (0,
        ''' 0).
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property YRef() As Double
            Get
                If Me.IsYRefNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.YRefColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.YRefColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads OSMODE as an Integer and returns 4133 when the cell is DBNull. Any other stored
        ''' Integer is returned as it is.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OSMODE() As Integer
            Get
                If Me.IsOSMODENull Then
                    Return CType(4133,Integer)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.OSMODEColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.OSMODEColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads AUTOSNAP with the same 63 fallback as the matching property of
        ''' pIns_Opt_MaterielRow. A null cell reads 63 in either table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTOSNAP() As Short
            Get
                If Me.IsAUTOSNAPNull Then
                    Return CType(63,Short)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.AUTOSNAPColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.AUTOSNAPColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads POLARANG with a fallback of 90, the same as the matching property of the materiel
        ''' option row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POLARANG() As Double
            Get
                If Me.IsPOLARANGNull Then
                    Return CType(90,Double)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.POLARANGColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.POLARANGColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads POLARMODE with a fallback of 0, the same as the materiel option row. Null and zero
        ''' cannot be told apart through this getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POLARMODE() As Short
            Get
                If Me.IsPOLARMODENull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tablepIns_Opt_Type.POLARMODEColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablepIns_Opt_Type.POLARMODEColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
