Option Strict Off
Option Explicit On

Partial Public Class DsCatalogue
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Article_TabellesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MSnCs() As Single
            Get
                If Me.IsMSnCsNull Then
                    Return CType(0.4!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MSnCsColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MSnCsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MSnFG() As Single
            Get
                If Me.IsMSnFGNull Then
                    Return CType(1.17053!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MSnFGColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MSnFGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MSnRB() As Single
            Get
                If Me.IsMSnRBNull Then
                    Return CType(0.1!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MSnRBColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MSnRBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MSnTVA() As Single
            Get
                If Me.IsMSnTVANull Then
                    Return CType(0!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MSnTVAColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MSnTVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MSnVc() As Single
            Get
                If Me.IsMSnVcNull Then
                    Return CType(0!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MSnVcColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MSnVcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MFSnFacteur() As Single
            Get
                If Me.IsMFSnFacteurNull Then
                    Return CType(0!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.MFSnFacteurColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.MFSnFacteurColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RFmNet() As Single
            Get
                If Me.IsRFmNetNull Then
                    Return CType(1!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RFmNetColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RFmNetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RFmFG() As Single
            Get
                If Me.IsRFmFGNull Then
                    Return CType(0.18!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RFmFGColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RFmFGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RFmRB() As Single
            Get
                If Me.IsRFmRBNull Then
                    Return CType(0.1!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RFmRBColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RFmRBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RFmTVA() As Single
            Get
                If Me.IsRFmTVANull Then
                    Return CType(0!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RFmTVAColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RFmTVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RFmVc() As Single
            Get
                If Me.IsRFmVcNull Then
                    Return CType(0!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RFmVcColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RFmVcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RFmFacteur() As Single
            Get
                If Me.IsRFmFacteurNull Then
                    Return CType(0!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RFmFacteurColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RFmFacteurColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RSnSN() As Single
            Get
                If Me.IsRSnSNNull Then
                    Return CType(29!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RSnSNColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RSnSNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RSnCs() As Single
            Get
                If Me.IsRSnCsNull Then
                    Return CType(0.4!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RSnCsColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RSnCsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RSnFG() As Single
            Get
                If Me.IsRSnFGNull Then
                    Return CType(1.17053!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RSnFGColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RSnFGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RSnRB() As Single
            Get
                If Me.IsRSnRBNull Then
                    Return CType(0.1!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RSnRBColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RSnRBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RSnTVA() As Single
            Get
                If Me.IsRSnTVANull Then
                    Return CType(0!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RSnTVAColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RSnTVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RSnVc() As Single
            Get
                If Me.IsRSnVcNull Then
                    Return CType(0!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RSnVcColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RSnVcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RFSnFacteur() As Single
            Get
                If Me.IsRFSnFacteurNull Then
                    Return CType(0!,Single)
                Else
                    Return CType(Me(Me.tableArticle_Tabelles.RFSnFacteurColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tabelles.RFSnFacteurColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Article_TarifsRow() As Article_TarifsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("TarifToTabelles")),Article_TarifsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("TarifToTabelles"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMFmNetNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MFmNetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMFmNetNull()
            Me(Me.tableArticle_Tabelles.MFmNetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMFmFGNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MFmFGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMFmFGNull()
            Me(Me.tableArticle_Tabelles.MFmFGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMFmRBNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MFmRBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMFmRBNull()
            Me(Me.tableArticle_Tabelles.MFmRBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMFmTVANull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MFmTVAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMFmTVANull()
            Me(Me.tableArticle_Tabelles.MFmTVAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMFmVcNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MFmVcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMFmVcNull()
            Me(Me.tableArticle_Tabelles.MFmVcColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMFmFacteurNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MFmFacteurColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMFmFacteurNull()
            Me(Me.tableArticle_Tabelles.MFmFacteurColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMSnSNNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MSnSNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMSnSNNull()
            Me(Me.tableArticle_Tabelles.MSnSNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMSnCsNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MSnCsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMSnCsNull()
            Me(Me.tableArticle_Tabelles.MSnCsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMSnFGNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MSnFGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMSnFGNull()
            Me(Me.tableArticle_Tabelles.MSnFGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMSnRBNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MSnRBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMSnRBNull()
            Me(Me.tableArticle_Tabelles.MSnRBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMSnTVANull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MSnTVAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMSnTVANull()
            Me(Me.tableArticle_Tabelles.MSnTVAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMSnVcNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MSnVcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMSnVcNull()
            Me(Me.tableArticle_Tabelles.MSnVcColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMFSnFacteurNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.MFSnFacteurColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMFSnFacteurNull()
            Me(Me.tableArticle_Tabelles.MFSnFacteurColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRFmNetNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RFmNetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRFmNetNull()
            Me(Me.tableArticle_Tabelles.RFmNetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRFmFGNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RFmFGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRFmFGNull()
            Me(Me.tableArticle_Tabelles.RFmFGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRFmRBNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RFmRBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRFmRBNull()
            Me(Me.tableArticle_Tabelles.RFmRBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRFmTVANull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RFmTVAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRFmTVANull()
            Me(Me.tableArticle_Tabelles.RFmTVAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRFmVcNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RFmVcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRFmVcNull()
            Me(Me.tableArticle_Tabelles.RFmVcColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRFmFacteurNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RFmFacteurColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRFmFacteurNull()
            Me(Me.tableArticle_Tabelles.RFmFacteurColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRSnSNNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RSnSNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRSnSNNull()
            Me(Me.tableArticle_Tabelles.RSnSNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRSnCsNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RSnCsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRSnCsNull()
            Me(Me.tableArticle_Tabelles.RSnCsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRSnFGNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RSnFGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRSnFGNull()
            Me(Me.tableArticle_Tabelles.RSnFGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRSnRBNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RSnRBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRSnRBNull()
            Me(Me.tableArticle_Tabelles.RSnRBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRSnTVANull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RSnTVAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRSnTVANull()
            Me(Me.tableArticle_Tabelles.RSnTVAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRSnVcNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RSnVcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRSnVcNull()
            Me(Me.tableArticle_Tabelles.RSnVcColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRFSnFacteurNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tabelles.RFSnFacteurColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRFSnFacteurNull()
            Me(Me.tableArticle_Tabelles.RFSnFacteurColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetArticle_PrixRows() As Article_PrixRow()
            If (Me.Table.ChildRelations("TabellesToPrix") Is Nothing) Then
                Return New Article_PrixRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("TabellesToPrix")),Article_PrixRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Article_Tarifs_SettingsRow
        Inherits Global.System.Data.DataRow
        
        Private tableArticle_Tarifs_Settings As Article_Tarifs_SettingsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArticle_Tarifs_Settings = CType(Me.Table,Article_Tarifs_SettingsDataTable)
        End Sub
        
    End Class
    
End Class
