' Stand-in for the FVIL image library, which can't be had here: only what src/ calls.

Namespace Data

	''' <summary>
	''' An 8-bit grey image: Width x Height pixels, row by row. Empty (0 x 0) until allocated.
	''' </summary>
	Public Class CFviImage
		Private m_Width As Integer
		Private m_Height As Integer
		Friend Pixels As Byte() = New Byte() {}

		''' <summary>
		''' The whole image: 0, 0, Width, Height, and 0, 0, 0, 0 while empty.
		''' </summary>
		Public ReadOnly Property Window As Rectangle
			Get
				Return New Rectangle(0, 0, m_Width, m_Height)
			End Get
		End Property

		''' <summary>
		''' Replaces size and pixels with a zeroed image of the given size.
		''' </summary>
		Friend Sub Allocate(ByVal width As Integer, ByVal height As Integer)
			m_Width = width
			m_Height = height
			Pixels = New Byte(width * height - 1) {}
		End Sub

		''' <summary>
		''' Reads the bitmap as grey (luminance) into this image, replacing its size and pixels.
		''' </summary>
		Friend Sub FromBitmap(ByVal bitmap As Bitmap)
			Using argb As New Bitmap(bitmap)
				Allocate(argb.Width, argb.Height)
				Dim bgra = CopyBits(argb, ImageLockMode.ReadOnly, Nothing)
				For i = 0 To Pixels.Length - 1
					Pixels(i) = CByte(Math.Round(0.114 * bgra(i * 4) + 0.587 * bgra(i * 4 + 1) + 0.299 * bgra(i * 4 + 2)))
				Next
			End Using
		End Sub

		''' <summary>
		''' A new bitmap that shows this image in grey. The caller disposes it.
		''' </summary>
		Friend Function ToBitmap() As Bitmap
			Dim bitmap As New Bitmap(m_Width, m_Height, PixelFormat.Format32bppArgb)
			Dim bgra = New Byte(Pixels.Length * 4 - 1) {}
			For i = 0 To Pixels.Length - 1
				bgra(i * 4) = Pixels(i)
				bgra(i * 4 + 1) = Pixels(i)
				bgra(i * 4 + 2) = Pixels(i)
				bgra(i * 4 + 3) = 255
			Next
			CopyBits(bitmap, ImageLockMode.WriteOnly, bgra)
			Return bitmap
		End Function

		''' <summary>
		''' Reads the bitmap's 32-bit pixels, row by row without padding, or writes the given ones.
		''' </summary>
		Private Shared Function CopyBits(ByVal bitmap As Bitmap, ByVal mode As ImageLockMode, ByVal bgra As Byte()) As Byte()
			Dim rowBytes = bitmap.Width * 4
			If bgra Is Nothing Then bgra = New Byte(rowBytes * bitmap.Height - 1) {}
			Dim bits = bitmap.LockBits(New Rectangle(0, 0, bitmap.Width, bitmap.Height), mode, PixelFormat.Format32bppArgb)
			Try
				For y = 0 To bitmap.Height - 1
					Dim row = IntPtr.Add(bits.Scan0, y * bits.Stride)
					If mode = ImageLockMode.ReadOnly Then
						Marshal.Copy(row, bgra, y * rowBytes, rowBytes)
					Else
						Marshal.Copy(bgra, y * rowBytes, row, rowBytes)
					End If
				Next
			Finally
				bitmap.UnlockBits(bits)
			End Try
			Return bgra
		End Function
	End Class

	Public Class CFviPoint
		Public Property X As Double
		Public Property Y As Double

		Public Sub New()
		End Sub

		Public Sub New(ByVal x As Double, ByVal y As Double)
			Me.X = x
			Me.Y = y
		End Sub
	End Class

	Public Class CFviAngle
		Public ReadOnly Property Degree As Double

		Public Sub New(ByVal degree As Double)
			Me.Degree = degree
		End Sub
	End Class

End Namespace
