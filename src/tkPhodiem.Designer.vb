<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class tkPhodiem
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
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents List4 As System.Windows.Forms.ListBox
	Public WithEvents List3 As System.Windows.Forms.ListBox
	Public WithEvents List2 As System.Windows.Forms.ListBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Command3 = New System.Windows.Forms.Button
		Me.List4 = New System.Windows.Forms.ListBox
		Me.List3 = New System.Windows.Forms.ListBox
		Me.List2 = New System.Windows.Forms.ListBox
		Me.Command1 = New System.Windows.Forms.Button
		Me.Command2 = New System.Windows.Forms.Button
		Me.List1 = New System.Windows.Forms.ListBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.Command3.BackColor = System.Drawing.SystemColors.Control
		Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command3.Location = New System.Drawing.Point(196, 198)
		Me.Command3.Name = "Command3"
		Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command3.Size = New System.Drawing.Size(132, 35)
		Me.Command3.TabIndex = 3
		Me.Command3.Text = "TK tổng hợp"
		Me.Command3.UseVisualStyleBackColor = False
		Me.List4.BackColor = System.Drawing.SystemColors.Window
		Me.List4.Cursor = System.Windows.Forms.Cursors.Default
		Me.List4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.List4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List4.ItemHeight = 18
		Me.List4.Location = New System.Drawing.Point(448, 51)
		Me.List4.Name = "List4"
		Me.List4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List4.Size = New System.Drawing.Size(47, 4)
		Me.List4.TabIndex = 9
		Me.List4.Visible = False
		Me.List3.BackColor = System.Drawing.SystemColors.Window
		Me.List3.Cursor = System.Windows.Forms.Cursors.Default
		Me.List3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List3.ItemHeight = 19
		Me.List3.Location = New System.Drawing.Point(140, 51)
		Me.List3.Name = "List3"
		Me.List3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List3.Size = New System.Drawing.Size(346, 61)
		Me.List3.TabIndex = 0
		Me.List2.BackColor = System.Drawing.SystemColors.Window
		Me.List2.Cursor = System.Windows.Forms.Cursors.Default
		Me.List2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.List2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List2.ItemHeight = 16
		Me.List2.Location = New System.Drawing.Point(19, 156)
		Me.List2.Name = "List2"
		Me.List2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List2.Size = New System.Drawing.Size(56, 4)
		Me.List2.TabIndex = 7
		Me.List2.Visible = False
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(47, 198)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(122, 35)
		Me.Command1.TabIndex = 2
		Me.Command1.Text = "Phổ điểm"
		Me.Command1.UseVisualStyleBackColor = False
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(364, 198)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(122, 35)
		Me.Command2.TabIndex = 4
		Me.Command2.Text = "Thoát"
		Me.Command2.UseVisualStyleBackColor = False
		Me.List1.BackColor = System.Drawing.SystemColors.Window
		Me.List1.Cursor = System.Windows.Forms.Cursors.Default
		Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List1.ItemHeight = 19
		Me.List1.Location = New System.Drawing.Point(140, 122)
		Me.List1.Name = "List1"
		Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List1.Size = New System.Drawing.Size(346, 61)
		Me.List1.TabIndex = 1
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(19, 51)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(85, 27)
		Me.Label1.TabIndex = 8
		Me.Label1.Text = "Tên đơn vị"
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(53, 4)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(352, 44)
		Me.Label4.TabIndex = 6
		Me.Label4.Text = "Chọn môn để thống kê"
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(19, 122)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(113, 27)
		Me.Label5.TabIndex = 5
		Me.Label5.Text = "Tên môn thi"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(506, 245)
		Me.ControlBox = False
		Me.Controls.Add(Command3)
		Me.Controls.Add(List4)
		Me.Controls.Add(List3)
		Me.Controls.Add(List2)
		Me.Controls.Add(Command1)
		Me.Controls.Add(Command2)
		Me.Controls.Add(List1)
		Me.Controls.Add(Label1)
		Me.Controls.Add(Label4)
		Me.Controls.Add(Label5)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "tkPhodiem"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Statistics"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
