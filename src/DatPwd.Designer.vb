<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class DatPwd
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Command1 = New System.Windows.Forms.Button
		Me.Command2 = New System.Windows.Forms.Button
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me._Label1_0 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me._Label1_1 = New System.Windows.Forms.Label
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Label6 = New System.Windows.Forms.Label
		Me.Key = New System.Windows.Forms.TextBox
		Me.dateKey = New System.Windows.Forms.TextBox
		Me.Mkhau1 = New System.Windows.Forms.TextBox
		Me.Mkhau2 = New System.Windows.Forms.TextBox
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(78, 248)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(122, 35)
		Me.Command1.TabIndex = 4
		Me.Command1.Text = "Lưu"
		Me.Command1.UseVisualStyleBackColor = False
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(340, 248)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(122, 35)
		Me.Command2.TabIndex = 5
		Me.Command2.Text = "Thoát"
		Me.Command2.UseVisualStyleBackColor = False
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label5.Location = New System.Drawing.Point(24, 131)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(535, 27)
		Me.Label5.TabIndex = 10
		Me.Label5.Text = "Nếu dùng khoá là ""TEST VERSION"", bạn sẽ được 10 lần thử, mỗi lần chấm 2 bài"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(54, 9)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(494, 48)
		Me.Label4.TabIndex = 9
		Me.Label4.Text = "AutoMark hân hạnh được phục vụ"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(24, 76)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(215, 18)
		Me.Label3.TabIndex = 8
		Me.Label3.Text = "Vui lòng nhập khóa sản phẩm (*)"
		'
		'_Label1_0
		'
		Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
		Me._Label1_0.Location = New System.Drawing.Point(24, 158)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(151, 27)
		Me._Label1_0.TabIndex = 7
		Me._Label1_0.Text = "Tạo mật khẩu đăng nhập"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(101, 212)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(138, 27)
		Me.Label2.TabIndex = 6
		Me.Label2.Text = "Lặp lại mật khẩu"
		'
		'_Label1_1
		'
		Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
		Me._Label1_1.Location = New System.Drawing.Point(156, 185)
		Me._Label1_1.Name = "_Label1_1"
		Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_1.Size = New System.Drawing.Size(83, 27)
		Me._Label1_1.TabIndex = 5
		Me._Label1_1.Text = "Mật khẩu"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(24, 98)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(182, 19)
		Me.Label6.TabIndex = 11
		Me.Label6.Text = "Ngày của Licence này (*)"
		'
		'Key
		'
		Me.Key.Location = New System.Drawing.Point(245, 68)
		Me.Key.Name = "Key"
		Me.Key.Size = New System.Drawing.Size(282, 26)
		Me.Key.TabIndex = 12
		Me.Key.Text = "TEST VERSION"
		'
		'dateKey
		'
		Me.dateKey.ForeColor = System.Drawing.SystemColors.ActiveBorder
		Me.dateKey.Location = New System.Drawing.Point(245, 95)
		Me.dateKey.Name = "dateKey"
		Me.dateKey.Size = New System.Drawing.Size(156, 26)
		Me.dateKey.TabIndex = 13
		Me.dateKey.Text = "<dd/mm/yyyy>"
		'
		'Mkhau1
		'
		Me.Mkhau1.Location = New System.Drawing.Point(245, 181)
		Me.Mkhau1.Name = "Mkhau1"
		Me.Mkhau1.Size = New System.Drawing.Size(150, 26)
		Me.Mkhau1.TabIndex = 14
		'
		'Mkhau2
		'
		Me.Mkhau2.Location = New System.Drawing.Point(245, 213)
		Me.Mkhau2.Name = "Mkhau2"
		Me.Mkhau2.Size = New System.Drawing.Size(148, 26)
		Me.Mkhau2.TabIndex = 15
		'
		'DatPwd
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(600, 297)
		Me.ControlBox = False
		Me.Controls.Add(Me.Mkhau2)
		Me.Controls.Add(Me.Mkhau1)
		Me.Controls.Add(Me.dateKey)
		Me.Controls.Add(Me.Key)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me._Label1_0)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me._Label1_1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "DatPwd"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "First run"
		Me.TopMost = True
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Key As System.Windows.Forms.TextBox
	Friend WithEvents dateKey As System.Windows.Forms.TextBox
	Friend WithEvents Mkhau1 As System.Windows.Forms.TextBox
	Friend WithEvents Mkhau2 As System.Windows.Forms.TextBox
#End Region
End Class
