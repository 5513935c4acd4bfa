Option Compare Text
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Infragistics.Win

''' <summary>
''' Draw filter for the list view that draws the image of each selected item as a tinted copy,
''' using tint factors chosen by the current XP theme.
''' </summary>
Public Class UltraListViewSelectedImageDrawFilter
  Implements IUIElementDrawFilter

  ''' <summary>
  ''' Default red tint factor for selected images.
  ''' </summary>
  Private Shared ReadOnly RED_TINT_FACTOR() As Double = {0.59F, 0.78F, 0.85F, 0.52F}

  ''' <summary>
  ''' Default green tint factor for selected images.
  ''' </summary>
  Private Shared ReadOnly GREEN_TINT_FACTOR() As Double = {0.7F, 0.82F, 0.85F, 0.57F}

  ''' <summary>
  ''' Default blue tint factor for selected images.
  ''' </summary>
  Private Shared ReadOnly BLUE_TINT_FACTOR() As Double = {0.88F, 0.72F, 0.87F, 0.71F}

  ''' <summary>
  ''' Gets the red tint factor for the current theme
  ''' </summary>
  Public Shared ReadOnly Property RedTintFactor() As Double
    Get
      ' Option Compare Text makes these theme name matches case-insensitive. Index 0 is
      ' NormalColor, 1 HomeStead, 2 Metallic, and 3 covers every other name; the same order
      ' holds in all three factor arrays.
      Select Case Infragistics.Win.XPThemes.CurrentThemeName
        Case "NormalColor"
          Return RED_TINT_FACTOR(0)

        Case "HomeStead"
          Return RED_TINT_FACTOR(1)

        Case "Metallic"
          Return RED_TINT_FACTOR(2)

        Case Else
          Return RED_TINT_FACTOR(3)
      End Select
    End Get
  End Property

  ''' <summary>
  ''' Gets the green tint factor for the current theme
  ''' </summary>
  Public Shared ReadOnly Property GreenTintFactor() As Double
    Get
      Select Case Infragistics.Win.XPThemes.CurrentThemeName
        Case "NormalColor"
          Return GREEN_TINT_FACTOR(0)

        Case "HomeStead"
          Return GREEN_TINT_FACTOR(1)

        Case "Metallic"
          Return GREEN_TINT_FACTOR(2)

        Case Else
          Return GREEN_TINT_FACTOR(3)
      End Select
    End Get
  End Property

  ''' <summary>
  ''' Gets the blue tint factor for the current theme
  ''' </summary>
  Public Shared ReadOnly Property BlueTintFactor() As Double
    Get
      Select Case Infragistics.Win.XPThemes.CurrentThemeName
        Case "NormalColor"
          Return BLUE_TINT_FACTOR(0)

        Case "HomeStead"
          Return BLUE_TINT_FACTOR(1)

        Case "Metallic"
          Return BLUE_TINT_FACTOR(2)

        Case Else
          Return BLUE_TINT_FACTOR(3)
      End Select
    End Get
  End Property

  ''' <summary>
  ''' Tints a bitmap with the specified tint factors.
  ''' </summary>
  ''' <param name="bitmap">bitmap to tint</param>
  ''' <param name="redFactor">tint value from 0 to 1</param>
  ''' <param name="greenFactor">tint value from 0 to 1</param>
  ''' <param name="blueFactor">tint value from 0 to 1</param>
  Public Shared Sub TintBitmap(ByRef bitmap As Bitmap, ByVal redFactor As Double, ByVal greenFactor As Double, ByVal blueFactor As Double)
    ' A Nothing bitmap is left as is and nothing is drawn into.
    If Not bitmap Is Nothing Then

      'Tint the bitmap
      Dim height As Integer = bitmap.Height
      Dim width As Integer = bitmap.Width
      Dim lockedData As BitmapData = Nothing

      Try
        lockedData = New BitmapData()
        Dim rect As New Rectangle(0, 0, width, height)

        ' Formats below 24 bits per pixel have no blue, green, red bytes, so tint a 32 bpp copy instead
        If Image.GetPixelFormatSize(bitmap.PixelFormat) < 24 Then
          bitmap = bitmap.Clone(rect, PixelFormat.Format32bppArgb)
        End If

        ' Lock the bitmap so we can perform fast memory operations
        lockedData = bitmap.LockBits(rect, ImageLockMode.ReadWrite, bitmap.PixelFormat)

        ' Retrieve stride. Stride may have extra bytes than width * bytes to represent a pixel
        Dim stride As Integer = lockedData.Stride

        ' Calculate the number of bytes to represent a pixel
        Dim pixelByteCount As Integer = Image.GetPixelFormatSize(bitmap.PixelFormat) \ 8

        ' Create a byte array to hold pixels
        Dim bitmapBytes(stride * height - 1) As Byte

        ' Retrieve the starting address (or first scan line) of the pixel data
        Dim startingAddress As IntPtr = lockedData.Scan0

        ' Copy the pixels to the byte array so we can operate on them
        Marshal.Copy(startingAddress, bitmapBytes, 0, bitmapBytes.Length)

        ' Loop through the pixels and tint each one
        Dim y As Integer = 0
        ' Each row starts at y * stride, so any padding bytes at the end of a row are skipped.
        Do While (y < height)
          Dim pixelIndex As Integer = y * stride

          Dim x As Integer = 0
          Do While (x < width)
            ' Bytes are read in blue, green, red order because that is how GDI+ lays out these
            ' pixels in memory. Any alpha byte is never read or written.
            Dim pixelColor As Color = Color.FromArgb(bitmapBytes(pixelIndex + 2), bitmapBytes(pixelIndex + 1), bitmapBytes(pixelIndex))
            ' For example, a red value of 200 with factor 0.59 becomes 118. Factors above 1
            ' could push past 255, which Math.Min caps.
            Dim red As Integer = Math.Min(CInt(pixelColor.R * redFactor), 255)
            Dim green As Integer = Math.Min(CInt(pixelColor.G * greenFactor), 255)
            Dim blue As Integer = Math.Min(CInt(pixelColor.B * blueFactor), 255)

            bitmapBytes(pixelIndex + 2) = CType(red, Byte)
            bitmapBytes(pixelIndex + 1) = CType(green, Byte)
            bitmapBytes(pixelIndex) = CType(blue, Byte)
            ' For example, a 32 bpp image 16 pixels wide has a stride of 64, so this steps 4
            ' bytes per pixel.
            pixelIndex += pixelByteCount

            x += 1
          Loop
          y += 1
        Loop

        ' Copy the byte array back to the pixel array
        Marshal.Copy(bitmapBytes, 0, startingAddress, bitmapBytes.Length)
      Finally
        ' Unlock the pixels to prevent memory leaks
        If Not lockedData Is Nothing Then
          ' Unlocking in Finally keeps the bitmap usable even if the tint loop throws.
          bitmap.UnlockBits(lockedData)
        End If
      End Try
    End If
  End Sub

#Region "IUIElementDrawFilter Members"

  ''' <summary>
  ''' Only the image of a selected item is filtered, and only in the phase before its image is
  ''' drawn.
  ''' </summary>
  Public Function GetPhasesToFilter(ByRef drawParams As UIElementDrawParams) As DrawPhase Implements IUIElementDrawFilter.GetPhasesToFilter
    If TypeOf drawParams.Element Is Infragistics.Win.UltraWinListView.UltraListViewImageUIElement Then
      Dim imageElement As Infragistics.Win.UltraWinListView.UltraListViewImageUIElement = CType(drawParams.Element, Infragistics.Win.UltraWinListView.UltraListViewImageUIElement)

      If Not imageElement Is Nothing Then
        Dim item As Infragistics.Win.UltraWinListView.UltraListViewItem = CType(imageElement.GetAncestor(GetType(Infragistics.Win.UltraWinListView.UltraListViewItemUIElement)), Infragistics.Win.UltraWinListView.UltraListViewItemUIElement).Item
        If Not item Is Nothing AndAlso item.IsSelected Then
          Return DrawPhase.BeforeDrawImage
        End If
      End If
    End If

    ' Nothing converts to the zero value of DrawPhase, so no phase is filtered.
    Return Nothing
  End Function

  Public Function DrawElement(ByVal drawPhase As DrawPhase, ByRef drawParams As UIElementDrawParams) As Boolean Implements IUIElementDrawFilter.DrawElement
    If TypeOf drawParams.Element Is Infragistics.Win.UltraWinListView.UltraListViewImageUIElement Then
      Dim imageElement As Infragistics.Win.UltraWinListView.UltraListViewImageUIElement = CType(drawParams.Element, Infragistics.Win.UltraWinListView.UltraListViewImageUIElement)
      Dim targetGraphics As Graphics = drawParams.Graphics

      'Get the original image out of the element.
      Dim newBitmap As Bitmap = CType(CType(imageElement.Image, Bitmap).Clone, Bitmap)
      'Tint it.
      TintBitmap(newBitmap, RedTintFactor, GreenTintFactor, BlueTintFactor)

      'Re-draw the element with the new tinted bitmap.
      targetGraphics.DrawImage(newBitmap, imageElement.Rect)

      newBitmap.Dispose()
      'Tell the control the image has been drawn.
      Return True
    End If

    ' Returning False lets the control draw other elements normally.
    Return False
  End Function

#End Region
End Class
