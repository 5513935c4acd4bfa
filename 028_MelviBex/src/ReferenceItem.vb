' Holds one reference entry as plain get/set properties with no validation.
Imports System


''' --
''' --    Définition des éléménts de objet Refrence
''' --
Public Class ReferenceItem
    ''' <summary>
    ''' Unlike InformationItem, no field here has an initializer. Strings start as Nothing, Handle
    ''' and Qte start at 0, and NoPrincipal starts False.
    ''' </summary>
    Private m_Handle As Long
    Private m_Tarif As String
    Private m_NoArticle As String
    Private m_Désignation As String
    Private m_BaseName As String
    Private m_Qte As Double
    Private m_NoPrincipal As Boolean

    ''' --------------------------------
    ''' | Properties de SS_Information  |
    ''' --------------------------------
    Public Property Handle() As Long
        Get
            Return m_Handle
        End Get
        Set(ByVal Value As Long)
            m_Handle = Value
        End Set
    End Property

    Public Property Tarif() As String
        Get
            Return m_Tarif
        End Get
        Set(ByVal Value As String)
            m_Tarif = Value
        End Set
    End Property

    Public Property NoArticle() As String
        Get
            Return m_NoArticle
        End Get
        Set(ByVal Value As String)
            m_NoArticle = Value
        End Set
    End Property

    Public Property Désignation() As String
        Get
            Return m_Désignation
        End Get
        Set(ByVal Value As String)
            m_Désignation = Value
        End Set
    End Property

    Public Property BaseName() As String
        Get
            Return m_BaseName
        End Get
        Set(ByVal Value As String)
            m_BaseName = Value
        End Set
    End Property

    Public Property Qte() As Double
        Get
            Return m_Qte
        End Get
        Set(ByVal Value As Double)
            m_Qte = Value
        End Set
    End Property

    ''' <summary>
    ''' A Boolean stored as given. Nothing shown enforces how many entries in a ReferenceColl have
    ''' it set.
    ''' </summary>
    Public Property NoPrincipal() As Boolean
        Get
            Return m_NoPrincipal
        End Get
        Set(ByVal Value As Boolean)
            m_NoPrincipal = Value
        End Set
    End Property

End Class
