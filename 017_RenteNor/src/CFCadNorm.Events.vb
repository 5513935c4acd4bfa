' Declares the events this form class can raise to its subscribers, and holds a data-server object
' whose events the form can handle.
Imports System.Windows.Forms
Imports TelreNex
Imports VB = Microsoft.VisualBasic

Partial Public Class CFCadNorm
    Inherits System.Windows.Forms.Form

#Region " Declaration "
    Public Event BtnTypeLine As BtnTypeLineEventHandler
    Public Event Appliquer As AppliquerEventHandler
    Public Event PurgeDwgAlias As PurgeDwgAliasEventHandler
    Public Event SetSelectedAlias As SetSelectedAliasEventHandler
    Public Event GetDwgVariable As GetDwgVariableEventHandler
    Public Event SetDwgVariable As SetDwgVariableEventHandler
    Public Event SyncDbLayers As SyncDbLayersEventHandler
    Public Event SaveDatasXrecord As SaveDatasXrecordEventHandler
    Public Event LoadDatasXrecord As LoadDatasXrecordEventHandler

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this field's events, and assigning a new instance
    ''' moves those handlers to it automatically.
    ''' </summary>
    Private WithEvents ObjAcDatasServer As CsAcDatasOleDbServer
#End Region
End Class
