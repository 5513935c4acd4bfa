' Stores a numbered list of strings as registry values under a key built from the application
' root, the section name, "\MRU\" and the list name. It can also read, count or clear those
' values. Every operation requires both names to be non-empty and otherwise does nothing. Registry
' errors are caught and ignored, so callers get an empty dictionary, the unchanged input or 0
' instead of an exception. Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text
Imports System.IO
Public Class MruList

    Public Const MruKeyName As String = "\MRU\"

    Private m_RegSestion As String
    Private m_MruListName As String
    Private m_Count As Integer
    Private m_AddinVersion As String

    Public Sub New(ByVal RegSection As String, MruListName As String)
        m_RegSestion = RegSection
        m_MruListName = MruListName
    End Sub
    ''' <summary>
    ''' Leaves the list name Nothing. VB compares Nothing as equal to String.Empty, so every
    ''' operation stays a no-op until MruListName is set or the three-argument ClearMruList runs.
    ''' </summary>
    Public Sub New(ByVal RegSection As String)
        m_RegSestion = RegSection
    End Sub

    Public Property RegSestion As String
        Get
            Return m_RegSestion
        End Get
        Set(ByVal value As String)
            m_RegSestion = value
        End Set
    End Property
    Public Property MruListName As String
        Get
            Return m_MruListName
        End Get
        Set(ByVal value As String)
            m_MruListName = value
        End Set
    End Property
    Public ReadOnly Property Count As Integer
        Get
            Return m_Count
        End Get
    End Property
    Public Function ReadMruList(RootKey As RegRootKey, sKey As String) As Dictionary(Of Integer, String)
        Dim MruList As New Dictionary(Of Integer, String)
        Dim Col As List(Of String)
        If m_RegSestion <> String.Empty And m_MruListName <> String.Empty Then
            Dim app_root As String = CsRegistre.GetRegAppRacine(RootKey)
            Dim Section As String = m_RegSestion & MruKeyName & m_MruListName
            Dim Path As String = IO.Path.Combine(app_root, Section)
            Try
                If CsRegistre.ExistFullKey(RootKey, Path) Then
                    Col = CsRegistre.GetRegValues(RootKey, Path)
                    ' Keys come from the position in the list that GetRegValues returns, counting
                    ' from 0. They do not come from the stored value names.
                    For i = 0 To Col.Count - 1
                        MruList.Add(i, Col(i).ToString)
                    Next
                End If
            Catch ex As Exception
            End Try
        End If
        ' Count is set even when the names are empty or an exception stopped the loop early, so it
        ' equals the number of entries actually returned.
        m_Count = MruList.Count
        Return MruList
    End Function
    Public Function WriteMruList(RootKey As RegRootKey, sKey As String, MruList As Dictionary(Of Integer, String)) As Dictionary(Of Integer, String)
        Dim Path As String
        Dim KeyIsOk As Boolean
        If m_RegSestion <> String.Empty And m_MruListName <> String.Empty Then
            Dim app_root As String = CsRegistre.GetRegAppRacine(RootKey)
            Dim Section As String = m_RegSestion & MruKeyName & m_MruListName
            Path = IO.Path.Combine(app_root, Section)
            Try
                If CsRegistre.ExistFullKey(RootKey, Path) Then
                    KeyIsOk = True
                Else
                    ' The existence check above used the combined path. Creation instead receives
                    ' the root and the section, with any leading separator removed from the
                    ' section.
                    KeyIsOk = CsRegistre.CreateRegKey(RootKey, app_root, CsFileFolder.RemoveStartDirSep(Section))
                End If
                If KeyIsOk Then
                    Dim ValueCol = MruList.Keys
                    For Each pair As KeyValuePair(Of Integer, String) In MruList
                        ' Each entry becomes a string value named by its integer key as text; for
                        ' example, key 0 writes a value named "0". The dictionary is returned as
                        ' it was passed in.
                        CsRegistre.SetRegSZ(RootKey, Section, pair.Key.ToString, pair.Value, False)
                    Next
                End If
            Catch ex As Exception
            End Try
        End If
        Return MruList
    End Function
    Public Sub ClearMruList(RootKey As RegRootKey, sKey As String, MruListName As String)
        ' The name is assigned before the check, so an empty name here also disables later calls
        ' until the property is set again.
        m_MruListName = MruListName
        Dim Section As String, Path As String
        If m_RegSestion <> String.Empty And m_MruListName <> String.Empty Then
            Dim app_root As String = CsRegistre.GetRegAppRacine(RootKey)
            Section = m_RegSestion & MruKeyName & m_MruListName
            Path = IO.Path.Combine(app_root, Section)
            Try
                Dim Exist As Boolean
                If CsRegistre.ExistFullKey(RootKey, Path) Then
                    Exist = True
                End If
                If Exist Then
                    CsRegistre.DeleteRegValues(RootKey, Section)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    Public Sub ClearMruList(RootKey As RegRootKey, Key As String)
        ClearMruList(RootKey, Key, m_MruListName)
    End Sub
    Public Function CountMruList(RootKey As RegRootKey, sKey As String) As Integer
        Dim Path As String, T As Integer
        If m_RegSestion <> String.Empty And m_MruListName <> String.Empty Then
            Dim app_root As String = CsRegistre.GetRegAppRacine(RootKey)
            Dim Section As String = m_RegSestion & MruKeyName & m_MruListName
            Path = IO.Path.Combine(app_root, Section)
            Try
                If CsRegistre.ExistFullKey(RootKey, Path) Then
                    T = CsRegistre.CountRegValues(RootKey, Section)
                End If
            Catch ex As Exception
            End Try
        End If
        ' Stays 0 when the names are empty, the key is missing or CountRegValues throws.
        Return T
    End Function
End Class
