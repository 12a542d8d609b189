Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class Xoaketquacu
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
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents xoabl As System.Windows.Forms.CheckBox
	Public WithEvents xoada As System.Windows.Forms.CheckBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.Command2 = New System.Windows.Forms.Button
Me.Command1 = New System.Windows.Forms.Button
Me.xoabl = New System.Windows.Forms.CheckBox
Me.xoada = New System.Windows.Forms.CheckBox
Me.Label2 = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.SuspendLayout()
'
'Command2
'
Me.Command2.BackColor = System.Drawing.SystemColors.Control
Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
Me.Command2.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Command2.Location = New System.Drawing.Point(256, 222)
Me.Command2.Name = "Command2"
Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Command2.Size = New System.Drawing.Size(85, 29)
Me.Command2.TabIndex = 6
Me.Command2.Text = "Thoát"
Me.Command2.UseVisualStyleBackColor = False
'
'Command1
'
Me.Command1.BackColor = System.Drawing.SystemColors.Control
Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
Me.Command1.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Command1.Location = New System.Drawing.Point(66, 222)
Me.Command1.Name = "Command1"
Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Command1.Size = New System.Drawing.Size(85, 29)
Me.Command1.TabIndex = 5
Me.Command1.Text = "Xóa"
Me.Command1.UseVisualStyleBackColor = False
'
'xoabl
'
Me.xoabl.BackColor = System.Drawing.SystemColors.Control
Me.xoabl.Checked = True
Me.xoabl.CheckState = System.Windows.Forms.CheckState.Checked
Me.xoabl.Cursor = System.Windows.Forms.Cursors.Default
Me.xoabl.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.xoabl.ForeColor = System.Drawing.SystemColors.ControlText
Me.xoabl.Location = New System.Drawing.Point(19, 102)
Me.xoabl.Name = "xoabl"
Me.xoabl.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.xoabl.Size = New System.Drawing.Size(216, 38)
Me.xoabl.TabIndex = 2
Me.xoabl.Text = "xóa các bài làm đã có"
Me.xoabl.UseVisualStyleBackColor = False
'
'xoada
'
Me.xoada.BackColor = System.Drawing.SystemColors.Control
Me.xoada.Checked = True
Me.xoada.CheckState = System.Windows.Forms.CheckState.Checked
Me.xoada.Cursor = System.Windows.Forms.Cursors.Default
Me.xoada.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.xoada.ForeColor = System.Drawing.SystemColors.ControlText
Me.xoada.Location = New System.Drawing.Point(19, 55)
Me.xoada.Name = "xoada"
Me.xoada.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.xoada.Size = New System.Drawing.Size(178, 38)
Me.xoada.TabIndex = 1
Me.xoada.Text = "Xóa các đáp án đã có"
Me.xoada.UseVisualStyleBackColor = False
'
'Label2
'
Me.Label2.BackColor = System.Drawing.SystemColors.Control
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.ForeColor = System.Drawing.Color.Red
Me.Label2.Location = New System.Drawing.Point(12, 163)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(386, 29)
Me.Label2.TabIndex = 7
Me.Label2.Text = "Lưu ý dữ liệu bị xóa không thể phục hồi lại được"
'
'Label1
'
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(46, 9)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(395, 38)
Me.Label1.TabIndex = 0
Me.Label1.Text = "Xóa kết quả chấm thi cũ"
'
'Xoaketquacu
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(448, 257)
Me.ControlBox = False
Me.Controls.Add(Me.Command2)
Me.Controls.Add(Me.Command1)
Me.Controls.Add(Me.xoabl)
Me.Controls.Add(Me.xoada)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.Label1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Location = New System.Drawing.Point(4, 30)
Me.Name = "Xoaketquacu"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text = "Delete old results"
Me.ResumeLayout(False)

End Sub
#End Region 
End Class
