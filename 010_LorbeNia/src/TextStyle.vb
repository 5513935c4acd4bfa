' Reads, creates and updates text style records in the working AutoCAD drawing database, and lists
' the fonts available for them. TextStyleItem holds a set of style settings that CreateTextStyle
' and SetTextStyle copy onto a TextStyleTableRecord. GetTextStyle clones the STANDARD style when a
' requested name is missing. Each database method opens its own transaction on
' HostApplicationServices.WorkingDatabase, looks the style up by name in the TextStyleTable, and
' disposes the transaction in Finally, so no open transaction is handed back to callers. The
' current style is read and written through the TEXTSTYLE system variable, and the create and set
' methods change it only after their transaction commits.
Imports System.Drawing.Text
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.GraphicsInterface

''' <summary>
''' Holds the settings for one text style. Each property reads and writes its matching public m_
''' field, so the two are interchangeable, and SetTextStyle reads both kinds. No value is checked
''' here; TypeFace, Bold, Italic, CharacterSet and PitchAndFamily are only combined into a
''' FontDescriptor later, by CsTextStyle.
''' </summary>
Public Class TextStyleItem
    Public Property Name As String
        Get
            Return m_Name
        End Get
        Set(value As String)
            m_Name = value
        End Set
    End Property

    Public Property FileName As String
        Get
            Return m_FileName
        End Get
        Set(value As String)
            m_FileName = value
        End Set
    End Property

    Public Property BigFontFileName As String
        Get
            Return m_BigFontFileName
        End Get
        Set(value As String)
            m_BigFontFileName = value
        End Set
    End Property

    ''' <summary>
    ''' Only SetTextStyle copies this value onto a record; CreateTextStyle leaves it at the record's
    ''' default.
    ''' </summary>
    Public Property FlagBits As Byte
        Get
            Return m_FlagBits
        End Get
        Set(value As Byte)
            m_FlagBits = value
        End Set
    End Property

    Public Property IsShapeFile As Boolean
        Get
            Return m_IsShapeFile
        End Get
        Set(value As Boolean)
            m_IsShapeFile = value
        End Set
    End Property

    Public Property IsVertical As Boolean
        Get
            Return m_IsVertical
        End Get
        Set(value As Boolean)
            m_IsVertical = value
        End Set
    End Property

    Public Property ObliquingAngle As Double
        Get
            Return m_ObliquingAngle
        End Get
        Set(value As Double)
            m_ObliquingAngle = value
        End Set
    End Property

    Public Property PriorSize As Double
        Get
            Return m_PriorSize
        End Get
        Set(value As Double)
            m_PriorSize = value
        End Set
    End Property

    Public Property TextSize As Double
        Get
            Return m_TextSize
        End Get
        Set(value As Double)
            m_TextSize = value
        End Set
    End Property

    Public Property XScale As Double
        Get
            Return m_XScale
        End Get
        Set(value As Double)
            m_XScale = value
        End Set
    End Property

    Public Property TypeFace As String
        Get
            Return m_TypeFace
        End Get
        Set(value As String)
            m_TypeFace = value
        End Set
    End Property

    Public Property Bold As Boolean
        Get
            Return m_Bold
        End Get
        Set(value As Boolean)
            m_Bold = value
        End Set
    End Property

    Public Property Italic As Boolean
        Get
            Return m_Italic
        End Get
        Set(value As Boolean)
            m_Italic = value
        End Set
    End Property

    Public Property CharacterSet As Integer
        Get
            Return m_CharacterSet
        End Get
        Set(value As Integer)
            m_CharacterSet = value
        End Set
    End Property

    Public Property PitchAndFamily As Integer
        Get
            Return m_PitchAndFamily
        End Get
        Set(value As Integer)
            m_PitchAndFamily = value
        End Set
    End Property

    ''' <summary>
    ''' These fields are public, so code can change them directly without going through the
    ''' properties above.
    ''' </summary>
    Public m_Name As String
    Public m_FileName As String
    Public m_BigFontFileName As String
    Public m_FlagBits As Byte
    Public m_IsShapeFile As Boolean
    Public m_IsVertical As Boolean
    Public m_ObliquingAngle As Double
    Public m_PriorSize As Double
    Public m_TextSize As Double
    Public m_XScale As Double
    Public m_TypeFace As String
    Public m_Bold As Boolean
    Public m_Italic As Boolean
    Public m_CharacterSet As Integer
    Public m_PitchAndFamily As Integer
End Class

''' <summary>
''' Shared helpers around the drawing's text style table, plus one command that lists the style
''' names.
''' </summary>
Public Class CsTextStyle
    ''' <summary>
    ''' Registers the SSLISTTEXTSTYLE command, which writes each style name returned by
    ''' GetLstTextStyle on its own line of the active document's command line.
    ''' </summary>
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSLISTTEXTSTYLE")>
    Public Sub CmdListTextStyle()
        Dim oEditor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim lstTextStyle As ArrayList
        lstTextStyle = GetLstTextStyle()
        Dim intCounter As Integer
        ' With an empty list the loop runs from 0 to -1, so nothing is written.
        For intCounter = 0 To lstTextStyle.Count - 1
            oEditor.WriteMessage(vbCrLf + lstTextStyle(intCounter).ToString)
        Next
    End Sub
    ''' <summary>
    ''' Returns the name stored in TEXTSTYLE as it is, without checking that the style exists in the
    ''' table.
    ''' </summary>
    Public Shared Function GetCurrentTextStyle() As String
        Return Application.GetSystemVariable("TEXTSTYLE").ToString
    End Function

    ''' <summary>
    ''' Turns the TEXTSTYLE name into the record's ObjectId. If the name is not in the table, or an
    ''' AutoCAD exception occurs, idCurrentStyle keeps its default value, ObjectId.Null, so callers
    ''' should test IsNull before using it.
    ''' </summary>
    Public Shared Function GetCurrentIdTextStyle() As ObjectId
        Dim idCurrentStyle As ObjectId
        Dim TextStyleName As String
        TextStyleName = Application.GetSystemVariable("TEXTSTYLE").ToString
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acTrans As Transaction

        acTrans = acCurDb.TransactionManager.StartTransaction()

        Try
            Dim acTextTbl As TextStyleTable
            acTextTbl = CType(acTrans.GetObject(acCurDb.TextStyleTableId, OpenMode.ForRead, False), TextStyleTable)
            If acTextTbl.Has(TextStyleName) Then
                idCurrentStyle = acTextTbl.Item(TextStyleName)
            End If
            acTrans.Commit()
        Catch Exception As Autodesk.AutoCAD.Runtime.Exception
            acTrans.Abort()
        Finally
            If acTrans IsNot Nothing Then acTrans.Dispose()
        End Try

        Return idCurrentStyle
    End Function

    ''' <summary>
    ''' Returns True only when the name is found in the table, and False on any AutoCAD exception.
    ''' The table is opened for write, but the transaction is disposed without Commit, so nothing is
    ''' saved.
    ''' </summary>
    Public Shared Function ExistTextStyle(ByVal TextStyleName As String) As Boolean
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acTrans As Transaction

        acTrans = acCurDb.TransactionManager.StartTransaction()

        Try
            Dim acTextTbl As TextStyleTable

            acTextTbl = CType(acTrans.GetObject(acCurDb.TextStyleTableId, OpenMode.ForWrite, False), TextStyleTable)

            ExistTextStyle = acTextTbl.Has(TextStyleName)
        Catch Exception As Autodesk.AutoCAD.Runtime.Exception
            acTrans.Abort()
            ExistTextStyle = False
        Finally
            If acTrans IsNot Nothing Then acTrans.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Adds a style built from iTextStyle unless the name already exists. In that case the existing
    ''' record is returned, opened for read, and the given settings are ignored. For example,
    ''' calling this twice with "Notes" creates the style once, and the second call returns that
    ''' same record. Returns Nothing if an AutoCAD exception occurs.
    ''' </summary>
    Public Shared Function CreateTextStyle(ByVal iTextStyle As TextStyleItem, ByVal SetCurrent As Boolean) As TextStyleTableRecord
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acTrans As Transaction

        acTrans = acCurDb.TransactionManager.StartTransaction()

        Try
            Dim acTextTbl As TextStyleTable

            acTextTbl = CType(acTrans.GetObject(acCurDb.TextStyleTableId, OpenMode.ForWrite, False), TextStyleTable)
            ' The record is built before the name check. In the branch where the name already
            ' exists it never joins the database, so it is disposed there.
            Dim TextStyleTableRecord As New TextStyleTableRecord
            If acTextTbl.Has(iTextStyle.Name) = False Then
                TextStyleTableRecord.Name = iTextStyle.Name
                With TextStyleTableRecord
                    ' The record is added to the table before its properties are filled in. All of
                    ' these assignments happen inside the same transaction, so they are committed
                    ' together.
                    acTextTbl.Add(TextStyleTableRecord)
                    .FileName = iTextStyle.FileName
                    .BigFontFileName = iTextStyle.BigFontFileName
                    .PriorSize = iTextStyle.PriorSize
                    .ObliquingAngle = iTextStyle.ObliquingAngle
                    .XScale = iTextStyle.XScale
                    .TextSize = iTextStyle.TextSize
                    .IsVertical = iTextStyle.IsVertical
                    .IsShapeFile = iTextStyle.IsShapeFile
                    .Font = New FontDescriptor(iTextStyle.TypeFace, iTextStyle.Bold, iTextStyle.Italic, iTextStyle.CharacterSet, iTextStyle.PitchAndFamily)
                End With
                ' Registering the record with the transaction makes Commit write it to the
                ' database, and Abort discard it.
                acTrans.AddNewlyCreatedDBObject(TextStyleTableRecord, True)
            Else
                TextStyleTableRecord.Dispose()
                TextStyleTableRecord = CType(acTrans.GetObject(acTextTbl.Item(iTextStyle.Name), OpenMode.ForRead, False), TextStyleTableRecord)
            End If
            acTrans.Commit()
            ' TEXTSTYLE is switched even when the style already existed and nothing was created.
            If SetCurrent Then
                Application.SetSystemVariable("TEXTSTYLE", iTextStyle.Name)
            End If

            Return TextStyleTableRecord
        Catch Exception As Autodesk.AutoCAD.Runtime.Exception
            acTrans.Abort()
            Return Nothing
        Finally
            If acTrans IsNot Nothing Then acTrans.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every setting of an existing style, FlagBits included. A name that is not in the
    ''' table leaves the database unchanged. Unlike CreateTextStyle, AutoCAD exceptions are rethrown
    ''' after the abort, so callers see the failure.
    ''' </summary>
    Public Shared Sub SetTextStyle(ByVal iTextStyle As TextStyleItem, ByVal SetCurrent As Boolean)
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acTrans As Transaction
        acTrans = acCurDb.TransactionManager.StartTransaction()

        Try
            Dim acTextTbl As TextStyleTable
            acTextTbl = CType(acTrans.GetObject(acCurDb.TextStyleTableId, OpenMode.ForWrite), TextStyleTable)
            Dim objid As ObjectId
            If acTextTbl.Has(iTextStyle.Name) = True Then
                objid = acTextTbl.Item(iTextStyle.Name)
                Dim TextStyleTableRecord As TextStyleTableRecord = CType(acTrans.GetObject(objid, OpenMode.ForWrite, False), TextStyleTableRecord)
                With TextStyleTableRecord
                    .Font = New FontDescriptor(iTextStyle.TypeFace, iTextStyle.Bold, iTextStyle.Italic, iTextStyle.m_CharacterSet, iTextStyle.m_PitchAndFamily)
                    .FileName = iTextStyle.FileName
                    .BigFontFileName = iTextStyle.BigFontFileName
                    .FlagBits = iTextStyle.FlagBits
                    .IsShapeFile = iTextStyle.IsShapeFile
                    .IsVertical = iTextStyle.IsVertical
                    .ObliquingAngle = iTextStyle.ObliquingAngle
                    .PriorSize = iTextStyle.PriorSize
                    .TextSize = iTextStyle.TextSize
                    .XScale = iTextStyle.XScale
                End With
            End If
            acTrans.Commit()
            ' This runs even when the name was missing and no record was changed.
            If SetCurrent Then
                Application.SetSystemVariable("TEXTSTYLE", iTextStyle.Name)
            End If
        Catch Exception As Autodesk.AutoCAD.Runtime.Exception
            acTrans.Abort()
            Throw
        Finally
            If acTrans IsNot Nothing Then
                acTrans.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Collects style names in the table's enumeration order. On an AutoCAD exception it returns
    ''' the names gathered before the failure, so the list can be partial.
    ''' </summary>
    Public Shared Function GetLstTextStyle() As ArrayList
        Dim lstTextStyle As New ArrayList
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acDocEditor As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim acTrans As Transaction
        ' Start a transaction
        acTrans = acCurDb.TransactionManager.StartTransaction()
        Try
            ' Open the TestStyle table
            Dim acTextTbl As TextStyleTable
            acTextTbl = CType(acTrans.GetObject(acCurDb.TextStyleTableId, OpenMode.ForRead), TextStyleTable)

            ' Loop through and list the texstyle record name
            For Each acObjId As ObjectId In acTextTbl

                Dim acTextTblRec As TextStyleTableRecord
                acTextTblRec = CType(acTrans.GetObject(acObjId, OpenMode.ForRead, False), TextStyleTableRecord)

                lstTextStyle.Add(acTextTblRec.Name)

            Next    ' acObjId As ObjectId

            ' Save changes and dispose of the transaction
            acTrans.Commit()
            Return lstTextStyle
        Catch Exception As Autodesk.AutoCAD.Runtime.Exception
            acTrans.Abort()
            Return lstTextStyle
        Finally
            If acTrans IsNot Nothing Then
                acTrans.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the named style. When it is missing, this creates a record with that name, copies
    ''' STANDARD's XScale, font file names, vertical flag, obliquing angle, text size, prior size
    ''' and Font onto it, and returns the new record. For example, asking for "Labels" in a drawing
    ''' without it adds "Labels" with STANDARD's settings.
    ''' </summary>
    Public Shared Function GetTextStyle(ByVal StyleName As String) As TextStyleTableRecord
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acTrans As Transaction
        ' Start a transaction
        acTrans = acCurDb.TransactionManager.StartTransaction()
        Dim acTextTblRec As TextStyleTableRecord = Nothing
        Dim ObjId As ObjectId
        Try
            ' Open the TestStyle table
            Dim acTextTbl As TextStyleTable
            acTextTbl = CType(acTrans.GetObject(acCurDb.TextStyleTableId, OpenMode.ForRead), TextStyleTable)
            If acTextTbl.Has(StyleName) Then
                ObjId = acTextTbl.Item(StyleName)
                acTextTblRec = CType(acTrans.GetObject(ObjId, OpenMode.ForRead, False), TextStyleTableRecord)
            Else
                ' If the STANDARD lookup throws, the Catch runs while acTextTblRec is still
                ' Nothing, so the function returns Nothing.
                ObjId = acTextTbl.Item("STANDARD")
                acTextTblRec = CType(acTrans.GetObject(ObjId, OpenMode.ForRead, False), TextStyleTableRecord)
                ' The table was opened for read; UpgradeOpen switches it to write so that Add is
                ' allowed.
                acTextTbl.UpgradeOpen()
                Dim newTextStyle As New TextStyleTableRecord()
                newTextStyle.Name = StyleName
                newTextStyle.XScale = acTextTblRec.XScale
                newTextStyle.FileName = acTextTblRec.FileName
                newTextStyle.BigFontFileName = acTextTblRec.BigFontFileName
                newTextStyle.IsVertical = acTextTblRec.IsVertical
                newTextStyle.ObliquingAngle = acTextTblRec.ObliquingAngle
                newTextStyle.TextSize = acTextTblRec.TextSize
                newTextStyle.PriorSize = acTextTblRec.PriorSize
                newTextStyle.Font = acTextTblRec.Font
                acTextTbl.Add(newTextStyle)
                acTrans.AddNewlyCreatedDBObject(newTextStyle, True)
                acTextTblRec = newTextStyle
            End If
            ' Save changes and dispose of the transaction
            acTrans.Commit()
        Catch Exception As Autodesk.AutoCAD.Runtime.Exception
            ' If the failure comes after STANDARD was read but before the new record is assigned,
            ' acTextTblRec still holds the STANDARD record, and that record is returned instead of
            ' Nothing.
            acTrans.Abort()
        Finally
            If acTrans IsNot Nothing Then
                acTrans.Dispose()
            End If
        End Try
        Return acTextTblRec
    End Function

    ''' <summary>
    ''' Returns one System.Drawing FontFamily per font family installed on the machine, in the order
    ''' the collection reports them.
    ''' </summary>
    Public Shared Function GetInstalledFonts() As ArrayList
        Dim InstalledFonts As New InstalledFontCollection()
        Dim Fonts As New ArrayList()
        Dim SystemFonts As FontFamily() = InstalledFonts.Families
        Dim b As Integer
        For b = 0 To SystemFonts.Length - 1
            Fonts.Add(SystemFonts(b))
        Next
        Return Fonts
    End Function

    ''' <summary>
    ''' Starts from the installed font families and appends the items returned by GetShxFont, when
    ''' there are any. The list therefore mixes FontFamily objects with those items, and consumers
    ''' must check each entry's type before using it.
    ''' </summary>
    Public Shared Function GetAllFonts() As ArrayList
        Dim Fonts As ArrayList = GetInstalledFonts()
        Dim ShxFonts As ArrayList = SSAcAppInterop.SSAcInterop.CsAcApplication.GetShxFont()
        If ShxFonts.Count > 0 Then
            Fonts.AddRange(ShxFonts)
        End If
        Return Fonts
    End Function
End Class
