' Gets shell icons for files and file-name extensions through Win32 calls and returns them as
' managed Icon or Image objects. IconFromFile pulls an embedded icon out of a file with
' ExtractIconEx, and falls back to the file's associated icon when the file reports icons but none
' is extracted. IconFromFileExtension asks SHGetFileInfo for the icon the shell shows for an
' extension, with no file on disk needed. Extension images are cached per size in shared image
' lists keyed by the dotted extension, so repeat calls skip the native lookup. Native icon handles
' are copied into managed objects before DestroyIcon releases them.
#Region " Imports "

Imports System.Drawing
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports Infragistics.Win.UltraWinToolbars
Imports System.Text
Imports System.ComponentModel

#End Region

Public Class CsGetAssociateIcon

#Region " Constant Declarations "
    ''' <summary>
    ''' Flag bits OR-ed into the uFlags argument of SHGetFileInfo; the numeric value of the
    ''' requested IconSize is OR-ed in alongside them to choose the icon size.
    ''' </summary>
    Const SHGFI_ICON As Int32 = &H100
    Const SHGFI_USEFILEATTRIBUTES As Int32 = 16
    Const SHGFI_TYPENAME As Int32 = 1024
#End Region

#Region " API Declarations "

    <DllImport("kernel32")> Private Shared Function GetDriveType(ByVal lpString As IntPtr) As Int32
    End Function
    'SHGetFileInfo
    <DllImport("shell32.dll")> _
    Private Shared Function SHGetFileInfo(ByVal pszPath As System.String, ByVal dwFileAttributes _
    As Int32, ByRef psfi As SHFILEINFO, ByVal cbSizeFileInfo As Int32, ByVal uFlags As Int32) As IntPtr
    End Function
    'ExtractIconEx
    <DllImport("Shell32")> Private Shared Function ExtractIconEx(ByVal lpszFile As StringBuilder, ByVal nIconIndex As Int32, ByVal phIconLarge() As IntPtr, ByVal phIconSmall() As IntPtr, ByVal nIcons As Int32) As Int32
    End Function
    'DestroyIcon
    <DllImport("user32.dll")> Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Stays Nothing until IconHandles is first read, which creates it with room for 256 entries.
    ''' </summary>
    Private Shared _iconHandles As ArrayList = Nothing
    ''' <summary>
    ''' Shared by all instances and calls: the Large and Small lists act as caches of extension
    ''' images keyed by names such as ".txt".
    ''' </summary>
    Private Shared _ImgSmall As New Windows.Forms.ImageList
    Private Shared _ImgLarge As New Windows.Forms.ImageList
    Private Shared _Img64 As New Windows.Forms.ImageList

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Sizes the shared lists, so every new instance resets them for all callers; the shared
    ''' methods never construct an instance, so these sizes apply only once some caller has built
    ''' one.
    ''' </summary>
    Public Sub New()
        _ImgSmall.ImageSize = New Size(16, 16)
        _ImgLarge.ImageSize = New Size(32, 32)
        _Img64.ImageSize = New Size(64, 64)
    End Sub

#End Region

#Region " Configuration Properties "

    Public Shared ReadOnly Property IconHandles() As ArrayList
        Get
            If (_iconHandles Is Nothing) Then
                _iconHandles = New ArrayList(CInt(256))
            End If

            Return _iconHandles
        End Get
    End Property
#End Region

#Region " Methods "

    ''' <summary>
    ''' Extracts the first icon (index 0); handle receives the extracted native handle, or
    ''' IntPtr.Zero when the associated-icon fallback was used or extraction failed.
    ''' </summary>
    Public Shared Function IconFromFile(ByVal fileName As String, ByVal iconSize As IconSize, ByRef handle As IntPtr) As System.Drawing.Icon
        Return IconFromFile(fileName, iconSize, 0, handle)
    End Function 'IconFromFile

    Private Shared Function IconFromFile(ByVal fileName As String, _
                                         ByVal iconSize As IconSize, _
                                         ByVal index As Integer, _
                                         ByRef handle As IntPtr) As System.Drawing.Icon
        handle = IntPtr.Zero
        Try
            Dim iconSB As StringBuilder = New StringBuilder(fileName)
            ' With index -1 and no output arrays, ExtractIconEx returns the number of icons in the
            ' file instead of extracting any; for a file holding no icons the count is 0, so index
            ' 0 fails the next check and Nothing is returned.
            Dim totalCount As Integer = ExtractIconEx(iconSB, -1, Nothing, Nothing, 0)
            If index >= totalCount Then Return Nothing

            Dim ph() As IntPtr
            ' One-slot array passed as either the large or the small output, depending on
            ' iconSize, so ph(0) receives just the requested icon.
            ph = New IntPtr(0) {}

            'Retrieve a handle identifying an icon from a file and select that icon into the specified device context 
            If iconSize = IconSize.Small Then
                ExtractIconEx(iconSB, index, Nothing, ph, 1)
            Else
                ExtractIconEx(iconSB, index, ph, Nothing, 1)
            End If

            If Not ph(0).Equals(IntPtr.Zero) Then
                handle = ph(0)
                ' The clone is a managed copy, so the returned Icon stays usable after the Finally
                ' block destroys the native handle.
                Return CType(Icon.FromHandle(ph(0)).Clone(), Icon)
            Else
                ' Reached when the file reports icons but none came back; handle stays
                ' IntPtr.Zero, so Finally destroys nothing.
                Return Icon.ExtractAssociatedIcon(fileName)
            End If
        Catch
            ' Clearing handle makes Finally skip DestroyIcon, and the caller sees IntPtr.Zero on
            ' failure.
            handle = IntPtr.Zero
            Return Nothing
        Finally
            If Not Object.Equals(IntPtr.Zero, handle) Then
                DestroyIcon(handle)
            End If
        End Try
    End Function 'IconFromFile

    ''' <summary>
    ''' Returns the shell's icon for an extension as a bitmap, checking the size-specific cache
    ''' first; an IconSize other than Large or Small is neither looked up nor stored, so it goes to
    ''' the native call every time. Any exception yields Nothing.
    ''' </summary>
    Public Shared Function IconFromFileExtension(ByVal fileExtension As String, ByVal iconSize As IconSize) As Image
        Try
            ' Add a dot to the beginning of the file extension if it isn't there.
            If Not fileExtension.StartsWith(".") Then
                fileExtension = "." & fileExtension
            End If
            Select Case iconSize
                Case IconSize.Large
                    If _ImgLarge.Images.Count > 0 Then
                        If _ImgLarge.Images.ContainsKey(fileExtension) Then
                            Return _ImgLarge.Images(fileExtension)
                        End If
                    End If
                Case IconSize.Small
                    If _ImgSmall.Images.Count > 0 Then
                        If _ImgSmall.Images.ContainsKey(fileExtension) Then
                            Return _ImgSmall.Images(fileExtension)
                        End If
                    End If
            End Select

            Dim shfi As New SHFILEINFO
            Dim ImgIcon As Image = Nothing

            ' SHGFI_USEFILEATTRIBUTES makes the shell resolve the icon from the extension alone,
            ' so no file has to exist; the return value is ignored and the result is read from
            ' shfi.hIcon.
            SHGetFileInfo(fileExtension, 0, shfi, Marshal.SizeOf(shfi), SHGFI_ICON Or SHGFI_USEFILEATTRIBUTES Or CInt(iconSize))

            Dim FicIcon As Icon = Nothing
            ' If Icon.FromHandle throws, the error is swallowed and FicIcon stays Nothing, so
            ' nothing is cached and Nothing is returned.
            Try
                FicIcon = Icon.FromHandle(shfi.hIcon)
            Catch ex As Exception
            End Try
            If FicIcon IsNot Nothing Then
                If Not FicIcon.Size.IsEmpty Then
                    ' ToBitmap makes an independent bitmap, which is what gets cached and
                    ' returned, so the native icon can be destroyed below.
                    ImgIcon = FicIcon.ToBitmap
                    Select Case iconSize
                        Case IconSize.Large
                            _ImgLarge.Images.Add(fileExtension, ImgIcon)
                        Case IconSize.Small
                            _ImgSmall.Images.Add(fileExtension, ImgIcon)
                    End Select
                End If
            End If
            DestroyIcon(shfi.hIcon)
            Return ImgIcon
        Catch ex As Exception
            Return Nothing
        End Try
    End Function 'IconFromFileExtension


    Private Shared Function GetAppPath() As String
        Return My.Application.Info.DirectoryPath
    End Function

    Public Sub OnDispose()
        For Each HIcon As IntPtr In IconHandles
        Next
    End Sub

#End Region

#Region " Delegates and Events "
#End Region
End Class
