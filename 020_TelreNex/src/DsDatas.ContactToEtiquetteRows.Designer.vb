Option Strict Off
Option Explicit On

Partial Public Class DsDatas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sCom_ContactRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Contact.FaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFaxNull()
            Me(Me.tablesCom_Contact.FaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Contact.EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetEmailNull()
            Me(Me.tablesCom_Contact.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCommentairesNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Contact.CommentairesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCommentairesNull()
            Me(Me.tablesCom_Contact.CommentairesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDateNaissanceNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Contact.DateNaissanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDateNaissanceNull()
            Me(Me.tablesCom_Contact.DateNaissanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDateSaisieNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Contact.DateSaisieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDateSaisieNull()
            Me(Me.tablesCom_Contact.DateSaisieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDateModificationNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Contact.DateModificationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDateModificationNull()
            Me(Me.tablesCom_Contact.DateModificationColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class sCom_ObjetRow
        Inherits Global.System.Data.DataRow
        
        Private tablesCom_Objet As sCom_ObjetDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesCom_Objet = CType(Me.Table,sCom_ObjetDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoAffaire() As String
            Get
                Return CType(Me(Me.tablesCom_Objet.NoAffaireColumn),String)
            End Get
            Set
                Me(Me.tablesCom_Objet.NoAffaireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoClient() As Integer
            Get
                If Me.IsNoClientNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablesCom_Objet.NoClientColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablesCom_Objet.NoClientColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Objet() As String
            Get
                If Me.IsObjetNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesCom_Objet.ObjetColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesCom_Objet.ObjetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Adresse() As String
            Get
                If Me.IsAdresseNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesCom_Objet.AdresseColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesCom_Objet.AdresseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CodePostal() As String
            Get
                If Me.IsCodePostalNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesCom_Objet.CodePostalColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesCom_Objet.CodePostalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Ville() As String
            Get
                If Me.IsVilleNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesCom_Objet.VilleColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesCom_Objet.VilleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Canton() As String
            Get
                If Me.IsCantonNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesCom_Objet.CantonColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesCom_Objet.CantonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property sCom_ClientRow() As sCom_ClientRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("ClientsToObjet")),sCom_ClientRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("ClientsToObjet"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoClientNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Objet.NoClientColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoClientNull()
            Me(Me.tablesCom_Objet.NoClientColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsObjetNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Objet.ObjetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetObjetNull()
            Me(Me.tablesCom_Objet.ObjetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAdresseNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Objet.AdresseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAdresseNull()
            Me(Me.tablesCom_Objet.AdresseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCodePostalNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Objet.CodePostalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCodePostalNull()
            Me(Me.tablesCom_Objet.CodePostalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsVilleNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Objet.VilleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetVilleNull()
            Me(Me.tablesCom_Objet.VilleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCantonNull() As Boolean
            Return Me.IsNull(Me.tablesCom_Objet.CantonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCantonNull()
            Me(Me.tablesCom_Objet.CantonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetsMat_EnteteRows() As sMat_EnteteRow()
            If (Me.Table.ChildRelations("sCom_ObjetToMat_Entete") Is Nothing) Then
                Return New sMat_EnteteRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("sCom_ObjetToMat_Entete")),sMat_EnteteRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class sCom_CodePostalRow
        Inherits Global.System.Data.DataRow
        
        Private tablesCom_CodePostal As sCom_CodePostalDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesCom_CodePostal = CType(Me.Table,sCom_CodePostalDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property id() As Integer
            Get
                Return CType(Me(Me.tablesCom_CodePostal.idColumn),Integer)
            End Get
            Set
                Me(Me.tablesCom_CodePostal.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CodePostal() As String
            Get
                If Me.IsCodePostalNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesCom_CodePostal.CodePostalColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesCom_CodePostal.CodePostalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Ville() As String
            Get
                If Me.IsVilleNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesCom_CodePostal.VilleColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesCom_CodePostal.VilleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Canton() As String
            Get
                If Me.IsCantonNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesCom_CodePostal.CantonColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesCom_CodePostal.CantonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Pays() As String
            Get
                If Me.IsPaysNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesCom_CodePostal.PaysColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesCom_CodePostal.PaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCodePostalNull() As Boolean
            Return Me.IsNull(Me.tablesCom_CodePostal.CodePostalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCodePostalNull()
            Me(Me.tablesCom_CodePostal.CodePostalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsVilleNull() As Boolean
            Return Me.IsNull(Me.tablesCom_CodePostal.VilleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetVilleNull()
            Me(Me.tablesCom_CodePostal.VilleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCantonNull() As Boolean
            Return Me.IsNull(Me.tablesCom_CodePostal.CantonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCantonNull()
            Me(Me.tablesCom_CodePostal.CantonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPaysNull() As Boolean
            Return Me.IsNull(Me.tablesCom_CodePostal.PaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPaysNull()
            Me(Me.tablesCom_CodePostal.PaysColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class sCom_EtiquetteRow
        Inherits Global.System.Data.DataRow
        
        Private tablesCom_Etiquette As sCom_EtiquetteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesCom_Etiquette = CType(Me.Table,sCom_EtiquetteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tablesCom_Etiquette.IDColumn),Integer)
            End Get
            Set
                Me(Me.tablesCom_Etiquette.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne1() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette.LblLigne1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne1' dans la table 'sCom_Etiquette' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette.LblLigne1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne2() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette.LblLigne2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne2' dans la table 'sCom_Etiquette' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette.LblLigne2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne3() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette.LblLigne3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne3' dans la table 'sCom_Etiquette' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette.LblLigne3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne4() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette.LblLigne4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne4' dans la table 'sCom_Etiquette' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette.LblLigne4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne5() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette.LblLigne5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne5' dans la table 'sCom_Etiquette' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette.LblLigne5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne6() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette.LblLigne6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne6' dans la table 'sCom_Etiquette' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette.LblLigne6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne7() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette.LblLigne7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne7' dans la table 'sCom_Etiquette' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette.LblLigne7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne8() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette.LblLigne8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne8' dans la table 'sCom_Etiquette' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette.LblLigne8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne9() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette.LblLigne9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne9' dans la table 'sCom_Etiquette' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette.LblLigne9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LblLigne10() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette.LblLigne10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'LblLigne10' dans la table 'sCom_Etiquette' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette.LblLigne10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ChpLigne1() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette.ChpLigne1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ChpLigne1' dans la table 'sCom_Etiquette' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette.ChpLigne1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ChpLigne2() As String
            Get
                Try 
                    Return CType(Me(Me.tablesCom_Etiquette.ChpLigne2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ChpLigne2' dans la table 'sCom_Etiquette' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesCom_Etiquette.ChpLigne2Column) = value
            End Set
        End Property
        
    End Class
    
End Class
