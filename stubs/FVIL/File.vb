' Stand-in for the FVIL image library, which can't be had here: only what src/ calls.

Namespace File

	''' <summary>
	''' Image files: .bmp/.dib/.png/.jpg/.jpeg/.tif/.tiff through System.Drawing, and .raw (save only)
	''' as the bare pixel bytes row by row.
	''' </summary>
	Public Class [Function]

		Public Shared Sub LoadImageFile(ByVal fileName As String, ByVal image As Data.CFviImage, ByVal mode As PixelMode)
			If Not System.IO.File.Exists(fileName) Then
				Throw New CFviException(ErrorCodes.FileNotFound, "LoadImageFile")
			End If
			Try
				Using bitmap As New Bitmap(fileName)
					image.FromBitmap(bitmap)
				End Using
			Catch ex As Exception
				Throw New CFviException(ErrorCodes.FileUnreadable, "LoadImageFile")
			End Try
		End Sub

		Public Shared Sub SaveImageFile(ByVal fileName As String, ByVal image As Data.CFviImage)
			If image Is Nothing OrElse image.Window.Width = 0 Then
				Throw New CFviException(ErrorCodes.ImageNotAllocated, "SaveImageFile")
			End If
			Dim format As ImageFormat
			Select Case System.IO.Path.GetExtension(fileName).ToLowerInvariant()
				Case ".raw"
					System.IO.File.WriteAllBytes(fileName, image.Pixels)
					Return
				Case ".bmp", ".dib"
					format = ImageFormat.Bmp
				Case ".png"
					format = ImageFormat.Png
				Case ".jpg", ".jpeg"
					format = ImageFormat.Jpeg
				Case ".tif", ".tiff"
					format = ImageFormat.Tiff
				Case Else
					Throw New CFviException(ErrorCodes.UnsupportedFileType, "SaveImageFile")
			End Select
			Using bitmap = image.ToBitmap()
				bitmap.Save(fileName, format)
			End Using
		End Sub

	End Class

End Namespace
