Partial Public Class DsAcDatas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class mRad_CotesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Profondeur() As Double
            Get
                If Me.IsProfondeurNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tablemRad_Cotes.ProfondeurColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablemRad_Cotes.ProfondeurColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Hauteur() As Double
            Get
                If Me.IsHauteurNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tablemRad_Cotes.HauteurColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablemRad_Cotes.HauteurColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DistanceMur() As Double
            Get
                If Me.IsDistanceMurNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tablemRad_Cotes.DistanceMurColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablemRad_Cotes.DistanceMurColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Rtype() As Short
            Get
                If Me.IsRtypeNull Then
                    Return CType(12,Short)
                Else
                    Return CType(Me(Me.tablemRad_Cotes.RtypeColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablemRad_Cotes.RtypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Create() As String
            Get
                If Me.IsCreateNull Then
                    Return "USER"
                Else
                    Return CType(Me(Me.tablemRad_Cotes.CreateColumn),String)
                End If
            End Get
            Set
                Me(Me.tablemRad_Cotes.CreateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDésignationNull() As Boolean
            Return Me.IsNull(Me.tablemRad_Cotes.DésignationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDésignationNull()
            Me(Me.tablemRad_Cotes.DésignationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLongueurNull() As Boolean
            Return Me.IsNull(Me.tablemRad_Cotes.LongueurColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLongueurNull()
            Me(Me.tablemRad_Cotes.LongueurColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsProfondeurNull() As Boolean
            Return Me.IsNull(Me.tablemRad_Cotes.ProfondeurColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetProfondeurNull()
            Me(Me.tablemRad_Cotes.ProfondeurColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsHauteurNull() As Boolean
            Return Me.IsNull(Me.tablemRad_Cotes.HauteurColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetHauteurNull()
            Me(Me.tablemRad_Cotes.HauteurColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDistanceMurNull() As Boolean
            Return Me.IsNull(Me.tablemRad_Cotes.DistanceMurColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDistanceMurNull()
            Me(Me.tablemRad_Cotes.DistanceMurColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRtypeNull() As Boolean
            Return Me.IsNull(Me.tablemRad_Cotes.RtypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRtypeNull()
            Me(Me.tablemRad_Cotes.RtypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCreateNull() As Boolean
            Return Me.IsNull(Me.tablemRad_Cotes.CreateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCreateNull()
            Me(Me.tablemRad_Cotes.CreateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Prp_EuTpeRow
        Inherits Global.System.Data.DataRow
        
        Private tablePrp_EuTpe As Prp_EuTpeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePrp_EuTpe = CType(Me.Table,Prp_EuTpeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Diamètre() As Double
            Get
                Return CType(Me(Me.tablePrp_EuTpe.DiamètreColumn),Double)
            End Get
            Set
                Me(Me.tablePrp_EuTpe.DiamètreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrp_EuTpe.NoArticleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'NoArticle' dans la table 'Prp_EuTpe' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrp_EuTpe.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SoudureMirroir() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrp_EuTpe.SoudureMirroirColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'SoudureMirroir' dans la table 'Prp_EuTpe' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrp_EuTpe.SoudureMirroirColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SoudureManchon() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrp_EuTpe.SoudureManchonColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'SoudureManchon' dans la table 'Prp_EuTpe' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrp_EuTpe.SoudureManchonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SoudureUnion() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrp_EuTpe.SoudureUnionColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'SoudureUnion' dans la table 'Prp_EuTpe' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrp_EuTpe.SoudureUnionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoArticleNull() As Boolean
            Return Me.IsNull(Me.tablePrp_EuTpe.NoArticleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoArticleNull()
            Me(Me.tablePrp_EuTpe.NoArticleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSoudureMirroirNull() As Boolean
            Return Me.IsNull(Me.tablePrp_EuTpe.SoudureMirroirColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSoudureMirroirNull()
            Me(Me.tablePrp_EuTpe.SoudureMirroirColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSoudureManchonNull() As Boolean
            Return Me.IsNull(Me.tablePrp_EuTpe.SoudureManchonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSoudureManchonNull()
            Me(Me.tablePrp_EuTpe.SoudureManchonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSoudureUnionNull() As Boolean
            Return Me.IsNull(Me.tablePrp_EuTpe.SoudureUnionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSoudureUnionNull()
            Me(Me.tablePrp_EuTpe.SoudureUnionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Prp_EUTpeManchonRow
        Inherits Global.System.Data.DataRow
        
        Private tablePrp_EUTpeManchon As Prp_EUTpeManchonDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePrp_EUTpeManchon = CType(Me.Table,Prp_EUTpeManchonDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Diamètre() As Double
            Get
                Return CType(Me(Me.tablePrp_EUTpeManchon.DiamètreColumn),Double)
            End Get
            Set
                Me(Me.tablePrp_EUTpeManchon.DiamètreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrp_EUTpeManchon.NoArticleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'NoArticle' dans la table 'Prp_EUTpeManchon' est DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePrp_EUTpeManchon.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DwgName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrp_EUTpeManchon.DwgNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'DwgName' dans la table 'Prp_EUTpeManchon' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrp_EUTpeManchon.DwgNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoArticleNull() As Boolean
            Return Me.IsNull(Me.tablePrp_EUTpeManchon.NoArticleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoArticleNull()
            Me(Me.tablePrp_EUTpeManchon.NoArticleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDwgNameNull() As Boolean
            Return Me.IsNull(Me.tablePrp_EUTpeManchon.DwgNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDwgNameNull()
            Me(Me.tablePrp_EUTpeManchon.DwgNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Prp_EuTpeUnionRow
        Inherits Global.System.Data.DataRow
        
        Private tablePrp_EuTpeUnion As Prp_EuTpeUnionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePrp_EuTpeUnion = CType(Me.Table,Prp_EuTpeUnionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Diamètre() As Double
            Get
                Return CType(Me(Me.tablePrp_EuTpeUnion.DiamètreColumn),Double)
            End Get
            Set
                Me(Me.tablePrp_EuTpeUnion.DiamètreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrp_EuTpeUnion.NoArticleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'NoArticle' dans la table 'Prp_EuTpeUnion' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrp_EuTpeUnion.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DwgName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrp_EuTpeUnion.DwgNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'DwgName' dans la table 'Prp_EuTpeUnion' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrp_EuTpeUnion.DwgNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoArticleNull() As Boolean
            Return Me.IsNull(Me.tablePrp_EuTpeUnion.NoArticleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoArticleNull()
            Me(Me.tablePrp_EuTpeUnion.NoArticleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDwgNameNull() As Boolean
            Return Me.IsNull(Me.tablePrp_EuTpeUnion.DwgNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDwgNameNull()
            Me(Me.tablePrp_EuTpeUnion.DwgNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Prp_EuTpeSilentRow
        Inherits Global.System.Data.DataRow
        
        Private tablePrp_EuTpeSilent As Prp_EuTpeSilentDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePrp_EuTpeSilent = CType(Me.Table,Prp_EuTpeSilentDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Diamètre() As Double
            Get
                Return CType(Me(Me.tablePrp_EuTpeSilent.DiamètreColumn),Double)
            End Get
            Set
                Me(Me.tablePrp_EuTpeSilent.DiamètreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrp_EuTpeSilent.NoArticleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'NoArticle' dans la table 'Prp_EuTpeSilent' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrp_EuTpeSilent.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SoudureMirroir() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrp_EuTpeSilent.SoudureMirroirColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'SoudureMirroir' dans la table 'Prp_EuTpeSilent' est D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrp_EuTpeSilent.SoudureMirroirColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SoudureManchon() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrp_EuTpeSilent.SoudureManchonColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'SoudureManchon' dans la table 'Prp_EuTpeSilent' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrp_EuTpeSilent.SoudureManchonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SoudureUnion() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrp_EuTpeSilent.SoudureUnionColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'SoudureUnion' dans la table 'Prp_EuTpeSilent' est DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrp_EuTpeSilent.SoudureUnionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoArticleNull() As Boolean
            Return Me.IsNull(Me.tablePrp_EuTpeSilent.NoArticleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoArticleNull()
            Me(Me.tablePrp_EuTpeSilent.NoArticleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSoudureMirroirNull() As Boolean
            Return Me.IsNull(Me.tablePrp_EuTpeSilent.SoudureMirroirColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSoudureMirroirNull()
            Me(Me.tablePrp_EuTpeSilent.SoudureMirroirColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSoudureManchonNull() As Boolean
            Return Me.IsNull(Me.tablePrp_EuTpeSilent.SoudureManchonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSoudureManchonNull()
            Me(Me.tablePrp_EuTpeSilent.SoudureManchonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSoudureUnionNull() As Boolean
            Return Me.IsNull(Me.tablePrp_EuTpeSilent.SoudureUnionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSoudureUnionNull()
            Me(Me.tablePrp_EuTpeSilent.SoudureUnionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Prp_EUTpeSilentManchonRow
        Inherits Global.System.Data.DataRow
        
        Private tablePrp_EUTpeSilentManchon As Prp_EUTpeSilentManchonDataTable
        
    End Class
    
End Class
