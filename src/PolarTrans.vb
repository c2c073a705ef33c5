' Windows Forms front end for the FVIL polar transform: it loads an 8-bit image, lets the user
' choose direction, background clearing, sampling, coordinate mode, origins, size, radius and
' angles, runs the transform into a result image, and shows or saves either image. A single
' CFviPolarTrans object holds the settings, with m_PolarTransParam for its parameters and
' m_SrcImage and m_DstImage for the two images. Loading a file or changing the direction or
' coordinate mode recomputes origins, radius and size from the source image's Window. Each value
' goes both into the parameter and into its control, and that control's change handler then parses
' it and writes it back. Execute only binds the two images and runs, so every setting has to be in
' place before the user presses it. After the form is first displayed, dialogLicence is shown
' modally, and the form closes unless that dialog returns OK.
Option Explicit On
Option Strict On

Public Class PolarTrans
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The one transform object for the form. Invert, ClearBackMode and SamplingMode are set on it
	''' directly, CoordinateMode is set through its Param, and Execute is called on it.
	''' </summary>
	Private m_PolarTrans As New FVIL.PolarTrans.CFviPolarTrans
	''' <summary>
	''' PolarTrans_Load replaces this with the object returned by m_PolarTrans.Param. Only handlers
	''' that fire during Load, before that assignment, write into the object created here.
	''' </summary>
	Private m_PolarTransParam As New FVIL.PolarTrans.CFviPolarTransParam
	''' <summary>
	''' Source image that LoadImageFile fills with 8-bit pixels. Its Window rectangle is the basis
	''' for every origin, radius and size the handlers compute.
	''' </summary>
	Private m_SrcImage As New FVIL.Data.CFviImage
	''' <summary>
	''' Result image. It is bound as destination slot 0 before each run and shown once the run
	''' finishes.
	''' </summary>
	Private m_DstImage As New FVIL.Data.CFviImage

	Private Sub PolarTrans_Shown(ByVal sender As System.Object, _
	ByVal e As System.EventArgs) Handles Me.Shown

		' Shown fires after Load, when the form first appears. Any result other than OK, including
		' Cancel from closing the dialog's window, closes the form at once.
		Dim dialog As New dialogLicence

		If dialog.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
			Me.Close()
		End If

	End Sub

	Private Sub PolarTrans_Load(ByVal sender As Object, _
	ByVal e As System.EventArgs) Handles MyBase.Load

		' Library setup runs first in Load, before the combo and parameter setup below touches any
		' library property.
		FVIL._SetUp.InitVisionLibrary()

		'Invert
		m_PolarTrans.Invert = False
		ComboBoxInvert.Items.Clear()
		ComboBoxInvert.Items.Add("矩形 → 円形")
		ComboBoxInvert.Items.Add("円形 → 矩形")
		' Index 0 is rectangle to circle and index 1 is circle to rectangle. Setting SelectedIndex
		' raises SelectedIndexChanged, so the direction handler runs here and recomputes origins
		' and sizes against the image that has not been loaded from a file yet.
		ComboBoxInvert.SelectedIndex = 0

		'ClearBack
		m_PolarTrans.ClearBackMode = True
		ComboBoxClearBack.Items.Clear()
		ComboBoxClearBack.Items.Add("0クリアする")
		ComboBoxClearBack.Items.Add("処理しない")
		' The clear-back handler maps index 0 to ClearBackMode True and index 1 to False, so the
		' item order here must match it.
		ComboBoxClearBack.SelectedIndex = 0

		'SamplingMode
		m_PolarTrans.SamplingMode = FVIL.PolarTrans.SamplingMode.NearestNeighbor
		ComboBoxSamplingMode.Items.Clear()
		ComboBoxSamplingMode.Items.Add("NearestNeighbor")
		ComboBoxSamplingMode.Items.Add("Bilinear")
		ComboBoxSamplingMode.Items.Add("Cubic")
		' The item order must match the sampling handler's Select Case: 0 is NearestNeighbor, 1 is
		' Bilinear and 2 is Cubic.
		ComboBoxSamplingMode.SelectedIndex = 0

		'Coordinate
		m_PolarTrans.Param.CoordinateMode = FVIL.PolarTrans.CoordinateMode.Left
		ComboBoxCoordinateMode.Items.Clear()
		ComboBoxCoordinateMode.Items.Add("Upper(右上)")
		ComboBoxCoordinateMode.Items.Add("Lower(左下)")
		ComboBoxCoordinateMode.Items.Add("Left(左上)")
		ComboBoxCoordinateMode.Items.Add("Right(右下)")
		' Index 2 matches the Left mode set just above. The coordinate handler maps 0 to Upper, 1
		' to Lower, 2 to Left and 3 to Right, so reordering these items changes which mode each
		' entry selects.
		ComboBoxCoordinateMode.SelectedIndex = 2

		' After this point the handlers edit the object obtained here through m_PolarTransParam,
		' while CoordinateMode is still written through m_PolarTrans.Param.
		m_PolarTransParam = m_PolarTrans.Param
		m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_PolarTransParam.Width, m_PolarTransParam.Width)
		' Text is formatted with one decimal. Whenever the text changes, the TextChanged handler
		' parses it back and rebuilds OriginIn, so the parameter ends up holding the displayed,
		' rounded value.
		TextBoxOriginInX.Text = (m_PolarTransParam.OriginIn.X).ToString("0.0")
		TextBoxOriginInY.Text = (m_PolarTransParam.OriginIn.Y).ToString("0.0")


		' Width and Height are taken from the window of m_SrcImage, which at this point is still
		' the object made by its field initialiser, not a loaded file.
		m_PolarTransParam.Width = m_SrcImage.Window.Width
		m_PolarTransParam.Height = m_SrcImage.Window.Height
		' Setting Value raises ValueChanged, which writes the same number back into the parameter.
		' A value outside the control's Minimum to Maximum range raises
		' ArgumentOutOfRangeException.
		NumericUpDownWidth.Value = CDec(m_PolarTransParam.Width)
		NumericUpDownHeight.Value = CDec(m_PolarTransParam.Height)

		m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_PolarTransParam.Width, m_PolarTransParam.Width)
		TextBoxOriginOutX.Text = (m_PolarTransParam.OriginOut.X).ToString("0.0")
		TextBoxOriginOutY.Text = (m_PolarTransParam.OriginOut.Y).ToString("0.0")

		m_PolarTransParam.Radius = m_PolarTransParam.Width
		NumericUpDownRadius.Value = CDec(m_PolarTransParam.Radius)

		' Angles are in degrees: the start is 270 and the sweep is a full 360. The text handlers
		' further down clamp the start to 0 to 359.9 and the sweep to -360 to 360.
		m_PolarTransParam.StartAngle = New FVIL.Data.CFviAngle(270.0)
		TextBoxStartAngle.Text = (m_PolarTransParam.StartAngle.Degree).ToString("0.0")
		m_PolarTransParam.RangeAngle = New FVIL.Data.CFviAngle(360.0)
		TextBoxRangeAngle.Text = (m_PolarTransParam.RangeAngle.Degree).ToString("0.0")
	End Sub

	Private Sub ButtonLoadFile_Click(ByVal sender As System.Object, _
	ByVal e As System.EventArgs) Handles ButtonLoadFile.Click

		Dim errFvil As FVIL.CFviException
		Dim errApp As Exception
		' Clearing FileName keeps the previous path out of the dialog. The filter offers Bitmap,
		' Png, Jpeg and Tiff, and Bitmap is the default because FilterIndex starts at 1.
		OpenFileDialog1.FileName = ""
		OpenFileDialog1.Filter = "Bitmap ファイル (*.bmp;*.dib)|*.bmp;*.dib"

		OpenFileDialog1.Filter &= "|Png ファイル (*.png)|*.png"
		OpenFileDialog1.Filter &= "|Jpeg ファイル (*.jpg;*.jpeg)|*.jpg;*.jpeg"
		OpenFileDialog1.Filter &= "|Tiff ファイル (*.tif;*.tiff)|*.tif;*.tiff"
		OpenFileDialog1.DefaultExt = "*.bmp"

		' Or does not short-circuit, so ShowDialog runs whatever the first test gives. The handler
		' returns if either test holds, including when the user cancels.
		If OpenFileDialog1.FileNames.Length <= 0 _
		Or OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
			Return
		End If

		' A library error shows its ErrorCode and any other exception shows its message. In both
		' cases the handler carries on to the display and parameter setup below.
		Try
			' イメージファイルを読み込む
			FVIL.File.Function.LoadImageFile(OpenFileDialog1.FileName, m_SrcImage, FVIL.PixelMode.Pixel8Bit)

		Catch errFvil
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try


		'Initialize and set Parameters
		CFviImageView1.Image = m_SrcImage
		' Setting Checked raises CheckedChanged only when the button was unchecked. The image was
		' assigned just before, so the view shows the source either way.
		RadioButtonDisplaySrc.Checked = True
		' For rectangle to circle with a 640x480 window at (0, 0), Upper gives OriginIn (640, 0),
		' OriginOut (480, 480) and Radius 480. Lower gives OriginIn (0, 480) with the same
		' OriginOut and Radius. Left gives OriginIn (0, 0), OriginOut (640, 640) and Radius 640,
		' and Right gives OriginIn (640, 480) with Left's OriginOut and Radius.
		Select Case ComboBoxCoordinateMode.SelectedIndex
			Case 0 'Upper
				If ComboBoxInvert.SelectedIndex = 0 Then
					m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width, m_SrcImage.Window.Y)
					TextBoxOriginInX.Text = (m_SrcImage.Window.Width).ToString("0.0")
					TextBoxOriginInY.Text = (m_SrcImage.Window.Y).ToString("0.0")
					m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Height, m_SrcImage.Window.Height)
					TextBoxOriginOutX.Text = (m_SrcImage.Window.Height).ToString("0.0")
					TextBoxOriginOutY.Text = (m_SrcImage.Window.Height).ToString("0.0")
					m_PolarTransParam.Radius = m_SrcImage.Window.Height
					NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Height)
				Else
					' For circle to rectangle only OriginIn is set inside the Select. OriginOut,
					' Radius, Width and Height are set together afterwards from the halved window.
					m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width / 2, m_SrcImage.Window.Y)
					TextBoxOriginInX.Text = (m_SrcImage.Window.Width / 2).ToString("0.0")
					TextBoxOriginInY.Text = (m_SrcImage.Window.Y).ToString("0.0")
				End If
			Case 1 'Lower
				If ComboBoxInvert.SelectedIndex = 0 Then
					m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.X, m_SrcImage.Window.Height)
					TextBoxOriginInX.Text = (m_SrcImage.Window.X).ToString("0.0")
					TextBoxOriginInY.Text = (m_SrcImage.Window.Height).ToString("0.0")
					m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Height, m_SrcImage.Window.Height)
					TextBoxOriginOutX.Text = (m_SrcImage.Window.Height).ToString("0.0")
					TextBoxOriginOutY.Text = (m_SrcImage.Window.Height).ToString("0.0")
					m_PolarTransParam.Radius = m_SrcImage.Window.Height
					NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Height)
				Else
					m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.X, m_SrcImage.Window.Height / 2)
					TextBoxOriginInX.Text = (m_SrcImage.Window.X).ToString("0.0")
					TextBoxOriginInY.Text = (m_SrcImage.Window.Height / 2).ToString("0.0")
				End If
			Case 2 'Left
				If ComboBoxInvert.SelectedIndex = 0 Then
					m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.X, m_SrcImage.Window.Y)
					TextBoxOriginInX.Text = (m_SrcImage.Window.X).ToString("0.0")
					TextBoxOriginInY.Text = (m_SrcImage.Window.Y).ToString("0.0")
					m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width, m_SrcImage.Window.Width)
					TextBoxOriginOutX.Text = (m_SrcImage.Window.Width).ToString("0.0")
					TextBoxOriginOutY.Text = (m_SrcImage.Window.Width).ToString("0.0")
					m_PolarTransParam.Radius = m_SrcImage.Window.Width
					NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Width)
				Else
					m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.X, m_SrcImage.Window.Y)
					TextBoxOriginInX.Text = (m_SrcImage.Window.X).ToString("0.0")
					TextBoxOriginInY.Text = (m_SrcImage.Window.Y).ToString("0.0")
				End If
			Case 3 'Right
				If ComboBoxInvert.SelectedIndex = 0 Then
					m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width, m_SrcImage.Window.Height)
					TextBoxOriginInX.Text = (m_SrcImage.Window.Width).ToString("0.0")
					TextBoxOriginInY.Text = (m_SrcImage.Window.Height).ToString("0.0")
					m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width, m_SrcImage.Window.Width)
					TextBoxOriginOutX.Text = (m_SrcImage.Window.Width).ToString("0.0")
					TextBoxOriginOutY.Text = (m_SrcImage.Window.Width).ToString("0.0")
					m_PolarTransParam.Radius = m_SrcImage.Window.Width
					NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Width)
				Else
					m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width / 2, m_SrcImage.Window.Height / 2)
					TextBoxOriginInX.Text = (m_SrcImage.Window.Width / 2).ToString("0.0")
					TextBoxOriginInY.Text = (m_SrcImage.Window.Height / 2).ToString("0.0")
				End If
		End Select
		' Rectangle to circle keeps the full window size. Circle to rectangle halves it: for
		' 640x480 that is Width 320, Height 240, OriginOut (320, 240) and Radius 320. OriginIn is
		' then (320, 0) for Upper, (0, 240) for Lower, (0, 0) for Left and (320, 240) for Right.
		If ComboBoxInvert.SelectedIndex = 0 Then
			' Rectangle to circle keeps the output the same size as the source window, so 640x480
			' gives Width 640 and Height 480.
			m_PolarTransParam.Width = m_SrcImage.Window.Width
			NumericUpDownWidth.Value = CDec(m_SrcImage.Window.Width)
			m_PolarTransParam.Height = m_SrcImage.Window.Height
			NumericUpDownHeight.Value = CDec(m_SrcImage.Window.Height)
		Else
			' The / operator yields a Double and does not truncate, so an odd width such as 641
			' gives 320.5.
			m_PolarTransParam.Width = m_SrcImage.Window.Width / 2
			NumericUpDownWidth.Value = CDec(m_SrcImage.Window.Width / 2)
			m_PolarTransParam.Height = m_SrcImage.Window.Height / 2
			NumericUpDownHeight.Value = CDec(m_SrcImage.Window.Height / 2)
			m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width / 2, m_SrcImage.Window.Height / 2)
			TextBoxOriginOutX.Text = (m_SrcImage.Window.Width / 2).ToString("0.0")
			TextBoxOriginOutY.Text = (m_SrcImage.Window.Height / 2).ToString("0.0")
			m_PolarTransParam.Radius = m_SrcImage.Window.Width / 2
			NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Width / 2)
		End If
		' Repaint so the view shows the newly loaded source image.
		CFviImageView1.Refresh()
	End Sub

	Private Sub ButtonExecute_Click(ByVal sender As System.Object, _
	ByVal e As System.EventArgs) Handles ButtonExecute.Click

		Try
			Dim err_code As Integer

			' CheckValidity is a shared check on the source image alone. Any nonzero code stops
			' here with a message and the image is never bound to the transform.
			err_code = FVIL.PolarTrans.CFviPolarTrans.CheckValidity(m_SrcImage)
			If err_code <> 0 Then
				MessageBox.Show("入力画像が不正です", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Return
			End If

			' Slot 0 of the source and destination lists is bound on every click, so a newly
			' loaded image is used without further setup.
			m_PolarTrans.SrcImages(0) = m_SrcImage
			m_PolarTrans.DstImages(0) = m_DstImage

			' Validate(1) is called after the images are bound and before Execute. A library error
			' from Validate or Execute lands in the CFviException catch, which shows its code.
			m_PolarTrans.Validate(1)

			m_PolarTrans.Execute()

			' The result is assigned explicitly because setting Checked below raises no event when
			' the result button is already checked.
			CFviImageView1.Image = m_DstImage
			RadioButtonDisplayDst.Checked = True
			CFviImageView1.Refresh()
		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
				"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Sub

	Private Sub ButtonSaveImage_Click(ByVal sender As System.Object, _
	ByVal e As System.EventArgs) Handles ButtonSaveImage.Click

		' The image saved is whichever one the view currently holds: the source or the result,
		' depending on the last display choice, load or run.
		Dim dlg As New SaveFileDialog()

		' The first entry combines every listed extension and is the default because FilterIndex
		' starts at 1. The Raw and all-files entries come last.
		dlg.Filter = "画像ファイル(*.bmp;*.dib;*.png;*.jpg;*.jpeg;*.tif;*.tiff;*.raw;*.pat)" _
			+ "|*.bmp;*.dib;*.png;*.jpg;*.jpeg;*.tif;*.tiff;*.raw;*.pat"

		dlg.Filter &= "|Bitmap ファイル (*.bmp;*.dib)|*.bmp;*.dib"

		dlg.Filter &= "|Png ファイル (*.png)|*.png"

		dlg.Filter &= "|Jpeg ファイル (*.jpg;*.jpeg)|*.jpg;*.jpeg"

		dlg.Filter &= "|Tiff ファイル (*.tif;*.tiff)|*.tif;*.tiff"

		dlg.Filter &= "|Raw ファイル (*.raw)|*.raw"
		dlg.Filter &= "|すべてのファイル (*.*)|*.*"

		' The user is asked before an existing file is replaced.
		dlg.OverwritePrompt = True

		If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

			Try
				FVIL.File.Function.SaveImageFile(dlg.FileName, CFviImageView1.Image)
			Catch err As FVIL.CFviException
				Dim msg As String
				msg = String.Format("ライブラリが例外を発行しました。code={0} func={1}", _
					err.ErrorCode, err.Function)
				' Error codes 21 and 12 get two extra lines advising a save in Raw format. Every
				' other code shows only the code and the function name.
				Select Case err.ErrorCode
					Case 21, 12
						msg &= vbCrLf & "サポートされていない画像オブジェクトです。"
						msg &= vbCrLf & "Raw 形式で保存してください。"
				End Select

				MessageBox.Show(msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Catch ex As Exception
				MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub

	''' <summary>
	''' CheckedChanged fires both when a button is checked and when it is unchecked. Both display
	''' handlers therefore run on each toggle, and each one simply assigns its own image and
	''' repaints.
	''' </summary>
	Private Sub RadioButtonDisplaySrc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonDisplaySrc.CheckedChanged
		CFviImageView1.Image = m_SrcImage
		CFviImageView1.Refresh()
	End Sub

	Private Sub RadioButtonDisplayDst_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonDisplayDst.CheckedChanged
		CFviImageView1.Image = m_DstImage
		CFviImageView1.Refresh()
	End Sub

	''' <summary>
	''' Index 0 clears Invert and any other index sets it, including -1 when the list has no
	''' selection. Origins, radius and size are then recomputed from the source window with the same
	''' values the load and coordinate handlers use.
	''' </summary>
	Private Sub ComboBoxInvert_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxInvert.SelectedIndexChanged
		Try
			If ComboBoxInvert.SelectedIndex = 0 Then
				m_PolarTrans.Invert = False
				Select Case ComboBoxCoordinateMode.SelectedIndex
					Case 0 'Upper
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width, m_SrcImage.Window.Y)
						TextBoxOriginInX.Text = (m_SrcImage.Window.Width).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Y).ToString("0.0")
						m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Height, m_SrcImage.Window.Height)
						TextBoxOriginOutX.Text = (m_SrcImage.Window.Height).ToString("0.0")
						TextBoxOriginOutY.Text = (m_SrcImage.Window.Height).ToString("0.0")
						m_PolarTransParam.Radius = m_SrcImage.Window.Height
						NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Height)
					Case 1 'Lower
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.X, m_SrcImage.Window.Height)
						TextBoxOriginInX.Text = (m_SrcImage.Window.X).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Height).ToString("0.0")
						m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Height, m_SrcImage.Window.Height)
						TextBoxOriginOutX.Text = (m_SrcImage.Window.Height).ToString("0.0")
						TextBoxOriginOutY.Text = (m_SrcImage.Window.Height).ToString("0.0")
						m_PolarTransParam.Radius = m_SrcImage.Window.Height
						NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Height)
					Case 2 'Left
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.X, m_SrcImage.Window.Y)
						TextBoxOriginInX.Text = (m_SrcImage.Window.X).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Y).ToString("0.0")
						m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width, m_SrcImage.Window.Width)
						TextBoxOriginOutX.Text = (m_SrcImage.Window.Width).ToString("0.0")
						TextBoxOriginOutY.Text = (m_SrcImage.Window.Width).ToString("0.0")
						m_PolarTransParam.Radius = m_SrcImage.Window.Width
						NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Width)
					Case 3 'Right
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width, m_SrcImage.Window.Height)
						TextBoxOriginInX.Text = (m_SrcImage.Window.Width).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Height).ToString("0.0")
						m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width, m_SrcImage.Window.Width)
						TextBoxOriginOutX.Text = (m_SrcImage.Window.Width).ToString("0.0")
						TextBoxOriginOutY.Text = (m_SrcImage.Window.Width).ToString("0.0")
						m_PolarTransParam.Radius = m_SrcImage.Window.Width
						NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Width)
				End Select
				' The output size equals the source window in this direction, for every coordinate
				' mode.
				m_PolarTransParam.Width = m_SrcImage.Window.Width
				NumericUpDownWidth.Value = CDec(m_SrcImage.Window.Width)
				m_PolarTransParam.Height = m_SrcImage.Window.Height
				NumericUpDownHeight.Value = CDec(m_SrcImage.Window.Height)
			Else
				m_PolarTrans.Invert = True
				Select Case ComboBoxCoordinateMode.SelectedIndex
					Case 0 'Upper
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width / 2, m_SrcImage.Window.Y)
						TextBoxOriginInX.Text = (m_SrcImage.Window.Width / 2).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Y).ToString("0.0")
					Case 1 'Lower
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.X, m_SrcImage.Window.Height / 2)
						TextBoxOriginInX.Text = (m_SrcImage.Window.X).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Height / 2).ToString("0.0")
					Case 2 'Left
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.X, m_SrcImage.Window.Y)
						TextBoxOriginInX.Text = (m_SrcImage.Window.X).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Y).ToString("0.0")
					Case 3 'Right
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width / 2, m_SrcImage.Window.Height / 2)
						TextBoxOriginInX.Text = (m_SrcImage.Window.Width / 2).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Height / 2).ToString("0.0")
				End Select
				' In this direction only OriginIn depends on the mode. Size, OriginOut and Radius
				' come from the halved window for all four modes alike.
				m_PolarTransParam.Width = m_SrcImage.Window.Width / 2
				NumericUpDownWidth.Value = CDec(m_SrcImage.Window.Width / 2)
				m_PolarTransParam.Height = m_SrcImage.Window.Height / 2
				NumericUpDownHeight.Value = CDec(m_SrcImage.Window.Height / 2)
				m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width / 2, m_SrcImage.Window.Height / 2)
				TextBoxOriginOutX.Text = (m_SrcImage.Window.Width / 2).ToString("0.0")
				TextBoxOriginOutY.Text = (m_SrcImage.Window.Height / 2).ToString("0.0")
				m_PolarTransParam.Radius = m_SrcImage.Window.Width / 2
				NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Width / 2)
			End If
		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Only indexes 0 and 1 change the mode. An index of -1, when there is no selection, leaves
	''' ClearBackMode as it was.
	''' </summary>
	Private Sub ComboBoxClearBack_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxClearBack.SelectedIndexChanged
		Try
			Select Case ComboBoxClearBack.SelectedIndex
				Case 0
					m_PolarTrans.ClearBackMode = True
				Case 1
					m_PolarTrans.ClearBackMode = False
			End Select
		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' An index outside 0 to 2 leaves SamplingMode unchanged.
	''' </summary>
	Private Sub ComboBoxSamplingMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxSamplingMode.SelectedIndexChanged
		Try
			Select Case ComboBoxSamplingMode.SelectedIndex
				Case 0
					m_PolarTrans.SamplingMode = FVIL.PolarTrans.SamplingMode.NearestNeighbor
				Case 1
					m_PolarTrans.SamplingMode = FVIL.PolarTrans.SamplingMode.Bilinear
				Case 2
					m_PolarTrans.SamplingMode = FVIL.PolarTrans.SamplingMode.Cubic
			End Select
		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Sub

	''' <summary>
	''' Sets CoordinateMode, then repeats the origin, radius and size rules of the load and
	''' direction handlers for the chosen mode and direction. A change to those rules has to be made
	''' in all three places to keep them consistent.
	''' </summary>
	Private Sub ComboBoxCoordinateMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCoordinateMode.SelectedIndexChanged
		Try
			Select Case ComboBoxCoordinateMode.SelectedIndex
				Case 0
					m_PolarTrans.Param.CoordinateMode = FVIL.PolarTrans.CoordinateMode.Upper
					If ComboBoxInvert.SelectedIndex = 0 Then
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width, m_SrcImage.Window.Y)
						TextBoxOriginInX.Text = (m_SrcImage.Window.Width).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Y).ToString("0.0")
						m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Height, m_SrcImage.Window.Height)
						TextBoxOriginOutX.Text = (m_SrcImage.Window.Height).ToString("0.0")
						TextBoxOriginOutY.Text = (m_SrcImage.Window.Height).ToString("0.0")
						m_PolarTransParam.Radius = m_SrcImage.Window.Height
						NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Height)
					Else
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width / 2, m_SrcImage.Window.Y)
						TextBoxOriginInX.Text = (m_SrcImage.Window.Width / 2).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Y).ToString("0.0")
					End If
				Case 1
					m_PolarTrans.Param.CoordinateMode = FVIL.PolarTrans.CoordinateMode.Lower
					If ComboBoxInvert.SelectedIndex = 0 Then
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.X, m_SrcImage.Window.Height)
						TextBoxOriginInX.Text = (m_SrcImage.Window.X).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Height).ToString("0.0")
						m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Height, m_SrcImage.Window.Height)
						TextBoxOriginOutX.Text = (m_SrcImage.Window.Height).ToString("0.0")
						TextBoxOriginOutY.Text = (m_SrcImage.Window.Height).ToString("0.0")
						m_PolarTransParam.Radius = m_SrcImage.Window.Height
						NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Height)
					Else
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.X, m_SrcImage.Window.Height / 2)
						TextBoxOriginInX.Text = (m_SrcImage.Window.X).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Height / 2).ToString("0.0")
					End If
				Case 2
					m_PolarTrans.Param.CoordinateMode = FVIL.PolarTrans.CoordinateMode.Left
					If ComboBoxInvert.SelectedIndex = 0 Then
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.X, m_SrcImage.Window.Y)
						TextBoxOriginInX.Text = (m_SrcImage.Window.X).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Y).ToString("0.0")
						m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width, m_SrcImage.Window.Width)
						TextBoxOriginOutX.Text = (m_SrcImage.Window.Width).ToString("0.0")
						TextBoxOriginOutY.Text = (m_SrcImage.Window.Width).ToString("0.0")
						m_PolarTransParam.Radius = m_SrcImage.Window.Width
						NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Width)
					Else
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.X, m_SrcImage.Window.Y)
						TextBoxOriginInX.Text = (m_SrcImage.Window.X).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Y).ToString("0.0")
					End If
				Case 3
					m_PolarTrans.Param.CoordinateMode = FVIL.PolarTrans.CoordinateMode.Right
					If ComboBoxInvert.SelectedIndex = 0 Then
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width, m_SrcImage.Window.Height)
						TextBoxOriginInX.Text = (m_SrcImage.Window.Width).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Height).ToString("0.0")
						m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width, m_SrcImage.Window.Width)
						TextBoxOriginOutX.Text = (m_SrcImage.Window.Width).ToString("0.0")
						TextBoxOriginOutY.Text = (m_SrcImage.Window.Width).ToString("0.0")
						m_PolarTransParam.Radius = m_SrcImage.Window.Width
						NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Width)
					Else
						m_PolarTransParam.OriginIn = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width / 2, m_SrcImage.Window.Height / 2)
						TextBoxOriginInX.Text = (m_SrcImage.Window.Width / 2).ToString("0.0")
						TextBoxOriginInY.Text = (m_SrcImage.Window.Height / 2).ToString("0.0")
					End If
			End Select
			' This block runs even when no case above matched, so an index of -1 still resets
			' Width and Height. For circle to rectangle it also resets OriginOut and Radius.
			If ComboBoxInvert.SelectedIndex = 0 Then
				m_PolarTransParam.Width = m_SrcImage.Window.Width
				NumericUpDownWidth.Value = CDec(m_SrcImage.Window.Width)
				m_PolarTransParam.Height = m_SrcImage.Window.Height
				NumericUpDownHeight.Value = CDec(m_SrcImage.Window.Height)
			Else
				m_PolarTransParam.Width = m_SrcImage.Window.Width / 2
				NumericUpDownWidth.Value = CDec(m_SrcImage.Window.Width / 2)
				m_PolarTransParam.Height = m_SrcImage.Window.Height / 2
				NumericUpDownHeight.Value = CDec(m_SrcImage.Window.Height / 2)
				m_PolarTransParam.OriginOut = New FVIL.Data.CFviPoint(m_SrcImage.Window.Width / 2, m_SrcImage.Window.Height / 2)
				TextBoxOriginOutX.Text = (m_SrcImage.Window.Width / 2).ToString("0.0")
				TextBoxOriginOutY.Text = (m_SrcImage.Window.Height / 2).ToString("0.0")
				m_PolarTransParam.Radius = m_SrcImage.Window.Width / 2
				NumericUpDownRadius.Value = CDec(m_SrcImage.Window.Width / 2)
			End If
		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Only X is edited here, so OriginIn is rebuilt from the parsed X and the parameter's current
	''' Y. Double.Parse uses the current culture, and text that is empty or not a number, such as
	''' partial input while typing, raises FormatException and shows its message.
	''' </summary>
	Private Sub TextBoxOriginInX_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxOriginInX.TextChanged
		Try
			Dim point = New FVIL.Data.CFviPoint
			point.X = Double.Parse(TextBoxOriginInX.Text)
			point.Y = m_PolarTransParam.OriginIn.Y
			m_PolarTransParam.OriginIn = point

		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' The mirror of the X handler: the current X is kept and Y is replaced with the parsed value.
	''' </summary>
	Private Sub TextBoxOriginInY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxOriginInY.TextChanged
		Try
			Dim point = New FVIL.Data.CFviPoint
			point.X = m_PolarTransParam.OriginIn.X
			point.Y = Double.Parse(TextBoxOriginInY.Text)
			m_PolarTransParam.OriginIn = point

		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub NumericUpDownWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownWidth.ValueChanged
		Try
			m_PolarTransParam.Width = Convert.ToDouble(NumericUpDownWidth.Value)
		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub NumericUpDownHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownHeight.ValueChanged
		Try
			m_PolarTransParam.Height = Convert.ToDouble(NumericUpDownHeight.Value)
		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Only X is edited here, so OriginOut is rebuilt from the parsed X and the parameter's current
	''' Y, with the same parse failure behaviour as the OriginIn boxes.
	''' </summary>
	Private Sub TextBoxOriginOutX_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxOriginOutX.TextChanged
		Try
			Dim point = New FVIL.Data.CFviPoint
			point.X = Double.Parse(TextBoxOriginOutX.Text)
			point.Y = m_PolarTransParam.OriginOut.Y
			m_PolarTransParam.OriginOut = point
		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Keeps OriginOut's X and replaces Y with the parsed text.
	''' </summary>
	Private Sub TextBoxOriginOutY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxOriginOutY.TextChanged
		Try
			Dim point = New FVIL.Data.CFviPoint
			point.X = m_PolarTransParam.OriginOut.X
			point.Y = Double.Parse(TextBoxOriginOutY.Text)
			m_PolarTransParam.OriginOut = point
		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' The radius follows the control, including the values that the load, direction and coordinate
	''' handlers write into it.
	''' </summary>
	Private Sub NumericUpDownRadius_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRadius.ValueChanged
		Try
			m_PolarTransParam.Radius = Convert.ToDouble(NumericUpDownRadius.Value)
		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Values below 0 become 0.0 and values of 359.9 or more become 359.9, so 400 shows as 359.9.
	''' Rewriting Text raises TextChanged again, and that second pass finds the value at the bound
	''' and sets the same angle, after which the text no longer changes.
	''' </summary>
	Private Sub TextBoxStartAngle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxStartAngle.TextChanged
		Try
			If Double.Parse(TextBoxStartAngle.Text) < 0 Then
				TextBoxStartAngle.Text = "0.0"
				m_PolarTransParam.StartAngle = New FVIL.Data.CFviAngle(0.0)
			ElseIf Double.Parse(TextBoxStartAngle.Text) >= 359.9 Then
				TextBoxStartAngle.Text = "359.9"
				m_PolarTransParam.StartAngle = New FVIL.Data.CFviAngle(359.9)
			Else
				m_PolarTransParam.StartAngle = New FVIL.Data.CFviAngle(Double.Parse(TextBoxStartAngle.Text))
			End If
		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' The sweep is clamped to -360 to 360, so negative sweeps are accepted and -500 becomes
	''' -360.0, while 360 itself passes through unchanged. As with the start angle, rewriting Text
	''' re-enters this handler once with the clamped value.
	''' </summary>
	Private Sub TextBoxRangeAngle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxRangeAngle.TextChanged
		Try
			If Double.Parse(TextBoxRangeAngle.Text) < -360.0 Then
				TextBoxRangeAngle.Text = "-360.0"
				m_PolarTransParam.RangeAngle = New FVIL.Data.CFviAngle(-360.0)
			ElseIf Double.Parse(TextBoxRangeAngle.Text) > 360.0 Then
				TextBoxRangeAngle.Text = "360.0"
				m_PolarTransParam.RangeAngle = New FVIL.Data.CFviAngle(360.0)
			Else
				m_PolarTransParam.RangeAngle = New FVIL.Data.CFviAngle(Double.Parse(TextBoxRangeAngle.Text))
			End If
		Catch errFvil As FVIL.CFviException
			MessageBox.Show(String.Format("ErrorCode={0}", errFvil.ErrorCode), _
			"Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errApp As Exception
			MessageBox.Show(errApp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub ButtonMag1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMag1.Click
		' Sets the zoom back to 1.0 whatever the current value is.
		CFviImageView1.Display.Magnification = 1.0
		CFviImageView1.Refresh()

	End Sub

	Private Sub ButtonFit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFit.Click
		CFviImageView1.FitImageSize()
		CFviImageView1.Refresh()

	End Sub

	Private Sub ButtonPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPlus.Click
		' Steps the zoom up by 0.5; this handler sets no upper bound.
		CFviImageView1.Display.Magnification += 0.5

		CFviImageView1.Refresh()
	End Sub

	''' <summary>
	''' Steps the zoom down by 0.5 but never to zero or below. 1.0 gives 0.5, 0.5 would give 0 and
	''' becomes 0.1, and 0.1 would give -0.4 and stays at 0.1.
	''' </summary>
	Private Sub ButtonMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMinus.Click
		Dim mag As Double = CFviImageView1.Display.Magnification

		mag -= 0.5
		If mag <= 0 Then
			mag = 0.1
		End If
		CFviImageView1.Display.Magnification = mag

		CFviImageView1.Refresh()
	End Sub

	Private Sub CheckBoxAscope_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAscope.CheckedChanged
		' The view's OverlayAscope is switched on or off to match the check box, then the view is
		' repainted.
		CFviImageView1.Display.OverlayAscope.Active = CheckBoxAscope.Checked
		CFviImageView1.Refresh()
	End Sub

End Class
