' Shows the items of a point collection one at a time in a Windows form and cycles through them
' with up and down buttons. Assigning PtsColl resets the position to the first item, and the Shown
' handler fills the fields with it. Each displayed item raises KChange with that item.
Option Compare Text
Imports System
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports GaldaNex.TextBoxPlus

Public Class CFPropPts

    Private m_PtsColl As PtsColl
    Private m_PtsItem As PtsItem
    Private m_CurIndex As Int32
    Private m_MaxIndex As Int32
    ''' <summary>
    ''' Number of decimal places for the rounded numeric fields, so with the default 2 a coordinate
    ''' of 12.3456 shows as 12.35.
    ''' </summary>
    Private m_Luprec As Int32 = 2

    Public Event KChange(ByVal Sender As Object, ByVal PtsItem As PtsItem)

    Public Property PtsItem() As PtsItem
        Get
            Return m_PtsItem
        End Get
        Set(ByVal value As PtsItem)
            m_PtsItem = value
        End Set
    End Property

    Public Property PtsColl() As PtsColl
        Get
            Return m_PtsColl
        End Get
        Set(ByVal value As PtsColl)
            m_PtsColl = value
            ' The index is zero-based, while the counter control shows it one-based.
            m_CurIndex = 0
            m_MaxIndex = m_PtsColl.Count
            ChpPtsIndex.Value = m_CurIndex + 1
        End Set
    End Property

    Public Property Luprec() As Int32
        Get
            Return m_Luprec
        End Get
        Set(ByVal Value As Int32)
            m_Luprec = Value
        End Set
    End Property

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
    End Sub 'Form_Load

    Private Sub CFAcDialog_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Processes pending window messages before filling the fields, and only fills them when a
        ' non-empty collection was assigned.
        System.Windows.Forms.Application.DoEvents()
        If Not (m_PtsColl Is Nothing) AndAlso (m_PtsColl.Count > 0) Then
            SetItem(0)
        End If
    End Sub

    Private Sub BtnEvents(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click, BtnUpPts.Click, BtnDownPts.Click
        ' Dispatches on the control name, compared case-insensitively because of Option Compare
        ' Text.
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnOk"
                Me.Close()
            Case "BtnUpPts"
                ' Wraps around: with 3 items, index 2 goes back to 0.
                If m_CurIndex = m_PtsColl.Count - 1 Then m_CurIndex = 0 Else m_CurIndex += 1
                ChpPtsIndex.Value = m_CurIndex + 1
                SetItem(m_CurIndex)
            Case "BtnDownPts"
                ' Wraps the other way: with 3 items, index 0 goes to 2.
                If m_CurIndex = 0 Then m_CurIndex = m_PtsColl.Count - 1 Else m_CurIndex -= 1
                ChpPtsIndex.Value = m_CurIndex + 1
                SetItem(m_CurIndex)
        End Select
    End Sub

    Private Sub SetItem(ByVal Index As Integer)
        m_PtsItem = Me.PtsColl.Item(Index)
        With m_PtsItem
            ChpKlabel.Text = .Klabel
            ChpDiamètre.Value = .Diamètre
            ChpKvalue.Value = .Kvalue

            ' Math.Round with a digit count rounds midpoint values to even by default.
            ChpAngle.Value = Math.Round(.Angle, m_Luprec)
            ChpCoupe.Value = Math.Round(.KcValue, m_Luprec)
            ChpTypeSoudure.Text = .PtsTypePe.ToString

            ChpWcsPositionX.Value = Math.Round(.WcsPosition.X, m_Luprec)
            ChpWcsPositionY.Value = Math.Round(.WcsPosition.Y, m_Luprec)
            ChpWcsPositionZ.Value = Math.Round(.WcsPosition.Z, m_Luprec)

            ChpUcsPositionX.Value = Math.Round(.UcsPosition.X, m_Luprec)
            ChpUcsPositionY.Value = Math.Round(.UcsPosition.Y, m_Luprec)
            ChpUcsPositionZ.Value = Math.Round(.UcsPosition.Z, m_Luprec)

            ChpOrigineX.Value = Math.Round(.KOrigin.X, m_Luprec)
            ChpOrigineY.Value = Math.Round(.KOrigin.Y, m_Luprec)
            ChpOrigineZ.Value = Math.Round(.KOrigin.Z, m_Luprec)
        End With
        ' Raised after all fields are filled.
        RaiseEvent KChange(Me, m_PtsItem)
    End Sub

End Class
