Imports System.Reflection

Namespace MineNor
''' <summary>
''' Typed DataSet of the licence/update server's file UpdVersionIdent.xml: the workstation idents
''' (TblIdent), their codes (TblCodes), the setups to download (TblUpdate) and the clients.
''' Only the members the callers read are typed.
''' </summary>
Public Class DsVersionIdents
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Auto-property initializers run before the constructor body, so each of the four tables
    ''' already exists when New adds it to Tables, and each DsVersionIdents instance gets its own
    ''' set.
    ''' </summary>
    Public ReadOnly Property TblIdent As New TblIdentDataTable
    Public ReadOnly Property TblCodes As New TblCodesDataTable
    Public ReadOnly Property TblUpdate As New TblUpdateDataTable
    Public ReadOnly Property TblClients As New TblClientsDataTable

    Public Sub New()
        ' DataSetName and Namespace give the root element name and XML namespace that this DataSet
        ' writes and reads, so they must agree with the server file for its rows to reach these
        ' typed tables.
        DataSetName = "DsVersionIdents"
        [Namespace] = "http://tempuri.org/DsVersionIdents.xsd"
        ' A DataTable can belong to only one DataSet, so these tables cannot also be added to
        ' another DataSet while this one holds them.
        Tables.AddRange({TblIdent, TblCodes, TblUpdate, TblClients})
    End Sub

    ''' <summary>A table whose rows are of type TRow, with the given columns.</summary>
    Public MustInherit Class TypedTable(Of TRow As DataRow)
        Inherits System.Data.TypedTableBase(Of TRow)
        ''' <summary>
        ''' Columns holds name/type pairs: ("Ident", GetType(String), "Update", GetType(Boolean))
        ''' adds a String column Ident and a Boolean column Update. An odd count fails on Columns(i
        ''' + 1) with an index error, and a non-Type in an odd slot fails the CType cast.
        ''' </summary>
        Protected Sub New(Name As String, ParamArray Columns() As Object)
            TableName = Name
            For i As Integer = 0 To Columns.Length - 1 Step 2
                Me.Columns.Add(CStr(Columns(i)), CType(Columns(i + 1), Type))
            Next
        End Sub
        ''' <summary>
        ''' Rows.Count also counts rows marked Deleted until AcceptChanges removes them.
        ''' </summary>
        Public ReadOnly Property Count As Integer
            Get
                Return Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' DataTable asks GetRowType for the type of its rows, so it has to agree with what
        ''' NewRowFromBuilder returns.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(TRow)
        End Function
        ''' <summary>
        ''' The row classes below have only a Friend constructor taking the builder, so the lookup
        ''' must include NonPublic; a TRow without such a constructor makes NewRow and XML loading
        ''' throw MissingMethodException.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(Builder As DataRowBuilder) As DataRow
            Return CType(Activator.CreateInstance(GetType(TRow), BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, {Builder}, Nothing), DataRow)
        End Function
    End Class

    ''' <summary>A row whose typed getters give Nothing for a DBNull value.</summary>
    Public MustInherit Class TypedRow
        Inherits DataRow
        ''' <summary>
        ''' A DataRow can only be made from the DataRowBuilder its table passes in, so every typed
        ''' row hands it on here.
        ''' </summary>
        Protected Sub New(Builder As DataRowBuilder)
            MyBase.New(Builder)
        End Sub
        ''' <summary>
        ''' A DBNull field gives Nothing, which for a value type is its default: an empty
        ''' TypeLicence reads 0, an empty Update False. DirectCast needs the stored value to be
        ''' exactly T, which the column types set in each table constructor provide.
        ''' </summary>
        Protected Function Value(Of T)(Column As String) As T
            Return If(IsNull(Column), Nothing, DirectCast(Me(Column), T))
        End Function
    End Class

    Public Class TblIdentDataTable
        Inherits TypedTable(Of TblIdentRow)
        Public Sub New()
            ' Column names must match the file's element names letter for letter, the accent of
            ' Echéance included; TypeLicence and TypeCodeLicence are Integer, Echéance Date,
            ' Update Boolean, the rest String.
            MyBase.New("TblIdent", "Ident", GetType(String), "Entreprise", GetType(String), "Name", GetType(String), "Prenom", GetType(String),
                       "NoPostal", GetType(String), "Ville", GetType(String), "Email", GetType(String), "TypeLicence", GetType(Integer),
                       "TypeCodeLicence", GetType(Integer), "Echéance", GetType(Date), "Update", GetType(Boolean))
        End Sub
    End Class

    Public Class TblIdentRow
        Inherits TypedRow
        ''' <summary>
        ''' Friend, so outside the assembly rows come only from the table, through
        ''' NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(Builder As DataRowBuilder)
            MyBase.New(Builder)
        End Sub
        Public ReadOnly Property Ident As String
            Get
                Return Value(Of String)("Ident")
            End Get
        End Property
        Public ReadOnly Property Entreprise As String
            Get
                Return Value(Of String)("Entreprise")
            End Get
        End Property
        Public ReadOnly Property Name As String
            Get
                Return Value(Of String)("Name")
            End Get
        End Property
        Public ReadOnly Property Prenom As String
            Get
                Return Value(Of String)("Prenom")
            End Get
        End Property
        Public ReadOnly Property NoPostal As String
            Get
                Return Value(Of String)("NoPostal")
            End Get
        End Property
        Public ReadOnly Property Ville As String
            Get
                Return Value(Of String)("Ville")
            End Get
        End Property
        Public ReadOnly Property Email As String
            Get
                Return Value(Of String)("Email")
            End Get
        End Property
        ''' <summary>
        ''' An absent TypeLicence and a stored 0 both read 0; IsNull("TypeLicence") tells them
        ''' apart.
        ''' </summary>
        Public ReadOnly Property TypeLicence As Integer
            Get
                Return Value(Of Integer)("TypeLicence")
            End Get
        End Property
        Public ReadOnly Property TypeCodeLicence As Integer
            Get
                Return Value(Of Integer)("TypeCodeLicence")
            End Get
        End Property
        ''' <summary>
        ''' An absent due date reads as the earliest Date value, so it sorts before any real date.
        ''' </summary>
        Public ReadOnly Property Echéance As Date
            Get
                Return Value(Of Date)("Echéance")
            End Get
        End Property
        Public ReadOnly Property Update As Boolean
            Get
                Return Value(Of Boolean)("Update")
            End Get
        End Property
    End Class

    Public Class TblCodesDataTable
        Inherits TypedTable(Of TblCodesRow)
        Public Sub New()
            ' TblCodes has an Ident column, but its row type gives no getter for it; it is read as
            ' row("Ident").
            MyBase.New("TblCodes", "Ident", GetType(String), "Key_1", GetType(String), "Key_2", GetType(String), "Key_3", GetType(String),
                       "Key_4", GetType(String), "Key_5", GetType(String))
        End Sub
    End Class

    Public Class TblCodesRow
        Inherits TypedRow
        Friend Sub New(Builder As DataRowBuilder)
            MyBase.New(Builder)
        End Sub
        Public ReadOnly Property Key_1 As String
            Get
                Return Value(Of String)("Key_1")
            End Get
        End Property
        Public ReadOnly Property Key_2 As String
            Get
                Return Value(Of String)("Key_2")
            End Get
        End Property
        Public ReadOnly Property Key_3 As String
            Get
                Return Value(Of String)("Key_3")
            End Get
        End Property
        Public ReadOnly Property Key_4 As String
            Get
                Return Value(Of String)("Key_4")
            End Get
        End Property
        Public ReadOnly Property Key_5 As String
            Get
                Return Value(Of String)("Key_5")
            End Get
        End Property
    End Class

    Public Class TblUpdateDataTable
        Inherits TypedTable(Of TblUpdateRow)
        Public Sub New()
            ' The TypeLicence column here has no getter on TblUpdateRow either; it is read as
            ' row("TypeLicence").
            MyBase.New("TblUpdate", "TypeLicence", GetType(Integer), "Platform", GetType(String), "AddinVersion", GetType(String),
                       "CurrentVersion", GetType(String), "UpdateVersion", GetType(String), "FileName", GetType(String), "PathName", GetType(String))
        End Sub
    End Class

    Public Class TblUpdateRow
        Inherits TypedRow
        Friend Sub New(Builder As DataRowBuilder)
            MyBase.New(Builder)
        End Sub
        Public ReadOnly Property Platform As String
            Get
                Return Value(Of String)("Platform")
            End Get
        End Property
        Public ReadOnly Property AddinVersion As String
            Get
                Return Value(Of String)("AddinVersion")
            End Get
        End Property
        Public ReadOnly Property CurrentVersion As String
            Get
                Return Value(Of String)("CurrentVersion")
            End Get
        End Property
        Public ReadOnly Property UpdateVersion As String
            Get
                Return Value(Of String)("UpdateVersion")
            End Get
        End Property
        Public ReadOnly Property FileName As String
            Get
                Return Value(Of String)("FileName")
            End Get
        End Property
        Public ReadOnly Property PathName As String
            Get
                Return Value(Of String)("PathName")
            End Get
        End Property
    End Class

    Public Class TblClientsDataTable
        Inherits TypedTable(Of TblClientsRow)
        Public Sub New()
            ' A single String column; the row type has no typed getters, so it is read as
            ' row("Ident").
            MyBase.New("TblClients", "Ident", GetType(String))
        End Sub
    End Class

    Public Class TblClientsRow
        Inherits TypedRow
        Friend Sub New(Builder As DataRowBuilder)
            MyBase.New(Builder)
        End Sub
    End Class
End Class
End Namespace
