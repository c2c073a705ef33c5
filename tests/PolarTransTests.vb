<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the PolarTrans form as the program joins it: built and loaded as at start, behind the
''' licence dialog, with its controls raising the form's handlers. No modal dialog is opened, so
''' the file dialogs' steps are replaced by the library call that follows them.
''' </summary>
Public Class PolarTransTests
	Implements IDisposable

	Private ReadOnly m_Form As New Global.PolarTrans.PolarTrans
	Private ReadOnly m_Files As New List(Of String)

	Public Sub New()
		Raise(m_Form, "OnLoad", EventArgs.Empty)
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		m_Form.Dispose()
		For Each file In m_Files
			IO.File.Delete(file)
		Next
	End Sub

	<Fact>
	Public Sub Start_LoadSetsTheDefaults()
		Assert.Equal(1.0, m_Form.CFviImageView1.Display.Magnification)
		Assert.Equal("矩形 → 円形", m_Form.ComboBoxInvert.SelectedItem)
		Assert.Equal("0クリアする", m_Form.ComboBoxClearBack.SelectedItem)
		Assert.Equal("NearestNeighbor", m_Form.ComboBoxSamplingMode.SelectedItem)
		Assert.Equal("Left(左上)", m_Form.ComboBoxCoordinateMode.SelectedItem)
		Assert.Equal("270.0", m_Form.TextBoxStartAngle.Text)
		Assert.Equal("360.0", m_Form.TextBoxRangeAngle.Text)
	End Sub

	<Fact>
	Public Sub LoadFile_ReadsGreyAndTakesTheDefaultsOfModeAndDirection()
		Dim path = TempFile(".png")
		Using bitmap As New Bitmap(6, 4)
			bitmap.SetPixel(1, 2, Color.FromArgb(200, 100, 50))
			bitmap.Save(path, Imaging.ImageFormat.Png)
		End Using
		Dim source = Field(Of FVIL.Data.CFviImage)("m_SrcImage")
		FVIL.File.Function.LoadImageFile(path, source, FVIL.PixelMode.Pixel8Bit)

		m_Form.ComboBoxCoordinateMode.SelectedIndex = 0
		Assert.Equal(124, PixelOf(source, 1, 2))
		Assert.Equal({"6.0", "0.0", "4.0", "4.0"}, OriginTexts())
		Assert.Equal({6D, 4D, 4D}, {m_Form.NumericUpDownWidth.Value, m_Form.NumericUpDownHeight.Value, m_Form.NumericUpDownRadius.Value})

		m_Form.ComboBoxInvert.SelectedIndex = 1
		Assert.Equal({"3.0", "0.0", "3.0", "2.0"}, OriginTexts())
		Assert.Equal({3D, 2D, 3D}, {m_Form.NumericUpDownWidth.Value, m_Form.NumericUpDownHeight.Value, m_Form.NumericUpDownRadius.Value})
	End Sub

	<Fact>
	Public Sub Execute_RectangleToCircle_SweepsRowsClockwiseFromTheTop()
		Dim source = FillSource(4, 8, Function(x, y) 30 * y + x)
		Click(m_Form.ButtonExecute)

		Dim result = m_Form.CFviImageView1.Image
		Assert.True(m_Form.RadioButtonDisplayDst.Checked)
		Assert.Equal(New Rectangle(0, 0, 8, 8), result.Window)
		' Right of the centre is a quarter turn from the top (row 2), below it half a turn (row 4);
		' both lie 2.5 pixels out (column 2). The corner is outside the circle and cleared.
		Assert.Equal(62, PixelOf(result, 6, 4))
		Assert.Equal(122, PixelOf(result, 3, 6))
		Assert.Equal(0, PixelOf(result, 0, 0))

		m_Form.RadioButtonDisplaySrc.Checked = True
		Assert.Same(source, m_Form.CFviImageView1.Image)
	End Sub

	<Fact>
	Public Sub Execute_CircleToRectangle_RightMode_RunsTheAngleUpward()
		m_Form.ComboBoxInvert.SelectedIndex = 1
		m_Form.ComboBoxCoordinateMode.SelectedIndex = 3
		' Quadrants: top-left 100, top-right 200, bottom-left 50, bottom-right 150.
		FillSource(16, 16, Function(x, y) If(x < 8, If(y < 8, 100, 50), If(y < 8, 200, 150)))
		Click(m_Form.ButtonExecute)

		Dim result = m_Form.CFviImageView1.Image
		Assert.Equal(New Rectangle(0, 0, 8, 8), result.Window)
		Assert.Equal({200, 150, 50, 100}, {PixelOf(result, 3, 6), PixelOf(result, 3, 4), PixelOf(result, 3, 2), PixelOf(result, 3, 0)})

		' A portrait source: the bottom corners of Lower and Right sit at half the height, so the
		' whole 4 x 8 rectangle is kept.
		For Each mode In {1, 3}
			m_Form.ComboBoxCoordinateMode.SelectedIndex = mode
			FillSource(8, 16, Function(x, y) 100)
			Click(m_Form.ButtonExecute)
			Assert.Equal(New Rectangle(0, 0, 4, 8), m_Form.CFviImageView1.Image.Window)
		Next
	End Sub

	<Fact>
	Public Sub Execute_BackgroundMode_KeepsOrClearsPixelsOutsideTheSweep()
		Dim source = FillSource(4, 8, Function(x, y) 100)
		Click(m_Form.ButtonExecute)

		m_Form.ComboBoxClearBack.SelectedIndex = 1
		m_Form.TextBoxRangeAngle.Text = "90.0"
		For i = 0 To source.Pixels.Length - 1
			source.Pixels(i) = 50
		Next
		Click(m_Form.ButtonExecute)
		Assert.Equal(50, PixelOf(m_Form.CFviImageView1.Image, 5, 3))
		Assert.Equal(100, PixelOf(m_Form.CFviImageView1.Image, 6, 4))

		m_Form.ComboBoxClearBack.SelectedIndex = 0
		Click(m_Form.ButtonExecute)
		Assert.Equal(0, PixelOf(m_Form.CFviImageView1.Image, 6, 4))
	End Sub

	<Theory>
	<InlineData(0, 120)>
	<InlineData(1, 114)>
	<InlineData(2, 119)>
	Public Sub Execute_SamplingMode_InterpolatesBetweenColumns(ByVal mode As Integer, ByVal expected As Integer)
		' Only column 2 is bright; pixel (6, 4) reads the source 0.05 pixel right of its centre.
		FillSource(4, 8, Function(x, y) If(x = 2, 120, 0))
		m_Form.ComboBoxSamplingMode.SelectedIndex = mode
		Click(m_Form.ButtonExecute)
		Assert.Equal(expected, PixelOf(m_Form.CFviImageView1.Image, 6, 4))
	End Sub

	<Fact>
	Public Sub AngleBoxes_ClampToTheirRanges()
		Dim param = Field(Of FVIL.PolarTrans.CFviPolarTrans)("m_PolarTrans").Param
		m_Form.TextBoxStartAngle.Text = "400"
		Assert.Equal({"359.9", "359.9"}, {m_Form.TextBoxStartAngle.Text, param.StartAngle.Degree.ToString()})
		m_Form.TextBoxStartAngle.Text = "-5"
		Assert.Equal({"0.0", "0"}, {m_Form.TextBoxStartAngle.Text, param.StartAngle.Degree.ToString()})
		m_Form.TextBoxRangeAngle.Text = "-500"
		Assert.Equal({"-360.0", "-360"}, {m_Form.TextBoxRangeAngle.Text, param.RangeAngle.Degree.ToString()})
		m_Form.TextBoxRangeAngle.Text = "500"
		Assert.Equal({"360.0", "360"}, {m_Form.TextBoxRangeAngle.Text, param.RangeAngle.Degree.ToString()})
	End Sub

	<Fact>
	Public Sub DisplaySize_ButtonsStepTheMagnification()
		FillSource(100, 50, Function(x, y) 0)
		Dim steps As New List(Of Double)
		For Each button In {m_Form.ButtonMinus, m_Form.ButtonMinus, m_Form.ButtonPlus, m_Form.ButtonMag1, m_Form.ButtonFit}
			Click(button)
			steps.Add(Math.Round(m_Form.CFviImageView1.Display.Magnification, 6))
		Next
		' Fit: a 100 x 50 image in the view (678 x 631 before the form's font scaling) is bound by
		' the view's width.
		Assert.Equal({0.5, 0.1, 0.6, 1.0, Math.Round(m_Form.CFviImageView1.ClientSize.Width / 100, 6)}, steps)
	End Sub

	<Fact>
	Public Sub Ascope_CheckBox_DrawsTheCentreRowProfile()
		FillSource(100, 50, Function(x, y) 128)
		Assert.Equal(0, GreenInColumn(50))
		m_Form.CheckBoxAscope.Checked = True
		' Grey 128 of 255 is drawn about half way up the 50-pixel image.
		Assert.InRange(GreenInColumn(50), 1, 2)
		Assert.Equal(0, GreenInColumn(50, 0, 20))
		m_Form.CheckBoxAscope.Checked = False
		Assert.Equal(0, GreenInColumn(50))
	End Sub

	<Fact>
	Public Sub SaveImage_WritesWhatTheViewShows()
		FillSource(4, 8, Function(x, y) 30 * y + x)
		Click(m_Form.ButtonExecute)
		Dim path = TempFile(".png")
		FVIL.File.Function.SaveImageFile(path, m_Form.CFviImageView1.Image)
		Using saved As New Bitmap(path)
			Assert.Equal(New Size(8, 8), saved.Size)
			Assert.Equal(Color.FromArgb(62, 62, 62).ToArgb(), saved.GetPixel(6, 4).ToArgb())
		End Using
	End Sub

	''' <summary>
	''' Fills the form's source image, then shows it and takes the defaults of the current mode and
	''' direction, as ButtonLoadFile_Click does after a load.
	''' </summary>
	Private Function FillSource(ByVal width As Integer, ByVal height As Integer, ByVal valueOf As Func(Of Integer, Integer, Integer)) As FVIL.Data.CFviImage
		Dim source = Field(Of FVIL.Data.CFviImage)("m_SrcImage")
		source.Allocate(width, height)
		For y = 0 To height - 1
			For x = 0 To width - 1
				source.Pixels(y * width + x) = CByte(valueOf(x, y))
			Next
		Next
		m_Form.RadioButtonDisplayDst.Checked = True
		m_Form.RadioButtonDisplaySrc.Checked = True
		Dim mode = m_Form.ComboBoxCoordinateMode.SelectedIndex
		m_Form.ComboBoxCoordinateMode.SelectedIndex = -1
		m_Form.ComboBoxCoordinateMode.SelectedIndex = mode
		Return source
	End Function

	Private Function OriginTexts() As String()
		Return {m_Form.TextBoxOriginInX.Text, m_Form.TextBoxOriginInY.Text, m_Form.TextBoxOriginOutX.Text, m_Form.TextBoxOriginOutY.Text}
	End Function

	''' <summary>
	''' Paints the view into a bitmap and counts the overlay's green pixels in one column.
	''' </summary>
	Private Function GreenInColumn(ByVal x As Integer, Optional ByVal top As Integer = 0, Optional ByVal bottom As Integer = 100) As Integer
		Dim view = m_Form.CFviImageView1
		Using bitmap As New Bitmap(view.Width, view.Height), graphics = Drawing.Graphics.FromImage(bitmap)
			Raise(view, "OnPaint", New PaintEventArgs(graphics, view.ClientRectangle))
			Return Enumerable.Range(top, bottom - top).Count(Function(y) bitmap.GetPixel(x, y).ToArgb() = Color.Lime.ToArgb())
		End Using
	End Function

	Private Function Field(Of T)(ByVal name As String) As T
		Return CType(m_Form.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m_Form), T)
	End Function

	Private Shared Function PixelOf(ByVal image As FVIL.Data.CFviImage, ByVal x As Integer, ByVal y As Integer) As Integer
		Return image.Pixels(y * image.Window.Width + x)
	End Function

	Private Shared Sub Click(ByVal button As Button)
		Raise(button, "OnClick", EventArgs.Empty)
	End Sub

	''' <summary>
	''' Calls a control's protected On... method, which raises the event that the form handles.
	''' </summary>
	Private Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
		control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
	End Sub

	Private Function TempFile(ByVal extension As String) As String
		Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & extension)
		m_Files.Add(path)
		Return path
	End Function

End Class
