Namespace DataSet
''' <summary>
''' Typed DataSet of the licence file Licence.xml (one TblLicence row: holder, ident, keys, due date,
''' mail server). The first commit lacks it; only the members the licence code reads and writes are typed.
''' </summary>
Public Class DsLicence
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Created before the constructor body runs, so New can add it; nothing here limits the table
    ''' to one row.
    ''' </summary>
    Public ReadOnly Property TblLicence As New TblLicenceDataTable

    Public Sub New()
        DataSetName = "DsLicence"
        ' Root element name and namespace of the XML this DataSet writes and reads; they must
        ' agree with Licence.xml for its rows to load into TblLicence.
        [Namespace] = "http://tempuri.org/DsLicence.xsd"
        Tables.Add(TblLicence)
    End Sub

    Public Class TblLicenceDataTable
        Inherits Global.System.Data.TypedTableBase(Of TblLicenceRow)

        ''' <summary>
        ''' Columns are added in this order: 19 String columns, Echeance (Date), five Integer
        ''' columns and ServeurAuthent (Boolean), 26 in all. The order fixes each column's ordinal,
        ''' and the names must match the file's element names.
        ''' </summary>
        Public Sub New()
            TableName = "TblLicence"
            For Each Name As String In {"Entreprise", "Nom", "Prenom", "Adresse", "NoPostal", "Ville", "NoTel", "NoMobile", "Email", "Ident",
                                        "Key_1", "Key_2", "Key_3", "Key_4", "Key_5", "EmailRequestCode", "ServerName", "UserName", "Password"}
                Columns.Add(Name, GetType(String))
            Next
            ' Spelled Echeance, without the accent that TblIdent's Echéance column carries, so the
            ' two files use different element names for the due date.
            Columns.Add("Echeance", GetType(Date))
            For Each Name As String In {"TypeLicence", "TypeCodeLicence", "Port", "Authentification", "Security"}
                Columns.Add(Name, GetType(Integer))
            Next
            Columns.Add("ServeurAuthent", GetType(Boolean))
        End Sub

        ''' <summary>
        ''' Must name the same type that NewRowFromBuilder creates.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(TblLicenceRow)
        End Function

        ''' <summary>
        ''' The table calls this for NewRow and for each row it loads; unlike DsVersionIdents, it
        ''' calls the Friend constructor directly rather than through reflection.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(Builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblLicenceRow(Builder)
        End Function
    End Class

    ''' <summary>A licence row; a field never written reads as Nothing (0, False, an empty date).</summary>
    Public Class TblLicenceRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Friend, so outside the assembly a licence row comes only from the table, for example
        ''' through TblLicence.NewRow.
        ''' </summary>
        Friend Sub New(Builder As Global.System.Data.DataRowBuilder)
            MyBase.New(Builder)
        End Sub

        ''' <summary>
        ''' DBNull reads as Nothing, the type's default: Nothing for String, 0, False, or the
        ''' earliest Date. DirectCast needs the stored value to be exactly T, which the column types
        ''' set in the table constructor ensure for each getter.
        ''' </summary>
        Private Function Field(Of T)(Column As String) As T
            Return If(IsNull(Column), Nothing, DirectCast(Me(Column), T))
        End Function

        Public Property Entreprise As String
            Get
                Return Field(Of String)("Entreprise")
            End Get
            Set(value As String)
                ' Writing through the row raises the table's column and row change events, and a
                ' row already in the table that was Unchanged becomes Modified until
                ' AcceptChanges.
                Me("Entreprise") = value
            End Set
        End Property
        Public Property Nom As String
            Get
                Return Field(Of String)("Nom")
            End Get
            Set(value As String)
                Me("Nom") = value
            End Set
        End Property
        Public Property Prenom As String
            Get
                Return Field(Of String)("Prenom")
            End Get
            Set(value As String)
                Me("Prenom") = value
            End Set
        End Property
        Public Property Adresse As String
            Get
                Return Field(Of String)("Adresse")
            End Get
            Set(value As String)
                Me("Adresse") = value
            End Set
        End Property
        Public Property NoPostal As String
            Get
                Return Field(Of String)("NoPostal")
            End Get
            Set(value As String)
                Me("NoPostal") = value
            End Set
        End Property
        Public Property Ville As String
            Get
                Return Field(Of String)("Ville")
            End Get
            Set(value As String)
                Me("Ville") = value
            End Set
        End Property
        Public Property NoTel As String
            Get
                Return Field(Of String)("NoTel")
            End Get
            Set(value As String)
                Me("NoTel") = value
            End Set
        End Property
        Public Property NoMobile As String
            Get
                Return Field(Of String)("NoMobile")
            End Get
            Set(value As String)
                Me("NoMobile") = value
            End Set
        End Property
        Public Property Email As String
            Get
                Return Field(Of String)("Email")
            End Get
            Set(value As String)
                Me("Email") = value
            End Set
        End Property
        ''' <summary>
        ''' Ident is stored exactly as given; this row applies no FormatKey or UnFormatKey
        ''' formatting.
        ''' </summary>
        Public Property Ident As String
            Get
                Return Field(Of String)("Ident")
            End Get
            Set(value As String)
                Me("Ident") = value
            End Set
        End Property
        ''' <summary>
        ''' Key_1 to Key_5 are five separate String columns; each setter writes only its own column.
        ''' </summary>
        Public Property Key_1 As String
            Get
                Return Field(Of String)("Key_1")
            End Get
            Set(value As String)
                Me("Key_1") = value
            End Set
        End Property
        Public Property Key_2 As String
            Get
                Return Field(Of String)("Key_2")
            End Get
            Set(value As String)
                Me("Key_2") = value
            End Set
        End Property
        Public Property Key_3 As String
            Get
                Return Field(Of String)("Key_3")
            End Get
            Set(value As String)
                Me("Key_3") = value
            End Set
        End Property
        Public Property Key_4 As String
            Get
                Return Field(Of String)("Key_4")
            End Get
            Set(value As String)
                Me("Key_4") = value
            End Set
        End Property
        Public Property Key_5 As String
            Get
                Return Field(Of String)("Key_5")
            End Get
            Set(value As String)
                Me("Key_5") = value
            End Set
        End Property
        Public Property EmailRequestCode As String
            Get
                Return Field(Of String)("EmailRequestCode")
            End Get
            Set(value As String)
                Me("EmailRequestCode") = value
            End Set
        End Property
        Public Property ServerName As String
            Get
                Return Field(Of String)("ServerName")
            End Get
            Set(value As String)
                Me("ServerName") = value
            End Set
        End Property
        Public Property UserName As String
            Get
                Return Field(Of String)("UserName")
            End Get
            Set(value As String)
                Me("UserName") = value
            End Set
        End Property
        Public Property Password As String
            Get
                Return Field(Of String)("Password")
            End Get
            Set(value As String)
                Me("Password") = value
            End Set
        End Property
        ''' <summary>
        ''' An unset Echeance reads as the earliest Date value, so any comparison with today's date
        ''' finds it long past; IsNull("Echeance") tells an unset date from a set one.
        ''' </summary>
        Public Property Echeance As Date
            Get
                Return Field(Of Date)("Echeance")
            End Get
            Set(value As Date)
                ' Date is a value type, so this setter always stores a value and the column is no
                ' longer DBNull afterwards.
                Me("Echeance") = value
            End Set
        End Property
        ''' <summary>
        ''' An unset TypeLicence reads 0, the same as a stored 0.
        ''' </summary>
        Public Property TypeLicence As Integer
            Get
                Return Field(Of Integer)("TypeLicence")
            End Get
            Set(value As Integer)
                Me("TypeLicence") = value
            End Set
        End Property
        Public Property TypeCodeLicence As Integer
            Get
                Return Field(Of Integer)("TypeCodeLicence")
            End Get
            Set(value As Integer)
                Me("TypeCodeLicence") = value
            End Set
        End Property
        ''' <summary>
        ''' An unset Port reads 0; IsNull("Port") separates it from a stored value.
        ''' </summary>
        Public Property Port As Integer
            Get
                Return Field(Of Integer)("Port")
            End Get
            Set(value As Integer)
                Me("Port") = value
            End Set
        End Property
        Public Property Authentification As Integer
            Get
                Return Field(Of Integer)("Authentification")
            End Get
            Set(value As Integer)
                Me("Authentification") = value
            End Set
        End Property
        Public Property Security As Integer
            Get
                Return Field(Of Integer)("Security")
            End Get
            Set(value As Integer)
                Me("Security") = value
            End Set
        End Property
        ''' <summary>
        ''' An unset ServeurAuthent reads False, the same as a stored False.
        ''' </summary>
        Public Property ServeurAuthent As Boolean
            Get
                Return Field(Of Boolean)("ServeurAuthent")
            End Get
            Set(value As Boolean)
                Me("ServeurAuthent") = value
            End Set
        End Property
    End Class
End Class
End Namespace
