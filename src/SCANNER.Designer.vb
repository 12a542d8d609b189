Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class SCANNER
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
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Command3 = New System.Windows.Forms.Button
		Me.Command2 = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.Text1 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
		Me.SuspendLayout()
		'
		'Command3
		'
		Me.Command3.Location = New System.Drawing.Point(404, 79)
		Me.Command3.Name = "Command3"
		Me.Command3.Size = New System.Drawing.Size(130, 29)
		Me.Command3.TabIndex = 3
		Me.Command3.Text = "Chọn thư mục"
		Me.Command3.UseVisualStyleBackColor = True
		'
		'Command2
		'
		Me.Command2.Location = New System.Drawing.Point(300, 130)
		Me.Command2.Name = "Command2"
		Me.Command2.Size = New System.Drawing.Size(85, 29)
		Me.Command2.TabIndex = 5
		Me.Command2.Text = "Thoát"
		Me.Command2.UseVisualStyleBackColor = True
		'
		'Command1
		'
		Me.Command1.Location = New System.Drawing.Point(160, 130)
		Me.Command1.Name = "Command1"
		Me.Command1.Size = New System.Drawing.Size(85, 29)
		Me.Command1.TabIndex = 4
		Me.Command1.Text = "Quét"
		Me.Command1.UseVisualStyleBackColor = True
		'
		'Text1
		'
		Me.Text1.Location = New System.Drawing.Point(12, 81)
		Me.Text1.Name = "Text1"
		Me.Text1.Size = New System.Drawing.Size(384, 26)
		Me.Text1.TabIndex = 2
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(12, 55)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(404, 22)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "Thư mục lưu các trang quét"
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(12, 9)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(520, 38)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Quét phiếu từ máy scan"
		'
		'SCANNER
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(546, 172)
		Me.Controls.Add(Me.Command3)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.Text1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Name = "SCANNER"
		Me.Text = "Scanner"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
