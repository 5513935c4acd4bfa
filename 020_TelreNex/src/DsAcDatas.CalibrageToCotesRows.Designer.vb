Option Strict Off
Option Explicit On

Partial Public Class DsAcDatas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Prp_CalibrageRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Débit() As Double
            Get
                If Me.IsDébitNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablePrp_Calibrage.DébitColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablePrp_Calibrage.DébitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                If Me.IsNoArticleNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablePrp_Calibrage.NoArticleColumn),String)
                End If
            End Get
            Set
                Me(Me.tablePrp_Calibrage.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Prp_ObjectTypeRow() As Prp_ObjectTypeRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("TypeToCalibrage")),Prp_ObjectTypeRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("TypeToCalibrage"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDébitNull() As Boolean
            Return Me.IsNull(Me.tablePrp_Calibrage.DébitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDébitNull()
            Me(Me.tablePrp_Calibrage.DébitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoArticleNull() As Boolean
            Return Me.IsNull(Me.tablePrp_Calibrage.NoArticleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoArticleNull()
            Me(Me.tablePrp_Calibrage.NoArticleColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Prp_ElevationRow
        Inherits Global.System.Data.DataRow
        
        Private tablePrp_Elevation As Prp_ElevationDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePrp_Elevation = CType(Me.Table,Prp_ElevationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DisplayTexte() As String
            Get
                Return CType(Me(Me.tablePrp_Elevation.DisplayTexteColumn),String)
            End Get
            Set
                Me(Me.tablePrp_Elevation.DisplayTexteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DataValue() As Double
            Get
                If Me.IsDataValueNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablePrp_Elevation.DataValueColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablePrp_Elevation.DataValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDataValueNull() As Boolean
            Return Me.IsNull(Me.tablePrp_Elevation.DataValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDataValueNull()
            Me(Me.tablePrp_Elevation.DataValueColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Prp_ObjectsTypesRow
        Inherits Global.System.Data.DataRow
        
        Private tablePrp_ObjectsTypes As Prp_ObjectsTypesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePrp_ObjectsTypes = CType(Me.Table,Prp_ObjectsTypesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ObjectType() As String
            Get
                Return CType(Me(Me.tablePrp_ObjectsTypes.ObjectTypeColumn),String)
            End Get
            Set
                Me(Me.tablePrp_ObjectsTypes.ObjectTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetPrp_ObjectTypeRows() As Prp_ObjectTypeRow()
            If (Me.Table.ChildRelations("TypesToType") Is Nothing) Then
                Return New Prp_ObjectTypeRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("TypesToType")),Prp_ObjectTypeRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class mCsl_CotesRow
        Inherits Global.System.Data.DataRow
        
        Private tablemCsl_Cotes As mCsl_CotesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablemCsl_Cotes = CType(Me.Table,mCsl_CotesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Catégorie() As String
            Get
                Return CType(Me(Me.tablemCsl_Cotes.CatégorieColumn),String)
            End Get
            Set
                Me(Me.tablemCsl_Cotes.CatégorieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Materiel() As String
            Get
                Return CType(Me(Me.tablemCsl_Cotes.MaterielColumn),String)
            End Get
            Set
                Me(Me.tablemCsl_Cotes.MaterielColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Type() As String
            Get
                Return CType(Me(Me.tablemCsl_Cotes.TypeColumn),String)
            End Get
            Set
                Me(Me.tablemCsl_Cotes.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                Return CType(Me(Me.tablemCsl_Cotes.NoArticleColumn),String)
            End Get
            Set
                Me(Me.tablemCsl_Cotes.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Dimension() As String
            Get
                If Me.IsDimensionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.DimensionColumn),String)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.DimensionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property d() As Double
            Get
                If Me.IsdNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.dColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.dColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property d1() As Double
            Get
                If Me.Isd1Null Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.d1Column),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.d1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property A() As Double
            Get
                If Me.IsANull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.AColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.AColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property X1() As Double
            Get
                If Me.IsX1Null Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.X1Column),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.X1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property X2() As Double
            Get
                If Me.IsX2Null Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.X2Column),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.X2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property X3() As Double
            Get
                If Me.IsX3Null Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.X3Column),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.X3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property H0() As Double
            Get
                If Me.IsH0Null Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.H0Column),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.H0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property h() As Double
            Get
                If Me.IshNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.hColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.hColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property h1() As Double
            Get
                If Me.Ish1Null Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.h1Column),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.h1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property K1() As Double
            Get
                If Me.IsK1Null Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.K1Column),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.K1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property K2() As Double
            Get
                If Me.IsK2Null Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.K2Column),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.K2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property K3() As Double
            Get
                If Me.IsK3Null Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.K3Column),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.K3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property r() As Double
            Get
                If Me.IsrNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.rColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.rColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Angle() As Double
            Get
                If Me.IsAngleNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.AngleColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.AngleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Create() As String
            Get
                If Me.IsCreateNull Then
                    Return "USER"
                Else
                    Return CType(Me(Me.tablemCsl_Cotes.CreateColumn),String)
                End If
            End Get
            Set
                Me(Me.tablemCsl_Cotes.CreateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDimensionNull() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.DimensionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDimensionNull()
            Me(Me.tablemCsl_Cotes.DimensionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsdNull() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.dColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetdNull()
            Me(Me.tablemCsl_Cotes.dColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function Isd1Null() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub Setd1Null()
            Me(Me.tablemCsl_Cotes.d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsANull() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.AColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetANull()
            Me(Me.tablemCsl_Cotes.AColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsX1Null() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.X1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetX1Null()
            Me(Me.tablemCsl_Cotes.X1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsX2Null() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.X2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetX2Null()
            Me(Me.tablemCsl_Cotes.X2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsX3Null() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.X3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetX3Null()
            Me(Me.tablemCsl_Cotes.X3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsH0Null() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.H0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetH0Null()
            Me(Me.tablemCsl_Cotes.H0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IshNull() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.hColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SethNull()
            Me(Me.tablemCsl_Cotes.hColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function Ish1Null() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.h1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub Seth1Null()
            Me(Me.tablemCsl_Cotes.h1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsK1Null() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.K1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetK1Null()
            Me(Me.tablemCsl_Cotes.K1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsK2Null() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.K2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetK2Null()
            Me(Me.tablemCsl_Cotes.K2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsK3Null() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.K3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetK3Null()
            Me(Me.tablemCsl_Cotes.K3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsrNull() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.rColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetrNull()
            Me(Me.tablemCsl_Cotes.rColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAngleNull() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.AngleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAngleNull()
            Me(Me.tablemCsl_Cotes.AngleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCreateNull() As Boolean
            Return Me.IsNull(Me.tablemCsl_Cotes.CreateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCreateNull()
            Me(Me.tablemCsl_Cotes.CreateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class mRad_CotesRow
        Inherits Global.System.Data.DataRow
        
        Private tablemRad_Cotes As mRad_CotesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablemRad_Cotes = CType(Me.Table,mRad_CotesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                Return CType(Me(Me.tablemRad_Cotes.NoArticleColumn),String)
            End Get
            Set
                Me(Me.tablemRad_Cotes.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Désignation() As String
            Get
                If Me.IsDésignationNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablemRad_Cotes.DésignationColumn),String)
                End If
            End Get
            Set
                Me(Me.tablemRad_Cotes.DésignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Longueur() As Double
            Get
                If Me.IsLongueurNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablemRad_Cotes.LongueurColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablemRad_Cotes.LongueurColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
