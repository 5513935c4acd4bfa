Partial Public Class DsDatas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sCom_EtiquetteRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetImageRotationNull()
            Me(Me.tablesCom_Etiquette.ImageRotationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsImageCatNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette.ImageCatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetImageCatNull()
            Me(Me.tablesCom_Etiquette.ImageCatColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class sCom_Etiquette_CatégorieRow
        Inherits Global.System.Data.DataRow
        
        Private tablesCom_Etiquette_Catégorie As sCom_Etiquette_CatégorieDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesCom_Etiquette_Catégorie = CType(Me.Table,sCom_Etiquette_CatégorieDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Catégorie() As String
            Get
                Return CType(Me(Me.tablesCom_Etiquette_Catégorie.CatégorieColumn),String)
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.CatégorieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Texte() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.TexteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Texte' dans la table 'sCom_Etiquette_Catégorie' est D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.TexteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne1() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.LblLigne1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne1' dans la table 'sCom_Etiquette_Catégorie' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.LblLigne1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne2() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.LblLigne2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne2' dans la table 'sCom_Etiquette_Catégorie' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.LblLigne2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne3() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.LblLigne3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne3' dans la table 'sCom_Etiquette_Catégorie' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.LblLigne3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne4() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.LblLigne4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne4' dans la table 'sCom_Etiquette_Catégorie' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.LblLigne4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne5() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.LblLigne5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne5' dans la table 'sCom_Etiquette_Catégorie' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.LblLigne5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne6() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.LblLigne6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne6' dans la table 'sCom_Etiquette_Catégorie' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.LblLigne6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne7() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.LblLigne7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne7' dans la table 'sCom_Etiquette_Catégorie' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.LblLigne7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne8() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.LblLigne8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne8' dans la table 'sCom_Etiquette_Catégorie' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.LblLigne8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne9() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.LblLigne9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne9' dans la table 'sCom_Etiquette_Catégorie' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.LblLigne9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne10() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.LblLigne10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne10' dans la table 'sCom_Etiquette_Catégorie' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.LblLigne10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Image() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.ImageColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Image' dans la table 'sCom_Etiquette_Catégorie' est D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.ImageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Format() As Short
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.FormatColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Format' dans la table 'sCom_Etiquette_Catégorie' est D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.FormatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ImageRotation() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette_Catégorie.ImageRotationColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ImageRotation' dans la table 'sCom_Etiquette_Catégorie"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette_Catégorie.ImageRotationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTexteNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.TexteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTexteNull()
            Me(Me.tablesCom_Etiquette_Catégorie.TexteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLblLigne1Null() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.LblLigne1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLblLigne1Null()
            Me(Me.tablesCom_Etiquette_Catégorie.LblLigne1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLblLigne2Null() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.LblLigne2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLblLigne2Null()
            Me(Me.tablesCom_Etiquette_Catégorie.LblLigne2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLblLigne3Null() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.LblLigne3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLblLigne3Null()
            Me(Me.tablesCom_Etiquette_Catégorie.LblLigne3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLblLigne4Null() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.LblLigne4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLblLigne4Null()
            Me(Me.tablesCom_Etiquette_Catégorie.LblLigne4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLblLigne5Null() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.LblLigne5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLblLigne5Null()
            Me(Me.tablesCom_Etiquette_Catégorie.LblLigne5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLblLigne6Null() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.LblLigne6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLblLigne6Null()
            Me(Me.tablesCom_Etiquette_Catégorie.LblLigne6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLblLigne7Null() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.LblLigne7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLblLigne7Null()
            Me(Me.tablesCom_Etiquette_Catégorie.LblLigne7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLblLigne8Null() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.LblLigne8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLblLigne8Null()
            Me(Me.tablesCom_Etiquette_Catégorie.LblLigne8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLblLigne9Null() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.LblLigne9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLblLigne9Null()
            Me(Me.tablesCom_Etiquette_Catégorie.LblLigne9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLblLigne10Null() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.LblLigne10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLblLigne10Null()
            Me(Me.tablesCom_Etiquette_Catégorie.LblLigne10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsImageNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.ImageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetImageNull()
            Me(Me.tablesCom_Etiquette_Catégorie.ImageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFormatNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.FormatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFormatNull()
            Me(Me.tablesCom_Etiquette_Catégorie.FormatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsImageRotationNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Etiquette_Catégorie.ImageRotationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetImageRotationNull()
            Me(Me.tablesCom_Etiquette_Catégorie.ImageRotationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetsCom_EtiquetteRows() As sCom_EtiquetteRow()
            If (Me.Table.ChildRelations("sComEtiquetteToCatégories") Is Nothing) Then
                Return New sCom_EtiquetteRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("sComEtiquetteToCatégories")),sCom_EtiquetteRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class sCom_CodePaysRow
        Inherits Global.System.Data.DataRow
        
        Private tablesCom_CodePays As sCom_CodePaysDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesCom_CodePays = CType(Me.Table,sCom_CodePaysDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CodeCountry() As String
            Get
                Return CType(Me(Me.tablesCom_CodePays.CodeCountryColumn),String)
            End Get
            Set
                Me(Me.tablesCom_CodePays.CodeCountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CountryName() As String
            Get
                If Me.IsCountryNameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesCom_CodePays.CountryNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesCom_CodePays.CountryNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCountryNameNull() As Boolean
            Return Me.IsNull(Me.tablesCom_CodePays.CountryNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCountryNameNull()
            Me(Me.tablesCom_CodePays.CountryNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class sMat_DebitageRow
        Inherits Global.System.Data.DataRow
        
        Private tablesMat_Debitage As sMat_DebitageDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesMat_Debitage = CType(Me.Table,sMat_DebitageDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoSortie() As String
            Get
                Return CType(Me(Me.tablesMat_Debitage.NoSortieColumn),String)
            End Get
            Set
                Me(Me.tablesMat_Debitage.NoSortieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Index() As Integer
            Get
                Return CType(Me(Me.tablesMat_Debitage.IndexColumn),Integer)
            End Get
            Set
                Me(Me.tablesMat_Debitage.IndexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ObjectType() As String
            Get
                If Me.IsObjectTypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Debitage.ObjectTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.ObjectTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Tarif() As String
            Get
                If Me.IsTarifNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Debitage.TarifColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.TarifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoTarifCAN() As Short
            Get
                If Me.IsNoTarifCANNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablesMat_Debitage.NoTarifCANColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablesMat_Debitage.NoTarifCANColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
