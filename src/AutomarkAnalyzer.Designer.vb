<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutomarkAnalyzer
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
	Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Friend WithEvents Command3 As System.Windows.Forms.Button
	Friend WithEvents Command5 As System.Windows.Forms.Button
	Friend WithEvents Command4 As System.Windows.Forms.Button
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Text3 As System.Windows.Forms.TextBox
	Friend WithEvents Slider2 As System.Windows.Forms.TrackBar
	Friend WithEvents Text6 As System.Windows.Forms.TextBox
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Text5 As System.Windows.Forms.TextBox
	Friend WithEvents Slider1 As System.Windows.Forms.TrackBar
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AutomarkAnalyzer))
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.CheckBox1 = New System.Windows.Forms.CheckBox()
		Me.CheckBox2 = New System.Windows.Forms.CheckBox()
		Me.CheckBox3 = New System.Windows.Forms.CheckBox()
		Me.ComboBox1 = New System.Windows.Forms.ComboBox()
		Me.Command3 = New System.Windows.Forms.Button()
		Me.Command5 = New System.Windows.Forms.Button()
		Me.Command4 = New System.Windows.Forms.Button()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Text3 = New System.Windows.Forms.TextBox()
		Me.Slider2 = New System.Windows.Forms.TrackBar()
		Me.Text6 = New System.Windows.Forms.TextBox()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Text5 = New System.Windows.Forms.TextBox()
		Me.Slider1 = New System.Windows.Forms.TrackBar()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.CheckBox6 = New System.Windows.Forms.CheckBox()
		Me.CheckBox4 = New System.Windows.Forms.CheckBox()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Slider2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Slider1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'PictureBox1
		'
		Me.PictureBox1.ErrorImage = Nothing
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(12, 0)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(110, 113)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.PictureBox1.TabIndex = 0
		Me.PictureBox1.TabStop = False
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(140, 0)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(286, 39)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "AutoMark Analyzer"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(150, 45)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(554, 19)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "AutoMark được thiết kế để chấm các phiếu trả lời trắc nghiệm được thiết kế sẳn "
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(35, 154)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(163, 19)
		Me.Label3.TabIndex = 3
		Me.Label3.Text = "Chọn mẫu phiếu trả lời"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Location = New System.Drawing.Point(150, 60)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(500, 19)
		Me.Label9.TabIndex = 9
		Me.Label9.Text = " (như mẫu phiếu dùng tốt nghiệp THPT). Phiếu in màu đỏ hoặc đen trắng "
		'
		'CheckBox1
		'
		Me.CheckBox1.AutoSize = True
		Me.CheckBox1.Location = New System.Drawing.Point(31, 315)
		Me.CheckBox1.Name = "CheckBox1"
		Me.CheckBox1.Size = New System.Drawing.Size(234, 23)
		Me.CheckBox1.TabIndex = 10
		Me.CheckBox1.Text = "Phân tích lại các đáp án đã có "
		Me.CheckBox1.UseVisualStyleBackColor = True
		'
		'CheckBox2
		'
		Me.CheckBox2.AutoSize = True
		Me.CheckBox2.Location = New System.Drawing.Point(375, 315)
		Me.CheckBox2.Name = "CheckBox2"
		Me.CheckBox2.Size = New System.Drawing.Size(236, 23)
		Me.CheckBox2.TabIndex = 11
		Me.CheckBox2.Text = "Phân tích lại các bài làm đã có"
		Me.CheckBox2.UseVisualStyleBackColor = True
		'
		'CheckBox3
		'
		Me.CheckBox3.AutoSize = True
		Me.CheckBox3.Checked = True
		Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckBox3.Location = New System.Drawing.Point(38, 132)
		Me.CheckBox3.Name = "CheckBox3"
		Me.CheckBox3.Size = New System.Drawing.Size(171, 23)
		Me.CheckBox3.TabIndex = 12
		Me.CheckBox3.Text = "Lưu ảnh vào thư mục"
		Me.CheckBox3.UseVisualStyleBackColor = True
		'
		'ComboBox1
		'
		Me.ComboBox1.FormattingEnabled = True
		Me.ComboBox1.Location = New System.Drawing.Point(220, 152)
		Me.ComboBox1.Name = "ComboBox1"
		Me.ComboBox1.Size = New System.Drawing.Size(147, 27)
		Me.ComboBox1.TabIndex = 16
		'
		'Command3
		'
		Me.Command3.Location = New System.Drawing.Point(712, 128)
		Me.Command3.Name = "Command3"
		Me.Command3.Size = New System.Drawing.Size(133, 27)
		Me.Command3.TabIndex = 20
		Me.Command3.Text = "Chọn thư mục"
		Me.Command3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Command3.UseVisualStyleBackColor = True
		'
		'Command5
		'
		Me.Command5.Location = New System.Drawing.Point(491, 360)
		Me.Command5.Name = "Command5"
		Me.Command5.Size = New System.Drawing.Size(121, 27)
		Me.Command5.TabIndex = 19
		Me.Command5.Text = "Thoát"
		Me.Command5.UseVisualStyleBackColor = True
		'
		'Command4
		'
		Me.Command4.Location = New System.Drawing.Point(229, 360)
		Me.Command4.Name = "Command4"
		Me.Command4.Size = New System.Drawing.Size(122, 27)
		Me.Command4.TabIndex = 18
		Me.Command4.Text = "Phân tích ảnh"
		Me.Command4.UseVisualStyleBackColor = True
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(150, 75)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(414, 19)
		Me.Label10.TabIndex = 21
		Me.Label10.Text = "được quét vào ở chế độ ảnh màu PPEG độ phân giải 100 dpi"
		'
		'Text3
		'
		Me.Text3.Location = New System.Drawing.Point(220, 129)
		Me.Text3.Name = "Text3"
		Me.Text3.Size = New System.Drawing.Size(484, 26)
		Me.Text3.TabIndex = 22
		'
		'Slider2
		'
		Me.Slider2.Location = New System.Drawing.Point(491, 262)
		Me.Slider2.Maximum = 100
		Me.Slider2.Minimum = 60
		Me.Slider2.Name = "Slider2"
		Me.Slider2.Size = New System.Drawing.Size(323, 56)
		Me.Slider2.TabIndex = 29
		Me.Slider2.Value = 75
		'
		'Text6
		'
		Me.Text6.Enabled = False
		Me.Text6.Location = New System.Drawing.Point(301, 272)
		Me.Text6.Name = "Text6"
		Me.Text6.Size = New System.Drawing.Size(40, 26)
		Me.Text6.TabIndex = 28
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(27, 275)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(255, 19)
		Me.Label11.TabIndex = 27
		Me.Label11.Text = "Chất lượng tô các ô tròn (% lấp đầy)"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Location = New System.Drawing.Point(371, 272)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(100, 19)
		Me.Label12.TabIndex = 26
		Me.Label12.Text = "Tô không đầy"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Location = New System.Drawing.Point(833, 272)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(55, 19)
		Me.Label13.TabIndex = 25
		Me.Label13.Text = "Tô đầy"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(43, 185)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(56, 19)
		Me.Label6.TabIndex = 30
		Me.Label6.Text = "Label6"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(27, 223)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(252, 19)
		Me.Label4.TabIndex = 31
		Me.Label4.Text = "Ngưỡng phân biệt điểm có/không tô"
		'
		'Text5
		'
		Me.Text5.Enabled = False
		Me.Text5.Location = New System.Drawing.Point(301, 220)
		Me.Text5.Name = "Text5"
		Me.Text5.Size = New System.Drawing.Size(41, 26)
		Me.Text5.TabIndex = 32
		'
		'Slider1
		'
		Me.Slider1.Location = New System.Drawing.Point(491, 216)
		Me.Slider1.Maximum = 220
		Me.Slider1.Minimum = 140
		Me.Slider1.Name = "Slider1"
		Me.Slider1.Size = New System.Drawing.Size(323, 56)
		Me.Slider1.TabIndex = 33
		Me.Slider1.Value = 170
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(371, 223)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(89, 19)
		Me.Label5.TabIndex = 34
		Me.Label5.Text = "Tô đen đậm"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(833, 220)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(88, 19)
		Me.Label7.TabIndex = 35
		Me.Label7.Text = "Tô đen nhạt"
		'
		'CheckBox6
		'
		Me.CheckBox6.AutoSize = True
		Me.CheckBox6.Location = New System.Drawing.Point(724, 315)
		Me.CheckBox6.Name = "CheckBox6"
		Me.CheckBox6.Size = New System.Drawing.Size(176, 23)
		Me.CheckBox6.TabIndex = 38
		Me.CheckBox6.Text = "Lấy ảnh nút có tô đen"
		Me.CheckBox6.UseVisualStyleBackColor = True
		'
		'CheckBox4
		'
		Me.CheckBox4.AutoSize = True
		Me.CheckBox4.Checked = True
		Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckBox4.Location = New System.Drawing.Point(405, 156)
		Me.CheckBox4.Name = "CheckBox4"
		Me.CheckBox4.Size = New System.Drawing.Size(159, 23)
		Me.CheckBox4.TabIndex = 39
		Me.CheckBox4.Text = "Lọc nhiễu ô tô đen"
		Me.CheckBox4.UseVisualStyleBackColor = True
		'
		'AutomarkAnalyzer
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(942, 392)
		Me.ControlBox = False
		Me.Controls.Add(Me.CheckBox4)
		Me.Controls.Add(Me.CheckBox6)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Slider1)
		Me.Controls.Add(Me.Text5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Slider2)
		Me.Controls.Add(Me.Text6)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.Text3)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Command3)
		Me.Controls.Add(Me.Command5)
		Me.Controls.Add(Me.Command4)
		Me.Controls.Add(Me.ComboBox1)
		Me.Controls.Add(Me.CheckBox3)
		Me.Controls.Add(Me.CheckBox2)
		Me.Controls.Add(Me.CheckBox1)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.PictureBox1)
		Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Name = "AutomarkAnalyzer"
		Me.Text = "Analyzer"
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Slider2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Slider1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
