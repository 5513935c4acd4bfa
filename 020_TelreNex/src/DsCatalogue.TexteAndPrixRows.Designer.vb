Option Strict Off
Option Explicit On

Partial Public Class DsCatalogue
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Article_TexteRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Indice1() As String
            Get
                If Me.IsIndice1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.Indice1Column),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.Indice1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Indice2() As String
            Get
                If Me.IsIndice2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.Indice2Column),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.Indice2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Indice3() As String
            Get
                If Me.IsIndice3Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.Indice3Column),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.Indice3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ArticlePourcent() As Boolean
            Get
                If Me.IsArticlePourcentNull Then
                    Return false
                Else
                    Return CType(Me(Me.tableArticle_Texte.ArticlePourcentColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.ArticlePourcentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Symbole() As String
            Get
                If Me.IsSymboleNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.SymboleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.SymboleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Vue() As String
            Get
                If Me.IsVueNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.VueColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.VueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoUSGBS() As String
            Get
                If Me.IsNoUSGBSNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.NoUSGBSColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.NoUSGBSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoST() As String
            Get
                If Me.IsNoSTNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.NoSTColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.NoSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property UnitéId() As Short
            Get
                If Me.IsUnitéIdNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArticle_Texte.UnitéIdColumn),Short)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.UnitéIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property GenreMatérielID() As String
            Get
                If Me.IsGenreMatérielIDNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.GenreMatérielIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.GenreMatérielIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property GenreMatériel() As String
            Get
                If Me.IsGenreMatérielNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.GenreMatérielColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.GenreMatérielColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Article_TarifsRow() As Article_TarifsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("TarifToTexte")),Article_TarifsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("TarifToTexte"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTarifSSIVNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.TarifSSIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTarifSSIVNull()
            Me(Me.tableArticle_Texte.TarifSSIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoSSIVNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.NoSSIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoSSIVNull()
            Me(Me.tableArticle_Texte.NoSSIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsEDVSSIVNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.EDVSSIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetEDVSSIVNull()
            Me(Me.tableArticle_Texte.EDVSSIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTarifCANNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.TarifCANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTarifCANNull()
            Me(Me.tableArticle_Texte.TarifCANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoCANNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.NoCANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoCANNull()
            Me(Me.tableArticle_Texte.NoCANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoFabriquantNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.NoFabriquantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoFabriquantNull()
            Me(Me.tableArticle_Texte.NoFabriquantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDésignationNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.DésignationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDésignationNull()
            Me(Me.tableArticle_Texte.DésignationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLibelléNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.LibelléColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLibelléNull()
            Me(Me.tableArticle_Texte.LibelléColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUnitéNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.UnitéColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUnitéNull()
            Me(Me.tableArticle_Texte.UnitéColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIndice1Null() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.Indice1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIndice1Null()
            Me(Me.tableArticle_Texte.Indice1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIndice2Null() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.Indice2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIndice2Null()
            Me(Me.tableArticle_Texte.Indice2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIndice3Null() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.Indice3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIndice3Null()
            Me(Me.tableArticle_Texte.Indice3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsArticlePourcentNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.ArticlePourcentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetArticlePourcentNull()
            Me(Me.tableArticle_Texte.ArticlePourcentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSymboleNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.SymboleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSymboleNull()
            Me(Me.tableArticle_Texte.SymboleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsVueNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.VueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetVueNull()
            Me(Me.tableArticle_Texte.VueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoUSGBSNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.NoUSGBSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoUSGBSNull()
            Me(Me.tableArticle_Texte.NoUSGBSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoSTNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.NoSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoSTNull()
            Me(Me.tableArticle_Texte.NoSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUnitéIdNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.UnitéIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUnitéIdNull()
            Me(Me.tableArticle_Texte.UnitéIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsGenreMatérielIDNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.GenreMatérielIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetGenreMatérielIDNull()
            Me(Me.tableArticle_Texte.GenreMatérielIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsGenreMatérielNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Texte.GenreMatérielColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetGenreMatérielNull()
            Me(Me.tableArticle_Texte.GenreMatérielColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetArticle_PrixRows() As Article_PrixRow()
            If (Me.Table.ChildRelations("TexteToPrix") Is Nothing) Then
                Return New Article_PrixRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("TexteToPrix")),Article_PrixRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Article_PrixRow
        Inherits Global.System.Data.DataRow
        
        Private tableArticle_Prix As Article_PrixDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArticle_Prix = CType(Me.Table,Article_PrixDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Tarif() As String
            Get
                Return CType(Me(Me.tableArticle_Prix.TarifColumn),String)
            End Get
            Set
                Me(Me.tableArticle_Prix.TarifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                Return CType(Me(Me.tableArticle_Prix.NoArticleColumn),String)
            End Get
            Set
                Me(Me.tableArticle_Prix.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EDV() As Short
            Get
                Return CType(Me(Me.tableArticle_Prix.EDVColumn),Short)
            End Get
            Set
                Me(Me.tableArticle_Prix.EDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoTabelle() As Short
            Get
                If Me.IsNoTabelleNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArticle_Prix.NoTabelleColumn),Short)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.NoTabelleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoSSIV() As Single
            Get
                If Me.IsNoSSIVNull Then
                    Return 0.0!
                Else
                    Return CType(Me(Me.tableArticle_Prix.NoSSIVColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.NoSSIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoCAN() As Single
            Get
                If Me.IsNoCANNull Then
                    Return 0.0!
                Else
                    Return CType(Me(Me.tableArticle_Prix.NoCANColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.NoCANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Dimension() As String
            Get
                If Me.IsDimensionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Prix.DimensionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.DimensionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Dimension1() As String
            Get
                If Me.IsDimension1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Prix.Dimension1Column),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.Dimension1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Saisie() As String
            Get
                If Me.IsSaisieNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Prix.SaisieColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.SaisieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Unité() As String
            Get
                If Me.IsUnitéNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Prix.UnitéColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.UnitéColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RabaisNet() As Single
            Get
                If Me.IsRabaisNetNull Then
                    Return 0.0!
                Else
                    Return CType(Me(Me.tableArticle_Prix.RabaisNetColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.RabaisNetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FacteurAchat() As Single
            Get
                If Me.IsFacteurAchatNull Then
                    Return 1.298!
                Else
                    Return CType(Me(Me.tableArticle_Prix.FacteurAchatColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.FacteurAchatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TempsPréparation() As Single
            Get
                If Me.IsTempsPréparationNull Then
                    Return 0.0!
                Else
                    Return CType(Me(Me.tableArticle_Prix.TempsPréparationColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.TempsPréparationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TempsFabrication() As Single
            Get
                If Me.IsTempsFabricationNull Then
                    Return 0.0!
                Else
                    Return CType(Me(Me.tableArticle_Prix.TempsFabricationColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.TempsFabricationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TempsMontage() As Single
            Get
                If Me.IsTempsMontageNull Then
                    Return 0.0!
                Else
                    Return CType(Me(Me.tableArticle_Prix.TempsMontageColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.TempsMontageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixNet() As Single
            Get
                If Me.IsPrixNetNull Then
                    Return 0.0!
                Else
                    Return CType(Me(Me.tableArticle_Prix.PrixNetColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.PrixNetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixRégie() As Single
            Get
                If Me.IsPrixRégieNull Then
                    Return 0.0!
                Else
                    Return CType(Me(Me.tableArticle_Prix.PrixRégieColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Prix.PrixRégieColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
