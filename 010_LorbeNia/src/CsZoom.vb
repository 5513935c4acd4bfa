Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.GraphicsInterface
Imports Autodesk.AutoCAD.Runtime

''' <summary>
''' Commands that all go through Zoom. Passing Nothing for a Point3d gives the origin, and Zoom
''' reads an origin as "not given".
''' </summary>
Public Class CsZoom

    ''' <summary>
    ''' Zoom in window
    ''' </summary>
    ''' <remarks></remarks>
    <CommandMethod("SSZoomWindow")> _
    Public Shared Sub ZoomWindow()
        ' The corners need not be ordered. Zoom sorts them, giving x 1.3 to 13.7 and y -2.6 to
        ' 7.8.
        Dim Pmin As Point3d = New Point3d(1.3, 7.8, 0)
        Dim Pmax As Point3d = New Point3d(13.7, -2.6, 0)
        Zoom(Pmin, Pmax, Nothing, 1.0)
    End Sub

    ''' <summary>
    ''' Zoom scale
    ''' </summary>
    ''' <remarks></remarks>
    <CommandMethod("SSZoomScale")> _
    Public Shared Sub ZoomScale()
        ' Get the current view, using the current Editor object.
        Using view As ViewTableRecord = Core.Application. _
            DocumentManager. _
            MdiActiveDocument. _
            Editor. _
            GetCurrentView()

            Dim center As New Point3d( _
                view.CenterPoint.X, _
                view.CenterPoint.Y, _
                0.0)

            Dim scale As Double = 0.8


            ' 1 / 0.8 = 1.25, so the current view size grows by 25% around the centre, which zooms
            ' out.
            Zoom(Nothing, Nothing, center, 1.0 / scale)
        End Using
    End Sub

    ''' <summary>
    ''' Zoom center
    ''' </summary>
    ''' <remarks></remarks>
    <CommandMethod("SSZoomCenter")> _
    Public Shared Sub ZoomCenter()
        ' Zoom with no scale change, centered on (5,5,0)
        Zoom(Nothing, Nothing, New Point3d(5, 5, 0), 1.0)
    End Sub

    ''' <summary>
    ''' Zoom extents
    ''' </summary>
    ''' <remarks></remarks>
    <CommandMethod("SSZoomExtents")> _
    Public Shared Sub ZoomExtents()
        ' Zoom extents uses Extmin/Extmax
        ' with a slight pad
        Zoom(Nothing, Nothing, Nothing, 1.01075)
    End Sub

    ''' <summary>
    ''' Zoom center from view
    ''' </summary>
    ''' <remarks></remarks>
    <CommandMethod("SSZoomCenterView")> _
    Public Shared Sub ZoomCenterView()
        ' Zoom on the center of the current view
        Using view As ViewTableRecord = Core.Application. _
            DocumentManager. _
            MdiActiveDocument. _
            Editor. _
            GetCurrentView()

            Zoom(Nothing, Nothing, _
                New Point3d(view.CenterPoint.X, view.CenterPoint.Y, 0.0), 1.25)
        End Using
    End Sub

    ''' <summary>
    ''' Zoom limits
    ''' </summary>
    ''' <remarks></remarks>
    <CommandMethod("SSZoomLimits")> _
    Public Shared Sub ZoomLimits()
        ' Limits are 2D, so Z is set to 0 for the window corners.
        Dim db As Database = Core.Application. _
            DocumentManager. _
            MdiActiveDocument. _
            Database

        ' Convert from 2D point to 3D point
        Zoom( _
            New Point3d(db.Limmin.X, db.Limmin.Y, 0), _
            New Point3d(db.Limmax.X, db.Limmax.Y, 0), _
            Nothing, 1)
    End Sub
    ''' <summary>
    ''' Gives you the option to save a named view, opens the view table,
    ''' checks for the view, if it doesn't exist, then create it. After
    ''' creating the named view it sets it as the current (active) view
    ''' in the drawing. 
    ''' </summary>
    ''' <remarks></remarks>
    <CommandMethod("SSCreateNamedView")> _
    Public Shared Sub CreateNamedView()
        Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database

        Using tr As Transaction = db.TransactionManager.StartTransaction
            ' Open the view table for read
            Dim acLyrTbl As ViewTable
            acLyrTbl = tr.GetObject(db.ViewTableId, OpenMode.ForRead)

            ' Check to see if the view already exists. 
            ' If it doesn't then create it
            If Not acLyrTbl.Has("View1") Then
                ' The table must be opened for write before Add.
                acLyrTbl.UpgradeOpen()

                Dim acLyrTblRec As New ViewTableRecord
                acLyrTblRec.Name = "View1"

                Dim vt = acLyrTblRec
                acLyrTbl.Add(vt)

                ' The new record must be registered with the transaction to become part of the
                ' drawing.
                tr.AddNewlyCreatedDBObject(vt, True)

                ' Set "View1" as current (active)
                doc.Editor.SetCurrentView(vt)

                ' Commit happens only in this branch. When View1 already exists, the transaction
                ' is disposed without a commit and nothing changes.
                tr.Commit()
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Zoom routine
    ''' </summary>
    ''' <param name="pMin"></param>
    ''' <param name="pMax"></param>
    ''' <param name="pCenter"></param>
    ''' <param name="dFactor"></param>
    ''' <remarks></remarks>
    Public Shared Sub Zoom(ByVal pMin As Point3d, ByVal pMax As Point3d, _
        ByVal pCenter As Point3d, ByVal dFactor As Double)
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database

        ' In a layout, CVPORT 1 is paper space itself, so paper-space extents are used. Any other
        ' value uses model-space extents.
        Dim iViewMode As Integer = Application.GetSystemVariable("CVPORT")
        If (db.TileMode = True) Then
            ' Both corners at the origin mean "no window", and the drawing extents are used. A
            ' real window from origin to origin is read the same way.
            If (pMin.Equals(New Point3d()) = True) And _
                (pMax.Equals(New Point3d()) = True) Then
                pMin = db.Extmin
                pMax = db.Extmax
            End If
        Else
            If (iViewMode = 1) Then
                If (pMin.Equals(New Point3d()) = True) And _
                    (pMax.Equals(New Point3d()) = True) Then
                    pMin = db.Pextmin
                    pMax = db.Pextmax
                End If
            Else
                If (pMin.Equals(New Point3d()) = True) And _
                    (pMax.Equals(New Point3d()) = True) Then
                    pMin = db.Extmin
                    pMax = db.Extmax
                End If
            End If
        End If

        Using tr As Transaction = db.TransactionManager.StartTransaction()
            Using vr As ViewTableRecord = doc.Editor.GetCurrentView()
                Dim ext As Extents3d

                ' The line's bounds give sorted min and max corners whatever order pMin and pMax
                ' come in.
                Using ln As New Line(pMin, pMax)
                    ext = New Extents3d(ln.Bounds.Value.MinPoint, _
                        ln.Bounds.Value.MaxPoint)
                End Using

                Dim dViewRatio As Double
                ' Current view aspect. For example, 800 by 400 gives 2.
                dViewRatio = (vr.Width / vr.Height)

                Dim matWCS2DCS As Matrix3d
                ' As built, this maps display coordinates to world: plane, then move to the
                ' target, then undo the twist. It is inverted below before use.
                matWCS2DCS = Matrix3d.PlaneToWorld(vr.ViewDirection)
                matWCS2DCS = Matrix3d.Displacement(vr.Target _
                    - Point3d.Origin) * matWCS2DCS
                matWCS2DCS = Matrix3d.Rotation(-vr.ViewTwist, _
                    vr.ViewDirection, vr.Target) * matWCS2DCS

                ' A non-origin centre sets a window of the current view size around it.
                If pCenter.DistanceTo(Point3d.Origin) <> 0 Then
                    pMin = New Point3d(pCenter.X - (vr.Width / 2), _
                      pCenter.Y - (vr.Height / 2), 0)

                    pMax = New Point3d((vr.Width / 2) + pCenter.X, _
                      (vr.Height / 2) + pCenter.Y, 0)
                End If

                Dim width As Double
                Dim height As Double
                Dim oCenter As Point2d
                matWCS2DCS = matWCS2DCS.Inverse()
                ext.TransformBy(matWCS2DCS)

                ' The centre branch keeps the current view size. The centre is converted to
                ' display coordinates only when dFactor is 0; otherwise its X and Y are used as
                ' given.
                If pCenter.DistanceTo(Point3d.Origin) <> 0 Then
                    width = vr.Width
                    height = vr.Height

                    If dFactor = 0 Then
                        pCenter = pCenter.TransformBy(matWCS2DCS)
                    End If
                    oCenter = New Point2d(pCenter.X, pCenter.Y)
                Else
                    ' Size and midpoint of the window in display coordinates. For example, 1.3 to
                    ' 13.7 gives width 12.4 and centre 7.5.
                    width = (ext.MaxPoint.X - ext.MinPoint.X)
                    height = (ext.MaxPoint.Y - ext.MinPoint.Y)
                    oCenter = New Point2d( _
                        (ext.MaxPoint.X + ext.MinPoint.X) * 0.5, _
                        (ext.MaxPoint.Y + ext.MinPoint.Y) * 0.5)
                End If

                ' Grows the height to keep the view's aspect. For example, width 20 and height 5
                ' at ratio 2 give height 10.
                If width > (height * dViewRatio) Then
                    height = width / dViewRatio
                End If

                ' A factor of 0 keeps the current size and only recentres. 1.01075 pads extents by
                ' about 1%.
                If dFactor <> 0.0 Then
                    vr.Height = height * dFactor
                    vr.Width = width * dFactor
                End If

                vr.CenterPoint = oCenter

                doc.Editor.SetCurrentView(vr)
            End Using

            tr.Commit()
        End Using
    End Sub
End Class
