' Stand-in for the FVIL image library, which can't be had here: only what src/ calls.

Namespace PolarTrans

	Public Enum SamplingMode
		NearestNeighbor
		Bilinear
		Cubic
	End Enum

	''' <summary>
	''' The rectangle's reference corner and axes: Upper = top-right, angle leftward along Width,
	''' radius downward along Height; Lower = bottom-left, angle rightward, radius upward; Left =
	''' top-left, angle downward along Height, radius rightward along Width; Right = bottom-right,
	''' angle upward, radius leftward.
	''' </summary>
	Public Enum CoordinateMode
		Upper
		Lower
		Left
		Right
	End Enum

	Public Class CFviPolarTransParam
		Public Property CoordinateMode As CoordinateMode
		Public Property OriginIn As New Data.CFviPoint
		Public Property OriginOut As New Data.CFviPoint
		Public Property Width As Double
		Public Property Height As Double
		Public Property Radius As Double
		Public Property StartAngle As New Data.CFviAngle(0.0)
		Public Property RangeAngle As New Data.CFviAngle(0.0)
	End Class

	''' <summary>
	''' Maps the Width x Height rectangle at OriginIn onto the circle of Radius around OriginOut
	''' (Invert False), or the circle onto the rectangle (Invert True). Angles are degrees with y
	''' down: a point is centre + r * (cos t, sin t). Pixel centres lie at (x + 0.5, y + 0.5).
	''' </summary>
	Public Class CFviPolarTrans
		Public Property Invert As Boolean
		Public Property ClearBackMode As Boolean
		Public Property SamplingMode As SamplingMode
		Public ReadOnly Property Param As New CFviPolarTransParam
		Public ReadOnly Property SrcImages As Data.CFviImage() = New Data.CFviImage(0) {}
		Public ReadOnly Property DstImages As Data.CFviImage() = New Data.CFviImage(0) {}

		''' <summary>
		''' 0 for an allocated 8-bit image, a non-zero error code for an empty one.
		''' </summary>
		Public Shared Function CheckValidity(ByVal image As Data.CFviImage) As Integer
			If image Is Nothing OrElse image.Window.Width = 0 OrElse image.Window.Height = 0 Then
				Return ErrorCodes.ImageNotAllocated
			End If
			Return 0
		End Function

		''' <summary>
		''' Throws unless the first count slots are bound to usable images and the parameters can be
		''' used.
		''' </summary>
		Public Sub Validate(ByVal count As Integer)
			For i = 0 To count - 1
				If i >= SrcImages.Length OrElse SrcImages(i) Is Nothing OrElse DstImages(i) Is Nothing Then
					Throw New CFviException(ErrorCodes.ImageNotBound, "CFviPolarTrans.Validate")
				End If
				If CheckValidity(SrcImages(i)) <> 0 Then
					Throw New CFviException(ErrorCodes.ImageNotAllocated, "CFviPolarTrans.Validate")
				End If
			Next
			If Param.Width <= 0 OrElse Param.Height <= 0 OrElse Param.Radius <= 0 OrElse Param.RangeAngle.Degree = 0 Then
				Throw New CFviException(ErrorCodes.InvalidParameter, "CFviPolarTrans.Validate")
			End If
		End Sub

		Public Sub Execute()
			If Not _SetUp.Initialized Then
				Throw New CFviException(ErrorCodes.NotInitialized, "CFviPolarTrans.Execute")
			End If
			Validate(1)
			Dim src = SrcImages(0)
			Dim dst = DstImages(0)
			Dim p = Param

			' Unit vectors of the rectangle's angle axis (ax, ay) and radius axis (rx, ry).
			Dim ax, ay, rx, ry As Double
			Select Case p.CoordinateMode
				Case CoordinateMode.Upper
					ax = -1 : ry = 1
				Case CoordinateMode.Lower
					ax = 1 : ry = -1
				Case CoordinateMode.Left
					ay = 1 : rx = 1
				Case CoordinateMode.Right
					ay = -1 : rx = -1
			End Select
			Dim angleLength = Math.Abs(ax) * p.Width + Math.Abs(ay) * p.Height
			Dim radiusLength = Math.Abs(rx) * p.Width + Math.Abs(ry) * p.Height

			Dim width, height As Integer
			If Invert Then
				width = CInt(Math.Ceiling(Math.Max(p.OriginIn.X, p.OriginIn.X + angleLength * ax + radiusLength * rx)))
				height = CInt(Math.Ceiling(Math.Max(p.OriginIn.Y, p.OriginIn.Y + angleLength * ay + radiusLength * ry)))
			Else
				width = CInt(Math.Ceiling(p.OriginOut.X + p.Radius))
				height = CInt(Math.Ceiling(p.OriginOut.Y + p.Radius))
			End If
			If width < 1 OrElse height < 1 Then
				Throw New CFviException(ErrorCodes.InvalidParameter, "CFviPolarTrans.Execute")
			End If
			If dst.Window.Width <> width OrElse dst.Window.Height <> height Then
				dst.Allocate(width, height)
			End If

			Dim range = p.RangeAngle.Degree
			For y = 0 To height - 1
				For x = 0 To width - 1
					Dim px = x + 0.5
					Dim py = y + 0.5
					' a and b: distances along the angle and radius axes of the rectangle.
					Dim a, b As Double
					Dim sx, sy As Double
					Dim inside As Boolean
					If Invert Then
						a = (px - p.OriginIn.X) * ax + (py - p.OriginIn.Y) * ay
						b = (px - p.OriginIn.X) * rx + (py - p.OriginIn.Y) * ry
						inside = a >= 0 AndAlso a <= angleLength AndAlso b >= 0 AndAlso b <= radiusLength
						Dim t = (p.StartAngle.Degree + range * a / angleLength) * Math.PI / 180
						Dim r = p.Radius * b / radiusLength
						sx = p.OriginOut.X + r * Math.Cos(t)
						sy = p.OriginOut.Y + r * Math.Sin(t)
					Else
						Dim dx = px - p.OriginOut.X
						Dim dy = py - p.OriginOut.Y
						Dim r = Math.Sqrt(dx * dx + dy * dy)
						' Sweep from the start angle in the range's direction, 0 to 360.
						Dim sweep = ((Math.Atan2(dy, dx) * 180 / Math.PI - p.StartAngle.Degree) * Math.Sign(range)) Mod 360
						If sweep < 0 Then sweep += 360
						inside = r <= p.Radius AndAlso sweep <= Math.Abs(range)
						a = angleLength * sweep / Math.Abs(range)
						b = radiusLength * r / p.Radius
						sx = p.OriginIn.X + a * ax + b * rx
						sy = p.OriginIn.Y + a * ay + b * ry
					End If
					If inside Then
						dst.Pixels(y * width + x) = Sample(src, sx - 0.5, sy - 0.5)
					ElseIf ClearBackMode Then
						dst.Pixels(y * width + x) = 0
					End If
				Next
			Next
		End Sub

		''' <summary>
		''' The source value at pixel coordinates (x, y); pixels outside the image read 0.
		''' </summary>
		Private Function Sample(ByVal image As Data.CFviImage, ByVal x As Double, ByVal y As Double) As Byte
			Dim x0 = CInt(Math.Floor(x))
			Dim y0 = CInt(Math.Floor(y))
			Dim fx = x - x0
			Dim fy = y - y0
			Dim value As Double
			Select Case SamplingMode
				Case SamplingMode.NearestNeighbor
					value = PixelAt(image, CInt(Math.Floor(x + 0.5)), CInt(Math.Floor(y + 0.5)))
				Case SamplingMode.Bilinear
					For j = 0 To 1
						For i = 0 To 1
							value += If(i = 0, 1 - fx, fx) * If(j = 0, 1 - fy, fy) * PixelAt(image, x0 + i, y0 + j)
						Next
					Next
				Case SamplingMode.Cubic
					For j = -1 To 2
						For i = -1 To 2
							value += CubicWeight(i - fx) * CubicWeight(j - fy) * PixelAt(image, x0 + i, y0 + j)
						Next
					Next
			End Select
			Return CByte(Math.Max(0, Math.Min(255, Math.Round(value))))
		End Function

		''' <summary>
		''' Catmull-Rom (a = -0.5) weight of a tap at distance d.
		''' </summary>
		Private Shared Function CubicWeight(ByVal d As Double) As Double
			d = Math.Abs(d)
			If d < 1 Then Return 1.5 * d * d * d - 2.5 * d * d + 1
			If d < 2 Then Return -0.5 * d * d * d + 2.5 * d * d - 4 * d + 2
			Return 0
		End Function

		Private Shared Function PixelAt(ByVal image As Data.CFviImage, ByVal x As Integer, ByVal y As Integer) As Byte
			If x < 0 OrElse y < 0 OrElse x >= image.Window.Width OrElse y >= image.Window.Height Then Return 0
			Return image.Pixels(y * image.Window.Width + x)
		End Function
	End Class

End Namespace
