Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PolarTrans
	Inherits System.Windows.Forms.Form

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer

	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使用して変更できます。  
	'コード エディターを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PolarTrans))
		Me.CFviImageView1 = New FVIL.Forms.CFviImageView()
		Me.ButtonLoadFile = New System.Windows.Forms.Button()
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.ButtonExecute = New System.Windows.Forms.Button()
		Me.ButtonSaveImage = New System.Windows.Forms.Button()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.TextBoxRangeAngle = New System.Windows.Forms.TextBox()
		Me.TextBoxStartAngle = New System.Windows.Forms.TextBox()
		Me.NumericUpDownRadius = New System.Windows.Forms.NumericUpDown()
		Me.ComboBoxCoordinateMode = New System.Windows.Forms.ComboBox()
		Me.ComboBoxSamplingMode = New System.Windows.Forms.ComboBox()
		Me.ComboBoxClearBack = New System.Windows.Forms.ComboBox()
		Me.ComboBoxInvert = New System.Windows.Forms.ComboBox()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.GroupBox4 = New System.Windows.Forms.GroupBox()
		Me.TextBoxOriginOutY = New System.Windows.Forms.TextBox()
		Me.TextBoxOriginOutX = New System.Windows.Forms.TextBox()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.GroupBox3 = New System.Windows.Forms.GroupBox()
		Me.NumericUpDownHeight = New System.Windows.Forms.NumericUpDown()
		Me.NumericUpDownWidth = New System.Windows.Forms.NumericUpDown()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.TextBoxOriginInY = New System.Windows.Forms.TextBox()
		Me.TextBoxOriginInX = New System.Windows.Forms.TextBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.GroupBox5 = New System.Windows.Forms.GroupBox()
		Me.RadioButtonDisplayDst = New System.Windows.Forms.RadioButton()
		Me.RadioButtonDisplaySrc = New System.Windows.Forms.RadioButton()
		Me.GroupBox6 = New System.Windows.Forms.GroupBox()
		Me.ButtonMinus = New System.Windows.Forms.Button()
		Me.ButtonPlus = New System.Windows.Forms.Button()
		Me.ButtonFit = New System.Windows.Forms.Button()
		Me.ButtonMag1 = New System.Windows.Forms.Button()
		Me.CheckBoxAscope = New System.Windows.Forms.CheckBox()
		Me.GroupBox1.SuspendLayout()
		CType(Me.NumericUpDownRadius, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox4.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		CType(Me.NumericUpDownHeight, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NumericUpDownWidth, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.SuspendLayout()
		'
		'CFviImageView1
		'
		Me.CFviImageView1.Display = CType(resources.GetObject("CFviImageView1.Display"), FVIL.GDI.CFviDisplay)
		Me.CFviImageView1.Location = New System.Drawing.Point(284, 12)
		Me.CFviImageView1.Name = "CFviImageView1"
		Me.CFviImageView1.Size = New System.Drawing.Size(678, 631)
		Me.CFviImageView1.TabIndex = 0
		'
		'ButtonLoadFile
		'
		Me.ButtonLoadFile.Location = New System.Drawing.Point(12, 12)
		Me.ButtonLoadFile.Name = "ButtonLoadFile"
		Me.ButtonLoadFile.Size = New System.Drawing.Size(110, 23)
		Me.ButtonLoadFile.TabIndex = 1
		Me.ButtonLoadFile.Text = "Load File"
		Me.ButtonLoadFile.UseVisualStyleBackColor = True
		'
		'OpenFileDialog1
		'
		Me.OpenFileDialog1.FileName = "OpenFileDialog1"
		'
		'ButtonExecute
		'
		Me.ButtonExecute.Location = New System.Drawing.Point(12, 616)
		Me.ButtonExecute.Name = "ButtonExecute"
		Me.ButtonExecute.Size = New System.Drawing.Size(110, 23)
		Me.ButtonExecute.TabIndex = 2
		Me.ButtonExecute.Text = "極座標変換実行"
		Me.ButtonExecute.UseVisualStyleBackColor = True
		'
		'ButtonSaveImage
		'
		Me.ButtonSaveImage.Location = New System.Drawing.Point(159, 616)
		Me.ButtonSaveImage.Name = "ButtonSaveImage"
		Me.ButtonSaveImage.Size = New System.Drawing.Size(110, 23)
		Me.ButtonSaveImage.TabIndex = 3
		Me.ButtonSaveImage.Text = "Save Image"
		Me.ButtonSaveImage.UseVisualStyleBackColor = True
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.TextBoxRangeAngle)
		Me.GroupBox1.Controls.Add(Me.TextBoxStartAngle)
		Me.GroupBox1.Controls.Add(Me.NumericUpDownRadius)
		Me.GroupBox1.Controls.Add(Me.ComboBoxCoordinateMode)
		Me.GroupBox1.Controls.Add(Me.ComboBoxSamplingMode)
		Me.GroupBox1.Controls.Add(Me.ComboBoxClearBack)
		Me.GroupBox1.Controls.Add(Me.ComboBoxInvert)
		Me.GroupBox1.Controls.Add(Me.Label13)
		Me.GroupBox1.Controls.Add(Me.Label12)
		Me.GroupBox1.Controls.Add(Me.Label11)
		Me.GroupBox1.Controls.Add(Me.GroupBox4)
		Me.GroupBox1.Controls.Add(Me.GroupBox3)
		Me.GroupBox1.Controls.Add(Me.GroupBox2)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Location = New System.Drawing.Point(11, 49)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(258, 398)
		Me.GroupBox1.TabIndex = 4
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Parameter"
		'
		'TextBoxRangeAngle
		'
		Me.TextBoxRangeAngle.Location = New System.Drawing.Point(134, 364)
		Me.TextBoxRangeAngle.Name = "TextBoxRangeAngle"
		Me.TextBoxRangeAngle.Size = New System.Drawing.Size(110, 19)
		Me.TextBoxRangeAngle.TabIndex = 15
		Me.TextBoxRangeAngle.Text = "360.0"
		Me.TextBoxRangeAngle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TextBoxStartAngle
		'
		Me.TextBoxStartAngle.Location = New System.Drawing.Point(134, 339)
		Me.TextBoxStartAngle.Name = "TextBoxStartAngle"
		Me.TextBoxStartAngle.Size = New System.Drawing.Size(110, 19)
		Me.TextBoxStartAngle.TabIndex = 14
		Me.TextBoxStartAngle.Text = "0.0"
		Me.TextBoxStartAngle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'NumericUpDownRadius
		'
		Me.NumericUpDownRadius.Location = New System.Drawing.Point(134, 314)
		Me.NumericUpDownRadius.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
		Me.NumericUpDownRadius.Name = "NumericUpDownRadius"
		Me.NumericUpDownRadius.Size = New System.Drawing.Size(110, 19)
		Me.NumericUpDownRadius.TabIndex = 0
		Me.NumericUpDownRadius.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ComboBoxCoordinateMode
		'
		Me.ComboBoxCoordinateMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBoxCoordinateMode.FormattingEnabled = True
		Me.ComboBoxCoordinateMode.Location = New System.Drawing.Point(134, 96)
		Me.ComboBoxCoordinateMode.Name = "ComboBoxCoordinateMode"
		Me.ComboBoxCoordinateMode.Size = New System.Drawing.Size(110, 20)
		Me.ComboBoxCoordinateMode.TabIndex = 13
		'
		'ComboBoxSamplingMode
		'
		Me.ComboBoxSamplingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBoxSamplingMode.FormattingEnabled = True
		Me.ComboBoxSamplingMode.Location = New System.Drawing.Point(134, 70)
		Me.ComboBoxSamplingMode.Name = "ComboBoxSamplingMode"
		Me.ComboBoxSamplingMode.Size = New System.Drawing.Size(110, 20)
		Me.ComboBoxSamplingMode.TabIndex = 12
		'
		'ComboBoxClearBack
		'
		Me.ComboBoxClearBack.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBoxClearBack.FormattingEnabled = True
		Me.ComboBoxClearBack.Location = New System.Drawing.Point(134, 44)
		Me.ComboBoxClearBack.Name = "ComboBoxClearBack"
		Me.ComboBoxClearBack.Size = New System.Drawing.Size(110, 20)
		Me.ComboBoxClearBack.TabIndex = 11
		'
		'ComboBoxInvert
		'
		Me.ComboBoxInvert.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBoxInvert.FormattingEnabled = True
		Me.ComboBoxInvert.Location = New System.Drawing.Point(134, 18)
		Me.ComboBoxInvert.Name = "ComboBoxInvert"
		Me.ComboBoxInvert.Size = New System.Drawing.Size(110, 20)
		Me.ComboBoxInvert.TabIndex = 10
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Location = New System.Drawing.Point(10, 367)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(101, 12)
		Me.Label13.TabIndex = 9
		Me.Label13.Text = "円形領域回転範囲"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Location = New System.Drawing.Point(10, 342)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(125, 12)
		Me.Label12.TabIndex = 8
		Me.Label12.Text = "円形領域回転開始角度"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(10, 316)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(77, 12)
		Me.Label11.TabIndex = 7
		Me.Label11.Text = "円形領域半径"
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.TextBoxOriginOutY)
		Me.GroupBox4.Controls.Add(Me.TextBoxOriginOutX)
		Me.GroupBox4.Controls.Add(Me.Label10)
		Me.GroupBox4.Controls.Add(Me.Label9)
		Me.GroupBox4.Location = New System.Drawing.Point(10, 250)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(240, 58)
		Me.GroupBox4.TabIndex = 6
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "円形領域の回転中心座標"
		'
		'TextBoxOriginOutY
		'
		Me.TextBoxOriginOutY.Location = New System.Drawing.Point(166, 23)
		Me.TextBoxOriginOutY.Name = "TextBoxOriginOutY"
		Me.TextBoxOriginOutY.Size = New System.Drawing.Size(66, 19)
		Me.TextBoxOriginOutY.TabIndex = 7
		Me.TextBoxOriginOutY.Text = "0.0"
		Me.TextBoxOriginOutY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TextBoxOriginOutX
		'
		Me.TextBoxOriginOutX.Location = New System.Drawing.Point(52, 23)
		Me.TextBoxOriginOutX.Name = "TextBoxOriginOutX"
		Me.TextBoxOriginOutX.Size = New System.Drawing.Size(66, 19)
		Me.TextBoxOriginOutX.TabIndex = 14
		Me.TextBoxOriginOutX.Text = "0.0"
		Me.TextBoxOriginOutX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(124, 26)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(36, 12)
		Me.Label10.TabIndex = 1
		Me.Label10.Text = "Y座標"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Location = New System.Drawing.Point(10, 26)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(36, 12)
		Me.Label9.TabIndex = 0
		Me.Label9.Text = "X座標"
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.NumericUpDownHeight)
		Me.GroupBox3.Controls.Add(Me.NumericUpDownWidth)
		Me.GroupBox3.Controls.Add(Me.Label8)
		Me.GroupBox3.Controls.Add(Me.Label7)
		Me.GroupBox3.Location = New System.Drawing.Point(10, 186)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(240, 58)
		Me.GroupBox3.TabIndex = 5
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "矩形領域サイズ"
		'
		'NumericUpDownHeight
		'
		Me.NumericUpDownHeight.Location = New System.Drawing.Point(168, 22)
		Me.NumericUpDownHeight.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
		Me.NumericUpDownHeight.Name = "NumericUpDownHeight"
		Me.NumericUpDownHeight.Size = New System.Drawing.Size(66, 19)
		Me.NumericUpDownHeight.TabIndex = 0
		Me.NumericUpDownHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'NumericUpDownWidth
		'
		Me.NumericUpDownWidth.Location = New System.Drawing.Point(52, 22)
		Me.NumericUpDownWidth.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
		Me.NumericUpDownWidth.Name = "NumericUpDownWidth"
		Me.NumericUpDownWidth.Size = New System.Drawing.Size(66, 19)
		Me.NumericUpDownWidth.TabIndex = 7
		Me.NumericUpDownWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(124, 26)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(25, 12)
		Me.Label8.TabIndex = 1
		Me.Label8.Text = "高さ"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(10, 24)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(17, 12)
		Me.Label7.TabIndex = 0
		Me.Label7.Text = "幅"
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.TextBoxOriginInY)
		Me.GroupBox2.Controls.Add(Me.TextBoxOriginInX)
		Me.GroupBox2.Controls.Add(Me.Label6)
		Me.GroupBox2.Controls.Add(Me.Label5)
		Me.GroupBox2.Location = New System.Drawing.Point(10, 122)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(240, 58)
		Me.GroupBox2.TabIndex = 4
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "矩形領域の基準座標"
		'
		'TextBoxOriginInY
		'
		Me.TextBoxOriginInY.Location = New System.Drawing.Point(166, 23)
		Me.TextBoxOriginInY.Name = "TextBoxOriginInY"
		Me.TextBoxOriginInY.Size = New System.Drawing.Size(66, 19)
		Me.TextBoxOriginInY.TabIndex = 3
		Me.TextBoxOriginInY.Text = "0.0"
		Me.TextBoxOriginInY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TextBoxOriginInX
		'
		Me.TextBoxOriginInX.Location = New System.Drawing.Point(52, 23)
		Me.TextBoxOriginInX.Name = "TextBoxOriginInX"
		Me.TextBoxOriginInX.Size = New System.Drawing.Size(66, 19)
		Me.TextBoxOriginInX.TabIndex = 2
		Me.TextBoxOriginInX.Text = "0.0"
		Me.TextBoxOriginInX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(124, 26)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(36, 12)
		Me.Label6.TabIndex = 1
		Me.Label6.Text = "Y座標"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(10, 26)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(36, 12)
		Me.Label5.TabIndex = 0
		Me.Label5.Text = "X座標"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(10, 99)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(81, 12)
		Me.Label4.TabIndex = 3
		Me.Label4.Text = "基準座標モード"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(10, 73)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(77, 12)
		Me.Label3.TabIndex = 2
		Me.Label3.Text = "濃度補間方法"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(10, 47)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(53, 12)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "背景処理"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(10, 21)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(53, 12)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "変換方向"
		'
		'GroupBox5
		'
		Me.GroupBox5.Controls.Add(Me.RadioButtonDisplayDst)
		Me.GroupBox5.Controls.Add(Me.RadioButtonDisplaySrc)
		Me.GroupBox5.Location = New System.Drawing.Point(12, 453)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(257, 58)
		Me.GroupBox5.TabIndex = 5
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "表示画像"
		'
		'RadioButtonDisplayDst
		'
		Me.RadioButtonDisplayDst.AutoSize = True
		Me.RadioButtonDisplayDst.Location = New System.Drawing.Point(135, 27)
		Me.RadioButtonDisplayDst.Name = "RadioButtonDisplayDst"
		Me.RadioButtonDisplayDst.Size = New System.Drawing.Size(71, 16)
		Me.RadioButtonDisplayDst.TabIndex = 1
		Me.RadioButtonDisplayDst.TabStop = True
		Me.RadioButtonDisplayDst.Text = "出力画像"
		Me.RadioButtonDisplayDst.UseVisualStyleBackColor = True
		'
		'RadioButtonDisplaySrc
		'
		Me.RadioButtonDisplaySrc.AutoSize = True
		Me.RadioButtonDisplaySrc.Checked = True
		Me.RadioButtonDisplaySrc.Location = New System.Drawing.Point(13, 27)
		Me.RadioButtonDisplaySrc.Name = "RadioButtonDisplaySrc"
		Me.RadioButtonDisplaySrc.Size = New System.Drawing.Size(71, 16)
		Me.RadioButtonDisplaySrc.TabIndex = 0
		Me.RadioButtonDisplaySrc.TabStop = True
		Me.RadioButtonDisplaySrc.Text = "入力画像"
		Me.RadioButtonDisplaySrc.UseVisualStyleBackColor = True
		'
		'GroupBox6
		'
		Me.GroupBox6.Controls.Add(Me.ButtonMinus)
		Me.GroupBox6.Controls.Add(Me.ButtonPlus)
		Me.GroupBox6.Controls.Add(Me.ButtonFit)
		Me.GroupBox6.Controls.Add(Me.ButtonMag1)
		Me.GroupBox6.Location = New System.Drawing.Point(12, 543)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.Size = New System.Drawing.Size(257, 58)
		Me.GroupBox6.TabIndex = 6
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "Display Size"
		'
		'ButtonMinus
		'
		Me.ButtonMinus.Location = New System.Drawing.Point(198, 22)
		Me.ButtonMinus.Name = "ButtonMinus"
		Me.ButtonMinus.Size = New System.Drawing.Size(45, 23)
		Me.ButtonMinus.TabIndex = 3
		Me.ButtonMinus.Text = "-"
		Me.ButtonMinus.UseVisualStyleBackColor = True
		'
		'ButtonPlus
		'
		Me.ButtonPlus.Location = New System.Drawing.Point(137, 22)
		Me.ButtonPlus.Name = "ButtonPlus"
		Me.ButtonPlus.Size = New System.Drawing.Size(45, 23)
		Me.ButtonPlus.TabIndex = 2
		Me.ButtonPlus.Text = "+"
		Me.ButtonPlus.UseVisualStyleBackColor = True
		'
		'ButtonFit
		'
		Me.ButtonFit.Location = New System.Drawing.Point(76, 22)
		Me.ButtonFit.Name = "ButtonFit"
		Me.ButtonFit.Size = New System.Drawing.Size(45, 23)
		Me.ButtonFit.TabIndex = 1
		Me.ButtonFit.Text = "Fit"
		Me.ButtonFit.UseVisualStyleBackColor = True
		'
		'ButtonMag1
		'
		Me.ButtonMag1.Location = New System.Drawing.Point(15, 22)
		Me.ButtonMag1.Name = "ButtonMag1"
		Me.ButtonMag1.Size = New System.Drawing.Size(45, 23)
		Me.ButtonMag1.TabIndex = 0
		Me.ButtonMag1.Text = "x1"
		Me.ButtonMag1.UseVisualStyleBackColor = True
		'
		'CheckBoxAscope
		'
		Me.CheckBoxAscope.AutoSize = True
		Me.CheckBoxAscope.Location = New System.Drawing.Point(25, 517)
		Me.CheckBoxAscope.Name = "CheckBoxAscope"
		Me.CheckBoxAscope.Size = New System.Drawing.Size(62, 16)
		Me.CheckBoxAscope.TabIndex = 7
		Me.CheckBoxAscope.Text = "Ascope"
		Me.CheckBoxAscope.UseVisualStyleBackColor = True
		'
		'PolarTrans
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(974, 655)
		Me.Controls.Add(Me.CheckBoxAscope)
		Me.Controls.Add(Me.GroupBox6)
		Me.Controls.Add(Me.GroupBox5)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.ButtonSaveImage)
		Me.Controls.Add(Me.ButtonExecute)
		Me.Controls.Add(Me.ButtonLoadFile)
		Me.Controls.Add(Me.CFviImageView1)
		Me.Name = "PolarTrans"
		Me.Text = "PolarTrans"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		CType(Me.NumericUpDownRadius, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox3.PerformLayout()
		CType(Me.NumericUpDownHeight, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NumericUpDownWidth, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.GroupBox5.ResumeLayout(False)
		Me.GroupBox5.PerformLayout()
		Me.GroupBox6.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents CFviImageView1 As FVIL.Forms.CFviImageView
	Friend WithEvents ButtonLoadFile As System.Windows.Forms.Button
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents ButtonExecute As System.Windows.Forms.Button
	Friend WithEvents ButtonSaveImage As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents TextBoxRangeAngle As System.Windows.Forms.TextBox
	Friend WithEvents TextBoxStartAngle As System.Windows.Forms.TextBox
	Friend WithEvents NumericUpDownRadius As System.Windows.Forms.NumericUpDown
	Friend WithEvents ComboBoxCoordinateMode As System.Windows.Forms.ComboBox
	Friend WithEvents ComboBoxSamplingMode As System.Windows.Forms.ComboBox
	Friend WithEvents ComboBoxClearBack As System.Windows.Forms.ComboBox
	Friend WithEvents ComboBoxInvert As System.Windows.Forms.ComboBox
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents TextBoxOriginOutY As System.Windows.Forms.TextBox
	Friend WithEvents TextBoxOriginOutX As System.Windows.Forms.TextBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents NumericUpDownHeight As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDownWidth As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents TextBoxOriginInY As System.Windows.Forms.TextBox
	Friend WithEvents TextBoxOriginInX As System.Windows.Forms.TextBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents RadioButtonDisplayDst As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButtonDisplaySrc As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
	Friend WithEvents ButtonMinus As System.Windows.Forms.Button
	Friend WithEvents ButtonPlus As System.Windows.Forms.Button
	Friend WithEvents ButtonFit As System.Windows.Forms.Button
	Friend WithEvents ButtonMag1 As System.Windows.Forms.Button
	Friend WithEvents CheckBoxAscope As System.Windows.Forms.CheckBox

End Class
