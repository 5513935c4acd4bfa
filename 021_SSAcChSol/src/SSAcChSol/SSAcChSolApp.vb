Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime

Namespace SSAcChSol

    ''' <summary>
    ''' The module's application class, missing from the tree and written from its callers: the
    ''' article data of the loops (ObjBwArticle, read by SSCHBWSOL and its jig), the layer-isolation
    ''' dialog of the defaults dialog (ObjAwLayerIsol), and the loop-modification reactor
    ''' (CsBwModify), attached to each document so that edits update the loops' lengths.
    ''' </summary>
    Public Class SSAcChSolApp
        Implements IExtensionApplication

        Public Shared ObjBwArticle As CsBwArticle
        Public Shared ObjAwLayerIsol As RenteNor.CFLayerIsol
        Private ReadOnly ObjBwModify As New CsBwModify

        Public Sub Initialize() Implements IExtensionApplication.Initialize
            ObjBwArticle = New CsBwArticle
            ObjBwModify.AddAppEvents(Core.Application.DocumentManager.MdiActiveDocument)
            AddHandler Core.Application.DocumentManager.DocumentCreated, Sub(s, e) ObjBwModify.AddAppEvents(e.Document)
        End Sub

        Public Sub Terminate() Implements IExtensionApplication.Terminate
        End Sub
    End Class

End Namespace
