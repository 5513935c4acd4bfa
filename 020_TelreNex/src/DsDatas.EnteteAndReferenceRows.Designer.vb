Option Strict Off
Option Explicit On

Partial Public Class DsDatas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sMat_EnteteRow
        Inherits Global.System.Data.DataRow
        
        Private tablesMat_Entete As sMat_EnteteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetQteNull()
            Me(Me.tablesMat_Entete.QteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDwgNameNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Entete.DwgNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDwgNameNull()
            Me(Me.tablesMat_Entete.DwgNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoClientNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Entete.NoClientColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoClientNull()
            Me(Me.tablesMat_Entete.NoClientColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsObjetNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Entete.ObjetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetObjetNull()
            Me(Me.tablesMat_Entete.ObjetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoAffaireNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Entete.NoAffaireColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoAffaireNull()
            Me(Me.tablesMat_Entete.NoAffaireColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsChantierNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Entete.ChantierColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetChantierNull()
            Me(Me.tablesMat_Entete.ChantierColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDésignationNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Entete.DésignationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDésignationNull()
            Me(Me.tablesMat_Entete.DésignationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRemLstMatNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Entete.RemLstMatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRemLstMatNull()
            Me(Me.tablesMat_Entete.RemLstMatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRemLstPrefNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Entete.RemLstPrefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRemLstPrefNull()
            Me(Me.tablesMat_Entete.RemLstPrefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMajorationMatNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Entete.MajorationMatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMajorationMatNull()
            Me(Me.tablesMat_Entete.MajorationMatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMajorationPrefNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Entete.MajorationPrefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMajorationPrefNull()
            Me(Me.tablesMat_Entete.MajorationPrefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetsMat_DebitageRows() As sMat_DebitageRow()
            If (Me.Table.ChildRelations("sMat_EnteteToDebitage") Is Nothing) Then
                Return New sMat_DebitageRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("sMat_EnteteToDebitage")),sMat_DebitageRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetsMat_PrefabricationRows() As sMat_PrefabricationRow()
            If (Me.Table.ChildRelations("sMat_EnteteToPrefabrication") Is Nothing) Then
                Return New sMat_PrefabricationRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("sMat_EnteteToPrefabrication")),sMat_PrefabricationRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetsMat_MaterielRows() As sMat_MaterielRow()
            If (Me.Table.ChildRelations("sMat_EnteteToMateriel") Is Nothing) Then
                Return New sMat_MaterielRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("sMat_EnteteToMateriel")),sMat_MaterielRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetsMat_ReferenceRows() As sMat_ReferenceRow()
            If (Me.Table.ChildRelations("sMat_EnteteToReference") Is Nothing) Then
                Return New sMat_ReferenceRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("sMat_EnteteToReference")),sMat_ReferenceRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetsMat_DebitageRegroupeRows() As sMat_DebitageRegroupeRow()
            If (Me.Table.ChildRelations("sMat_EnteteToDebitageRegroupe") Is Nothing) Then
                Return New sMat_DebitageRegroupeRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("sMat_EnteteToDebitageRegroupe")),sMat_DebitageRegroupeRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class sMat_ReferenceRow
        Inherits Global.System.Data.DataRow
        
        Private tablesMat_Reference As sMat_ReferenceDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesMat_Reference = CType(Me.Table,sMat_ReferenceDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoSortie() As String
            Get
                Return CType(Me(Me.tablesMat_Reference.NoSortieColumn),String)
            End Get
            Set
                Me(Me.tablesMat_Reference.NoSortieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Index() As Integer
            Get
                Return CType(Me(Me.tablesMat_Reference.IndexColumn),Integer)
            End Get
            Set
                Me(Me.tablesMat_Reference.IndexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Tarif() As String
            Get
                If Me.IsTarifNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Reference.TarifColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.TarifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoTarifCAN() As Short
            Get
                If Me.IsNoTarifCANNull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tablesMat_Reference.NoTarifCANColumn),Short)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.NoTarifCANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoCAN() As Single
            Get
                If Me.IsNoCANNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Reference.NoCANColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.NoCANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                If Me.IsNoArticleNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Reference.NoArticleColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Qte() As Double
            Get
                If Me.IsQteNull Then
                    Return CType(1,Double)
                Else
                    Return CType(Me(Me.tablesMat_Reference.QteColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.QteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Désignation() As String
            Get
                If Me.IsDésignationNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Reference.DésignationColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.DésignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Unité() As String
            Get
                If Me.IsUnitéNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Reference.UnitéColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.UnitéColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EDV() As Integer
            Get
                If Me.IsEDVNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablesMat_Reference.EDVColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.EDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Dimension() As String
            Get
                If Me.IsDimensionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Reference.DimensionColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.DimensionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoTroncon() As Integer
            Get
                If Me.IsNoTronconNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablesMat_Reference.NoTronconColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.NoTronconColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Longueur() As Double
            Get
                If Me.IsLongueurNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tablesMat_Reference.LongueurColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.LongueurColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Handle() As Integer
            Get
                If Me.IsHandleNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablesMat_Reference.HandleColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.HandleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixNet() As Single
            Get
                If Me.IsPrixNetNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Reference.PrixNetColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.PrixNetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixBrut() As Single
            Get
                If Me.IsPrixBrutNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Reference.PrixBrutColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.PrixBrutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixPrefab() As Single
            Get
                If Me.IsPrixPrefabNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Reference.PrixPrefabColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.PrixPrefabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PrixTotal() As Single
            Get
                If Me.IsPrixTotalNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tablesMat_Reference.PrixTotalColumn),Single)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.PrixTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ObjectType() As String
            Get
                If Me.IsObjectTypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Reference.ObjectTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Reference.ObjectTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property sMat_EnteteRow() As sMat_EnteteRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("sMat_EnteteToReference")),sMat_EnteteRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("sMat_EnteteToReference"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTarifNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.TarifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTarifNull()
            Me(Me.tablesMat_Reference.TarifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoTarifCANNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.NoTarifCANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoTarifCANNull()
            Me(Me.tablesMat_Reference.NoTarifCANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoCANNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.NoCANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoCANNull()
            Me(Me.tablesMat_Reference.NoCANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoArticleNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.NoArticleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoArticleNull()
            Me(Me.tablesMat_Reference.NoArticleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsQteNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.QteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetQteNull()
            Me(Me.tablesMat_Reference.QteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDésignationNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.DésignationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDésignationNull()
            Me(Me.tablesMat_Reference.DésignationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUnitéNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.UnitéColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUnitéNull()
            Me(Me.tablesMat_Reference.UnitéColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsEDVNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.EDVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetEDVNull()
            Me(Me.tablesMat_Reference.EDVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDimensionNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.DimensionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDimensionNull()
            Me(Me.tablesMat_Reference.DimensionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoTronconNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.NoTronconColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoTronconNull()
            Me(Me.tablesMat_Reference.NoTronconColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLongueurNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.LongueurColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLongueurNull()
            Me(Me.tablesMat_Reference.LongueurColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsHandleNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.HandleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetHandleNull()
            Me(Me.tablesMat_Reference.HandleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPrixNetNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Reference.PrixNetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPrixNetNull()
            Me(Me.tablesMat_Reference.PrixNetColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
