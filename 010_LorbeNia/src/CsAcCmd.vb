Option Compare Text
' Written for the build: CsAcCmd.AcRotate is called by 033 (CsAcSymBlocks, CsAcRectangle, as
' "Imports SSAcShared.CsAcCmd") and 014 (CsEuTpeUtils, LorbeNia.CsAcCmd.AcRotate) and defined nowhere in
' the tree. Worked out from the callers: the objects just drawn are turned about their base point by the
' angle the user gives at the prompt (drag line from the base point); Esc leaves them as they are.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Public Class CsAcCmd

    ''' <summary>
    ''' Asks for a rotation angle from BasePoint (Message, default BaseAngle in radians) and rotates the
    ''' objects of SSet about BasePoint. AllowNone: Enter keeps the default angle. Mode is passed by the
    ''' callers (0 or 1) with no other use known.
    ''' </summary>
    Public Shared Sub AcRotate(ByVal SSet As SelectionSet, ByVal BasePoint As Point3d, ByVal BaseAngle As Double,
                               ByVal Message As String, ByVal AllowNone As Boolean, ByVal Mode As Integer)
        If SSet Is Nothing OrElse SSet.Count = 0 Then Exit Sub
        AcRotate(SSet.GetObjectIds(), BasePoint, BaseAngle, Message, AllowNone)
    End Sub

    Public Shared Sub AcRotate(ByVal ObjId As ObjectId, ByVal BasePoint As Point3d, ByVal BaseAngle As Double,
                               ByVal Message As String, ByVal AllowNone As Boolean, ByVal Mode As Integer)
        If ObjId.IsNull Then Exit Sub
        AcRotate(New ObjectId() {ObjId}, BasePoint, BaseAngle, Message, AllowNone)
    End Sub

    Private Shared Sub AcRotate(ByVal Ids As ObjectId(), ByVal BasePoint As Point3d, ByVal BaseAngle As Double,
                                ByVal Message As String, ByVal AllowNone As Boolean)
        Dim Doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim Ed As Editor = Doc.Editor
        Dim Opts As New PromptAngleOptions(vbLf & Message) With {
            .BasePoint = BasePoint, .UseBasePoint = True, .AllowNone = AllowNone,
            .DefaultValue = BaseAngle, .UseDefaultValue = AllowNone}
        Dim Res As PromptDoubleResult = Ed.GetAngle(Opts)
        Dim Angle As Double
        Select Case Res.Status
            Case PromptStatus.OK : Angle = Res.Value
            Case PromptStatus.None : Angle = BaseAngle
            Case Else : Exit Sub
        End Select
        If Angle = 0 Then Exit Sub
        Dim Mtx As Matrix3d = Matrix3d.Rotation(Angle, Ed.CurrentUserCoordinateSystem.CoordinateSystem3d.Zaxis, BasePoint)
        Using Tr As Transaction = Doc.Database.TransactionManager.StartTransaction()
            For Each Id As ObjectId In Ids
                Dim Ent As Entity = TryCast(Tr.GetObject(Id, OpenMode.ForWrite), Entity)
                If Ent IsNot Nothing Then Ent.TransformBy(Mtx)
            Next
            Tr.Commit()
        End Using
    End Sub
End Class
