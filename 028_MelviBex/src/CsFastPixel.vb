Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

''' --
''' --    Accès rapide aux pixels d'un bitmap: Lock copie les pixels (ARGB 32 bits) dans un tableau,
''' --    SetPixel/GetPixel y travaillent, Unlock(True) les réécrit dans le bitmap.
''' --
Public Class CsFastPixel
    Private ReadOnly m_Bitmap As Bitmap
    Private m_Data As BitmapData
    ''' <summary>
    ''' One ARGB integer per pixel, row after row; it is filled only by Lock, so SetPixel and
    ''' GetPixel need a Lock first.
    ''' </summary>
    Private m_Pixels As Integer()

    Public Sub New(ByVal bmp As Bitmap)
        m_Bitmap = bmp
    End Sub

    Public Sub Lock()
        If m_Data IsNot Nothing Then Throw New InvalidOperationException("Bitmap already locked.")
        Dim Rect As New Rectangle(0, 0, m_Bitmap.Width, m_Bitmap.Height)
        ' At 32 bits per pixel each row takes Width*4 bytes, so the rows lie back to back and one
        ' copy covers the whole image.
        m_Data = m_Bitmap.LockBits(Rect, ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
        ReDim m_Pixels(m_Bitmap.Width * m_Bitmap.Height - 1)
        Marshal.Copy(m_Data.Scan0, m_Pixels, 0, m_Pixels.Length)
    End Sub

    Public Sub Unlock(ByVal SetPixels As Boolean)
        If m_Data Is Nothing Then Throw New InvalidOperationException("Bitmap not locked.")
        ' With SetPixels False, changes made in m_Pixels are dropped.
        If SetPixels Then Marshal.Copy(m_Pixels, 0, m_Data.Scan0, m_Pixels.Length)
        m_Bitmap.UnlockBits(m_Data)
        ' Clearing the data lets Lock run again.
        m_Data = Nothing
    End Sub

    Public Sub SetPixel(ByVal x As Integer, ByVal y As Integer, ByVal Colour As Color)
        ' In a 10-wide bitmap, x=3, y=2 gives index 2*10+3 = 23.
        m_Pixels(y * m_Bitmap.Width + x) = Colour.ToArgb()
    End Sub

    Public Function GetPixel(ByVal x As Integer, ByVal y As Integer) As Color
        Return Color.FromArgb(m_Pixels(y * m_Bitmap.Width + x))
    End Function
End Class
