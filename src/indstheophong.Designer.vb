Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class indstheophong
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
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents List4 As System.Windows.Forms.ListBox
	Public WithEvents List2 As System.Windows.Forms.ListBox
	Public WithEvents List3 As System.Windows.Forms.ListBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.List1 = New System.Windows.Forms.ListBox
		Me.List4 = New System.Windows.Forms.ListBox
		Me.List2 = New System.Windows.Forms.ListBox
		Me.List3 = New System.Windows.Forms.ListBox
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Text3 = New System.Windows.Forms.TextBox
		Me.Text4 = New System.Windows.Forms.TextBox
		Me.Command1 = New System.Windows.Forms.Button
		Me.Command2 = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.Label4.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(19, 4)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(460, 40)
		Me.Label4.TabIndex = 9
		Me.Label4.Text = "In danh sách thí sinh theo phòng thi"
		Me.Label1.Location = New System.Drawing.Point(19, 51)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(110, 27)
		Me.Label1.TabIndex = 10
		Me.Label1.Text = "Đơn vị"
		Me.List1.ItemHeight = 15
		Me.List1.Location = New System.Drawing.Point(140, 51)
		Me.List1.Name = "List1"
		Me.List1.Size = New System.Drawing.Size(250, 79)
		Me.List1.TabIndex = 0
		Me.List4.Location = New System.Drawing.Point(448, 51)
		Me.List4.Name = "List4"
		Me.List4.Size = New System.Drawing.Size(47, 4)
		Me.List4.TabIndex = 17
		Me.List4.Visible = False
		Me.Label2.Location = New System.Drawing.Point(19, 140)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(110, 27)
		Me.Label2.TabIndex = 11
		Me.Label2.Text = "Phòng thi"
		Me.List2.ItemHeight = 15
		Me.List2.Location = New System.Drawing.Point(140, 140)
		Me.List2.Name = "List2"
		Me.List2.Size = New System.Drawing.Size(80, 79)
		Me.List2.TabIndex = 1
		Me.Label3.Location = New System.Drawing.Point(230, 140)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(60, 27)
		Me.Label3.TabIndex = 12
		Me.Label3.Text = "Môn thi"
		Me.List3.ItemHeight = 15
		Me.List3.Location = New System.Drawing.Point(290, 140)
		Me.List3.Name = "List3"
		Me.List3.Size = New System.Drawing.Size(190, 79)
		Me.List3.TabIndex = 2
		Me.Label5.Location = New System.Drawing.Point(19, 230)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(110, 27)
		Me.Label5.TabIndex = 13
		Me.Label5.Text = "Kỳ thi"
		Me.Text2.Location = New System.Drawing.Point(140, 230)
		Me.Text2.Name = "Text2"
		Me.Text2.Size = New System.Drawing.Size(340, 22)
		Me.Text2.TabIndex = 3
		Me.Label6.Location = New System.Drawing.Point(19, 260)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(110, 27)
		Me.Label6.TabIndex = 14
		Me.Label6.Text = "Năm học"
		Me.Text3.Location = New System.Drawing.Point(140, 260)
		Me.Text3.Name = "Text3"
		Me.Text3.Size = New System.Drawing.Size(120, 22)
		Me.Text3.TabIndex = 4
		Me.Label7.Location = New System.Drawing.Point(19, 290)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(120, 27)
		Me.Label7.TabIndex = 15
		Me.Label7.Text = "Đơn vị (tiêu đề)"
		Me.Text4.Location = New System.Drawing.Point(140, 290)
		Me.Text4.Name = "Text4"
		Me.Text4.Size = New System.Drawing.Size(340, 22)
		Me.Text4.TabIndex = 5
		Me.Command1.Location = New System.Drawing.Point(140, 330)
		Me.Command1.Name = "Command1"
		Me.Command1.Size = New System.Drawing.Size(122, 35)
		Me.Command1.TabIndex = 6
		Me.Command1.Text = "In danh sách"
		Me.Command1.UseVisualStyleBackColor = False
		Me.Command2.Location = New System.Drawing.Point(358, 330)
		Me.Command2.Name = "Command2"
		Me.Command2.Size = New System.Drawing.Size(122, 35)
		Me.Command2.TabIndex = 7
		Me.Command2.Text = "Thoát"
		Me.Command2.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(506, 380)
		Me.Controls.Add(Label4)
		Me.Controls.Add(Label1)
		Me.Controls.Add(List1)
		Me.Controls.Add(List4)
		Me.Controls.Add(Label2)
		Me.Controls.Add(List2)
		Me.Controls.Add(Label3)
		Me.Controls.Add(List3)
		Me.Controls.Add(Label5)
		Me.Controls.Add(Text2)
		Me.Controls.Add(Label6)
		Me.Controls.Add(Text3)
		Me.Controls.Add(Label7)
		Me.Controls.Add(Text4)
		Me.Controls.Add(Command1)
		Me.Controls.Add(Command2)
		Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "indstheophong"
		Me.ShowInTaskbar = False
		Me.Text = "DS thí sinh theo phòng"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region
End Class
