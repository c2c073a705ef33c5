' Stand-in for the FVIL image library, which can't be had here: only what src/ calls.

Namespace Forms

	''' <summary>
	''' Draws Image from its top-left corner, scaled by Display.Magnification, with the A-scope
	''' profile over it while Display.OverlayAscope is active. An empty image leaves it blank.
	''' </summary>
	Public Class CFviImageView
		Inherits Control

		Public Property Display As New GDI.CFviDisplay
		Public Property Image As Data.CFviImage

		Public Sub New()
			DoubleBuffered = True
		End Sub

		''' <summary>
		''' Sets the magnification at which the whole image fits the view.
		''' </summary>
		Public Sub FitImageSize()
			If Image Is Nothing OrElse Image.Window.Width = 0 Then Return
			Display.Magnification = Math.Min(ClientSize.Width / Image.Window.Width, ClientSize.Height / Image.Window.Height)
		End Sub

		Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
			MyBase.OnPaint(e)
			If Image Is Nothing OrElse Image.Window.Width = 0 Then Return
			Dim window = Image.Window
			Dim magnification = CSng(Display.Magnification)
			Dim drawnHeight = window.Height * magnification
			Using bitmap = Image.ToBitmap()
				e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
				e.Graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.Half
				e.Graphics.DrawImage(bitmap, 0, 0, window.Width * magnification, drawnHeight)
			End Using
			If Display.OverlayAscope.Active AndAlso window.Width > 1 Then
				' 0 at the bottom of the drawn image, 255 at its top.
				Dim row = window.Height \ 2
				Dim points(window.Width - 1) As PointF
				For x = 0 To window.Width - 1
					Dim value = Image.Pixels(row * window.Width + x)
					points(x) = New PointF((x + 0.5F) * magnification, drawnHeight * (1 - value / 255.0F))
				Next
				e.Graphics.DrawLines(Pens.Lime, points)
			End If
		End Sub
	End Class

End Namespace
