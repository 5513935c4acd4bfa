Imports MelviBex
''' <summary>
''' Typed list of iKeysItem over CollectionBase: Add accepts only iKeysItem, and Item casts back to
''' that type.
''' </summary>
Public Class iKeysColl
  Inherits System.Collections.CollectionBase

  Public Function Add(ByVal Item As iKeysItem) As Integer
    Return List.Add(Item)
  End Function
  ''' <summary>
  ''' Index is zero-based; an out-of-range index throws from the underlying list.
  ''' </summary>
  Default Public ReadOnly Property Item(ByVal Index As Integer) As iKeysItem
    Get
      Return CType(List(Index), iKeysItem)
    End Get
  End Property

End Class
''' <summary>
''' Pairs a key with a code and a validity flag, all settable after construction.
''' </summary>
Public Class iKeysItem
  'membres
  Private m_Key As String
  Private m_KeyCode As String
  Private m_KeyValide As Boolean
  'constructeur
  Public Sub New( _
     ByVal Key As String, _
     ByVal KeyCode As String, _
     ByVal KeyValide As Boolean)

    m_Key = Key
    m_KeyCode = KeyCode
    m_KeyValide = KeyValide
  End Sub
  'propriétés
  Public Property Key() As String
    Get
      Return m_Key
    End Get
    Set(ByVal Value As String)
      m_Key = Value
    End Set
  End Property
  Public Property KeyCode() As String
    Get
      Return m_KeyCode
    End Get
    Set(ByVal Value As String)
      m_KeyCode = Value
    End Set
  End Property
  Public Property KeyValide() As Boolean
    Get
      Return m_KeyValide
    End Get
    Set(ByVal Value As Boolean)
      m_KeyValide = Value
    End Set
  End Property

End Class
''' <summary>
''' Typed list of iKeyItem; PropLicenceItem fills it with five entries, addressed by positions 0 to
''' 4.
''' </summary>
Public Class iKeyColl
  Inherits System.Collections.CollectionBase

  Public Function Add(ByVal Item As iKeyItem) As Integer
    Return List.Add(Item)
  End Function
  Default Public ReadOnly Property Item(ByVal Index As Integer) As iKeyItem
    Get
      Return CType(List(Index), iKeyItem)
    End Get
  End Property

End Class
''' <summary>
''' A key string with its 1-based slot number, 1 to 5 in PropLicenceItem.
''' </summary>
Public Class iKeyItem
  'membres
  Private m_Key As String
  Private m_KeyIndex As Integer
  'constructeur
  Public Sub New( _
     ByVal Key As String, _
     ByVal KeyIndex As Integer)

    m_Key = Key
    m_KeyIndex = KeyIndex
  End Sub
  'propriétés
  Public Property Key() As String
    Get
      Return m_Key
    End Get
    Set(ByVal Value As String)
      m_Key = Value
    End Set
  End Property
  Public Property KeyIndex() As Integer
    Get
      Return m_KeyIndex
    End Get
    Set(ByVal Value As Integer)
      m_KeyIndex = Value
    End Set
  End Property

End Class

''' <summary>
''' Holds an identifier, five licence keys, licence types, expiry and a test flag. Each key is
''' stored twice, in m_Key_n and in KeyColl, and the setters on both sides keep the two copies in
''' step.
''' </summary>
Public Class PropLicenceItem
  Private m_Ident As String
  Private m_Key_1 As String
  Private m_Key_2 As String
  Private m_Key_3 As String
  Private m_Key_4 As String
  Private m_Key_5 As String
  Private m_KeyColl As New iKeyColl
  ''' <summary>
  ''' Defaults: an Evaluation code of type SELREVEL, with Echeance set to the construction time.
  ''' </summary>
  Private m_TypeCodeLicence As TypeCodeLicence = TypeCodeLicence.Evaluation
  Private m_TypeLicence As TypeLicence = TypeLicence.SELREVEL
  Private m_Echeance As Date = Now
  Private m_LicenceTest As Boolean = False
  Public Sub New()
    ' Seeds five empty entries with indexes 1 to 5 so that the Key_n setters can write KeyColl(n -
    ' 1); without them the first setter call would throw ArgumentOutOfRangeException.
    With KeyColl
      ' The field initializer has already created an empty collection, so Clear only guarantees
      ' the starting state.
      .Clear()
      .Add(New iKeyItem(String.Empty, 1))
      .Add(New iKeyItem(String.Empty, 2))
      .Add(New iKeyItem(String.Empty, 3))
      .Add(New iKeyItem(String.Empty, 4))
      .Add(New iKeyItem(String.Empty, 5))
    End With
  End Sub
  Public Property Ident() As String
    Get
      Return m_Ident
    End Get
    Set(ByVal Value As String)
      m_Ident = Value
    End Set
  End Property
  Public Property Key_1() As String
    Get
      Return m_Key_1
    End Get
    Set(ByVal Value As String)
      ' Updates the field and slot 0 together, and resets its KeyIndex to 1 in case a replaced
      ' collection carried another number.
      m_Key_1 = Value
      KeyColl(0).Key = Value
      KeyColl(0).KeyIndex = 1
    End Set
  End Property
  Public Property Key_2() As String
    Get
      Return m_Key_2
    End Get
    Set(ByVal Value As String)
      m_Key_2 = Value
      KeyColl(1).Key = Value
      KeyColl(1).KeyIndex = 2
    End Set
  End Property
  Public Property Key_3() As String
    Get
      Return m_Key_3
    End Get
    Set(ByVal Value As String)
      m_Key_3 = Value
      KeyColl(2).Key = Value
      KeyColl(2).KeyIndex = 3
    End Set
  End Property
  Public Property Key_4() As String
    Get
      Return m_Key_4
    End Get
    Set(ByVal Value As String)
      m_Key_4 = Value
      KeyColl(3).Key = Value
      KeyColl(3).KeyIndex = 4
    End Set
  End Property
  Public Property Key_5() As String
    Get
      Return m_Key_5
    End Get
    Set(ByVal Value As String)
      m_Key_5 = Value
      KeyColl(4).Key = Value
      KeyColl(4).KeyIndex = 5
    End Set
  End Property
  Public Property TypeCodeLicence() As TypeCodeLicence
    Get
      Return m_TypeCodeLicence
    End Get
    Set(ByVal Value As TypeCodeLicence)
      m_TypeCodeLicence = Value
    End Set
  End Property
  Public Property TypeLicence() As TypeLicence
    Get
      Return m_TypeLicence
    End Get
    Set(ByVal Value As TypeLicence)
      m_TypeLicence = Value
    End Set
  End Property
  Public Property LicenceTest() As Boolean
    Get
      Return m_LicenceTest
    End Get
    Set(ByVal Value As Boolean)
      m_LicenceTest = Value
    End Set
  End Property

  ''' <summary>
  ''' Replacing the collection copies the keys of items 0 to 4 back into the Key_n fields. The new
  ''' collection must hold at least five items or the setter throws, and its KeyIndex values are
  ''' kept as given.
  ''' </summary>
  Public Property KeyColl() As iKeyColl
    Get
      Return m_KeyColl
    End Get
    Set(ByVal Value As iKeyColl)
      m_KeyColl = Value
      With m_KeyColl
        m_Key_1 = .Item(0).Key
        m_Key_2 = .Item(1).Key
        m_Key_3 = .Item(2).Key
        m_Key_4 = .Item(3).Key
        m_Key_5 = .Item(4).Key
      End With
    End Set
  End Property

  Public Property Echeance() As Date
    Get
      Return m_Echeance
    End Get
    Set(ByVal Value As Date)
      m_Echeance = Value
    End Set
  End Property

End Class
''' <summary>
''' Event data carrying a single read-only message set at construction.
''' </summary>
Public Class LicenceMessageEventArgs
  Inherits System.EventArgs
  ''' <summary>
  ''' Message Code
  ''' </summary>
  Private m_Message As String

  Public ReadOnly Property Message() As String
    Get
      Return m_Message
    End Get
  End Property
  ''' <summary>
  ''' Constructeur 
  ''' </summary>
  ''' <param name="Message">Message</param>
  Public Sub New(ByVal Message As String)
    m_Message = Message
  End Sub

End Class
