' Looks up the coupling block for a pipe diameter and pipe type. The article number and drawing
' name come from the shared CsAppEuPe.DatasPrTpe tables. The block is taken from the current
' drawing, or else loaded from a library folder, and its article references and information are
' read from that drawing file. Both constructors first make sure the shared tables exist; the
' second also runs the lookup at once. Each lookup overwrites the fields behind the read-only
' properties, so they describe the latest call.
Option Compare Text

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports LorbeNia
Imports MelviBex
Imports System.Windows.Forms

Public Class CsEuTpeUnion
    Private m_BlocktId As ObjectId
    Private m_BlockName As String
    Private m_BlockPath As String
    Private m_BlockFound As Boolean
    Private m_NoArticle As String
    ''' <summary>
    ''' Only assigned when a block is found, so after a failed lookup it still holds the previous
    ''' lookup's information.
    ''' </summary>
    Private m_iInfos As InformationItem
    Private m_rColl As MelviBex.ReferenceColl

    Public Sub New()
        Call SetDatasPrTpe()
    End Sub

    Public Sub New(ByVal Diamètre As Double, ByVal TypePe As EuPeTypePe)
        Call SetDatasPrTpe()
        Call GetBlockManchon(Diamètre, TypePe)
    End Sub

    Public ReadOnly Property BlockId() As ObjectId
        Get
            Return m_BlocktId
        End Get
    End Property

    Public ReadOnly Property BlockName() As String
        Get
            Return m_BlockName
        End Get
    End Property

    Public ReadOnly Property BlockPath() As String
        Get
            Return m_BlockPath
        End Get
    End Property

    Public ReadOnly Property BlockFound() As Boolean
        Get
            Return m_BlockFound
        End Get
    End Property

    Public ReadOnly Property NoArticle() As String
        Get
            Return m_NoArticle
        End Get
    End Property

    Public ReadOnly Property InfosItem() As InformationItem
        Get
            Return m_iInfos
        End Get
    End Property

    Public Function GetBlockManchon(ByVal Diamètre As Double, ByVal TypePe As EuPeTypePe) As ObjectId
        Dim Ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim BlkId As ObjectId = ObjectId.Null
        Dim BiblioPath As String = CsFileFolder.GetBiblioPath()
        ' The folder comes from the machine registry value ManchonDir, with a relative default;
        ' its leading ".." is then replaced by the library path.
        Dim _BlockPath As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, "SSPRFPE", "ManchonDir", "..\Sanitaire\Geberit Pe\", False)
        m_BlockPath = CsFileFolder.SubsPrefixToPath(_BlockPath, BiblioPath, "..")
        m_BlockName = ""
        m_BlockFound = False
        m_NoArticle = ""
        ' Without the shared tables the lookup returns ObjectId.Null and leaves BlockFound False.
        If CsAppEuPe.DatasPrTpe Is Nothing Then
            BlkId = ObjectId.Null
        Else
            ' Any TypePe other than Pe and PeSilent leaves the name empty and so ends in
            ' ObjectId.Null.
            Select Case TypePe
                Case EuPeTypePe.Pe
                    m_NoArticle = CsAppEuPe.DatasPrTpe.GetMpeNoArticle(Diamètre, "")
                    m_BlockName = CsAppEuPe.DatasPrTpe.GetMpeDwgName(Diamètre, "")
                Case EuPeTypePe.PeSilent
                    m_NoArticle = CsAppEuPe.DatasPrTpe.GetMpeSilentNoArticle(Diamètre, "")
                    m_BlockName = CsAppEuPe.DatasPrTpe.GetMpeSilentDwgName(Diamètre, "")
            End Select
            If m_BlockName = "" Then
                BlkId = ObjectId.Null
            Else
                ' A definition already in the drawing is used first; only when it is missing or
                ' erased is the drawing file BlockPath & BlockName loaded.
                BlkId = CsBlocks.GetBlockId(m_BlockName)
                If BlkId.IsValid And Not BlkId.IsErased Then
                    m_BlockFound = True
                Else
                    BlkId = CsBlocks.GetBlockFile(m_BlockPath, m_BlockName)
                    If BlkId.IsValid And Not BlkId.IsErased Then
                        m_BlockFound = True
                    Else
                        Ed.WriteMessage(vbCrLf & "*Error* " & m_BlockPath & m_BlockName & " not Found")
                    End If
                End If
                If m_BlockFound Then
                    BlkId = BlkId
                    Dim MyArticles As CsSymArticle = New CsSymArticle
                    m_rColl = MyArticles.GetArticleReferences(m_BlockPath, m_BlockName & ".dwg")
                    m_iInfos = MyArticles.GetArticleInformations(m_BlockPath, m_BlockName & ".dwg")
                    m_iInfos.Reference = m_rColl
                Else
                    BlkId = ObjectId.Null
                End If
            End If
        End If
        m_BlocktId = BlkId
        Return BlkId
    End Function

    ''' <summary>
    ''' Returns True only when it creates the tables. When they already exist, the function ends
    ''' without Return and yields False, as it also does after an error.
    ''' </summary>
    Private Function SetDatasPrTpe() As Boolean
        Try
            If CsAppEuPe.DatasPrTpe Is Nothing Then
                CsAppEuPe.DatasPrTpe = New CsDatasPrTpe
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initilisation des Datas !." & vbCrLf & _
                            ex.Message, "SetDatasPrTpe", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

End Class
