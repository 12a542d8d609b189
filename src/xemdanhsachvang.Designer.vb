Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class xemdanhsachvang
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
	Public WithEvents List2 As System.Windows.Forms.ListBox
	Public WithEvents List3 As System.Windows.Forms.ListBox
	Public WithEvents List4 As System.Windows.Forms.ListBox
	Public WithEvents DataGridView1 As System.Windows.Forms.DataGridView
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.List1 = New System.Windows.Forms.ListBox
		Me.List2 = New System.Windows.Forms.ListBox
		Me.List3 = New System.Windows.Forms.ListBox
		Me.List4 = New System.Windows.Forms.ListBox
		Me.DataGridView1 = New System.Windows.Forms.DataGridView
		Me.Command1 = New System.Windows.Forms.Button
		Me.Command2 = New System.Windows.Forms.Button
		Me.Command3 = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Label4.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(19, 4)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(560, 40)
		Me.Label4.TabIndex = 8
		Me.Label4.Text = "Danh sách thí sinh vắng thi"
		Me.Label1.Location = New System.Drawing.Point(19, 51)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(80, 27)
		Me.Label1.TabIndex = 9
		Me.Label1.Text = "Đơn vị"
		Me.List1.Location = New System.Drawing.Point(100, 51)
		Me.List1.Name = "List1"
		Me.List1.Size = New System.Drawing.Size(250, 79)
		Me.List1.TabIndex = 0
		Me.List1.ItemHeight = 15
		Me.List2.Location = New System.Drawing.Point(19, 100)
		Me.List2.Name = "List2"
		Me.List2.Size = New System.Drawing.Size(47, 4)
		Me.List2.TabIndex = 12
		Me.List2.Visible = False
		Me.Label2.Location = New System.Drawing.Point(370, 51)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(70, 27)
		Me.Label2.TabIndex = 10
		Me.Label2.Text = "Môn thi"
		Me.List3.Location = New System.Drawing.Point(440, 51)
		Me.List3.Name = "List3"
		Me.List3.Size = New System.Drawing.Size(220, 79)
		Me.List3.TabIndex = 1
		Me.List3.ItemHeight = 15
		Me.List4.Location = New System.Drawing.Point(370, 100)
		Me.List4.Name = "List4"
		Me.List4.Size = New System.Drawing.Size(47, 4)
		Me.List4.TabIndex = 13
		Me.List4.Visible = False
		Me.DataGridView1.Location = New System.Drawing.Point(19, 140)
		Me.DataGridView1.Name = "DataGridView1"
		Me.DataGridView1.Size = New System.Drawing.Size(641, 250)
		Me.DataGridView1.TabIndex = 2
		Me.DataGridView1.AllowUserToAddRows = False
		Me.DataGridView1.AllowUserToDeleteRows = False
		Me.DataGridView1.ReadOnly = True
		Me.Label3.Location = New System.Drawing.Point(19, 400)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(300, 27)
		Me.Label3.TabIndex = 11
		Me.Label3.Text = ""
		Me.Command1.Location = New System.Drawing.Point(272, 430)
		Me.Command1.Name = "Command1"
		Me.Command1.Size = New System.Drawing.Size(122, 35)
		Me.Command1.TabIndex = 3
		Me.Command1.Text = "Xem danh sách"
		Me.Command1.UseVisualStyleBackColor = False
		Me.Command2.Location = New System.Drawing.Point(405, 430)
		Me.Command2.Name = "Command2"
		Me.Command2.Size = New System.Drawing.Size(122, 35)
		Me.Command2.TabIndex = 4
		Me.Command2.Text = "In danh sách"
		Me.Command2.UseVisualStyleBackColor = False
		Me.Command3.Location = New System.Drawing.Point(538, 430)
		Me.Command3.Name = "Command3"
		Me.Command3.Size = New System.Drawing.Size(122, 35)
		Me.Command3.TabIndex = 5
		Me.Command3.Text = "Thoát"
		Me.Command3.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(680, 480)
		Me.Controls.Add(Label4)
		Me.Controls.Add(Label1)
		Me.Controls.Add(List1)
		Me.Controls.Add(List2)
		Me.Controls.Add(Label2)
		Me.Controls.Add(List3)
		Me.Controls.Add(List4)
		Me.Controls.Add(DataGridView1)
		Me.Controls.Add(Label3)
		Me.Controls.Add(Command1)
		Me.Controls.Add(Command2)
		Me.Controls.Add(Command3)
		Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "xemdanhsachvang"
		Me.ShowInTaskbar = False
		Me.Text = "Xem danh sách vắng thi"
		CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region
End Class
