<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Main
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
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
	Public WithEvents DV As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents THISINH As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MONTHI As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents TTDT As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents SBD_PT As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents CAPNHAT As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents XEMDIEM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents VANG As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents XEMBAILAM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents XEMDPAN As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents KETQUATHI As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents DSPHONG As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents DSNOP As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents INSBD As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents KQPM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents CHUACHAM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents TOEXCEL As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents INAN As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents TKDIEM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents TKMON As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents TKDETHI As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents TK As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents QUET As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents LOADBT As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents DOCDA As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents CHAM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents DUYET As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents XEMLOG As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents AUTOCHECK As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents XOABLKHGDA As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents COUNTER As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents CHAMTHI As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents IMPEXCEL As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents NKTS As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents NHAPDAPAN As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents GAN As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents RESTORE As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents SAOLUU As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents XOAKQ As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents DOIMK As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents TIENICH As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents ABOUT As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents KHOANHAP As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents LICENSEKEY As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents FREE As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents GUIDE As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents HUONGDAN As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents THOAT As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Image3 As System.Windows.Forms.PictureBox
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.CAPNHAT = New System.Windows.Forms.ToolStripMenuItem
		Me.DV = New System.Windows.Forms.ToolStripMenuItem
		Me.THISINH = New System.Windows.Forms.ToolStripMenuItem
		Me.MONTHI = New System.Windows.Forms.ToolStripMenuItem
		Me.TTDT = New System.Windows.Forms.ToolStripMenuItem
		Me.SBD_PT = New System.Windows.Forms.ToolStripMenuItem
		Me.KETQUATHI = New System.Windows.Forms.ToolStripMenuItem
		Me.XEMDIEM = New System.Windows.Forms.ToolStripMenuItem
		Me.VANG = New System.Windows.Forms.ToolStripMenuItem
		Me.XEMBAILAM = New System.Windows.Forms.ToolStripMenuItem
		Me.XEMDPAN = New System.Windows.Forms.ToolStripMenuItem
		Me.INAN = New System.Windows.Forms.ToolStripMenuItem
		Me.DSPHONG = New System.Windows.Forms.ToolStripMenuItem
		Me.DSNOP = New System.Windows.Forms.ToolStripMenuItem
		Me.INSBD = New System.Windows.Forms.ToolStripMenuItem
		Me.KQPM = New System.Windows.Forms.ToolStripMenuItem
		Me.CHUACHAM = New System.Windows.Forms.ToolStripMenuItem
		Me.TOEXCEL = New System.Windows.Forms.ToolStripMenuItem
		Me.INCHITIẾTBÀILÀMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.INNHẬTKÝCẬPNHẬTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.TK = New System.Windows.Forms.ToolStripMenuItem
		Me.TKDIEM = New System.Windows.Forms.ToolStripMenuItem
		Me.TKMON = New System.Windows.Forms.ToolStripMenuItem
		Me.TKDETHI = New System.Windows.Forms.ToolStripMenuItem
		Me.TRẢLỞIĐƯỢCCHỌNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CHAMTHI = New System.Windows.Forms.ToolStripMenuItem
		Me.QUET = New System.Windows.Forms.ToolStripMenuItem
		Me.LOADBT = New System.Windows.Forms.ToolStripMenuItem
		Me.DOCDA = New System.Windows.Forms.ToolStripMenuItem
		Me.CHAM = New System.Windows.Forms.ToolStripMenuItem
		Me.DUYET = New System.Windows.Forms.ToolStripMenuItem
		Me.XEMLOG = New System.Windows.Forms.ToolStripMenuItem
		Me.AUTOCHECK = New System.Windows.Forms.ToolStripMenuItem
		Me.XOABLKHGDA = New System.Windows.Forms.ToolStripMenuItem
		Me.COUNTER = New System.Windows.Forms.ToolStripMenuItem
		Me.TIENICH = New System.Windows.Forms.ToolStripMenuItem
		Me.IMPEXCEL = New System.Windows.Forms.ToolStripMenuItem
		Me.NKTS = New System.Windows.Forms.ToolStripMenuItem
		Me.NHAPDAPAN = New System.Windows.Forms.ToolStripMenuItem
		Me.NHẬPBÀILÀMCHITIẾTTỪEXCELToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.GAN = New System.Windows.Forms.ToolStripMenuItem
		Me.RESTORE = New System.Windows.Forms.ToolStripMenuItem
		Me.SAOLUU = New System.Windows.Forms.ToolStripMenuItem
		Me.XOAKQ = New System.Windows.Forms.ToolStripMenuItem
		Me.DOIMK = New System.Windows.Forms.ToolStripMenuItem
		Me.HUONGDAN = New System.Windows.Forms.ToolStripMenuItem
		Me.ABOUT = New System.Windows.Forms.ToolStripMenuItem
		Me.KHOANHAP = New System.Windows.Forms.ToolStripMenuItem
		Me.LICENSEKEY = New System.Windows.Forms.ToolStripMenuItem
		Me.FREE = New System.Windows.Forms.ToolStripMenuItem
		Me.GUIDE = New System.Windows.Forms.ToolStripMenuItem
		Me.THOAT = New System.Windows.Forms.ToolStripMenuItem
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Image1 = New System.Windows.Forms.PictureBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Image3 = New System.Windows.Forms.PictureBox
		Me.Image2 = New System.Windows.Forms.PictureBox
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
		Me.MainMenu1.SuspendLayout()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CAPNHAT, Me.KETQUATHI, Me.INAN, Me.TK, Me.CHAMTHI, Me.TIENICH, Me.HUONGDAN, Me.THOAT})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(888, 27)
		Me.MainMenu1.TabIndex = 7
		Me.CAPNHAT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DV, Me.THISINH, Me.MONTHI, Me.TTDT, Me.SBD_PT})
		Me.CAPNHAT.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CAPNHAT.Name = "CAPNHAT"
		Me.CAPNHAT.Size = New System.Drawing.Size(100, 23)
		Me.CAPNHAT.Text = "&CẬP NHẬT"
		Me.DV.Name = "DV"
		Me.DV.Size = New System.Drawing.Size(221, 24)
		Me.DV.Text = "ĐƠN VỊ"
		Me.THISINH.Name = "THISINH"
		Me.THISINH.Size = New System.Drawing.Size(221, 24)
		Me.THISINH.Text = "THÍ SINH"
		Me.MONTHI.Name = "MONTHI"
		Me.MONTHI.Size = New System.Drawing.Size(221, 24)
		Me.MONTHI.Text = "MÔN THI"
		Me.TTDT.Name = "TTDT"
		Me.TTDT.Size = New System.Drawing.Size(221, 24)
		Me.TTDT.Text = "THÔNG TIN ĐỀ THI"
		Me.SBD_PT.Name = "SBD_PT"
		Me.SBD_PT.Size = New System.Drawing.Size(221, 24)
		Me.SBD_PT.Text = "XẾP PHÒNG THI"
		Me.KETQUATHI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XEMDIEM, Me.VANG, Me.XEMBAILAM, Me.XEMDPAN})
		Me.KETQUATHI.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.KETQUATHI.Name = "KETQUATHI"
		Me.KETQUATHI.Size = New System.Drawing.Size(121, 23)
		Me.KETQUATHI.Text = "&KẾT QUẢ THI"
		Me.XEMDIEM.Name = "XEMDIEM"
		Me.XEMDIEM.Size = New System.Drawing.Size(220, 24)
		Me.XEMDIEM.Text = "XEM ĐIỂM THI"
		Me.VANG.Name = "VANG"
		Me.VANG.Size = New System.Drawing.Size(220, 24)
		Me.VANG.Text = "XEM DS VẮNG THI"
		Me.XEMBAILAM.Name = "XEMBAILAM"
		Me.XEMBAILAM.Size = New System.Drawing.Size(220, 24)
		Me.XEMBAILAM.Text = "XEM BÀI LÀM"
		Me.XEMDPAN.Name = "XEMDPAN"
		Me.XEMDPAN.Size = New System.Drawing.Size(220, 24)
		Me.XEMDPAN.Text = "XEM ĐÁP ÁN"
		Me.INAN.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DSPHONG, Me.DSNOP, Me.INSBD, Me.KQPM, Me.CHUACHAM, Me.TOEXCEL, Me.INCHITIẾTBÀILÀMToolStripMenuItem, Me.INNHẬTKÝCẬPNHẬTToolStripMenuItem})
		Me.INAN.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.INAN.Name = "INAN"
		Me.INAN.Size = New System.Drawing.Size(65, 23)
		Me.INAN.Text = "&IN ẤN"
		Me.DSPHONG.Name = "DSPHONG"
		Me.DSPHONG.Size = New System.Drawing.Size(285, 24)
		Me.DSPHONG.Text = "DS THEO PHÒNG"
		Me.DSNOP.Name = "DSNOP"
		Me.DSNOP.Size = New System.Drawing.Size(285, 24)
		Me.DSNOP.Text = "DS KÍ NỘP"
		Me.INSBD.Name = "INSBD"
		Me.INSBD.Size = New System.Drawing.Size(285, 24)
		Me.INSBD.Text = "KQ THI THEO LỚP/SBD"
		Me.KQPM.Name = "KQPM"
		Me.KQPM.Size = New System.Drawing.Size(285, 24)
		Me.KQPM.Text = "KQ THI THEO PHÒNG/MÔN"
		Me.CHUACHAM.Name = "CHUACHAM"
		Me.CHUACHAM.Size = New System.Drawing.Size(285, 24)
		Me.CHUACHAM.Text = "CÁC BÀI CHƯA CHẤM"
		Me.TOEXCEL.Name = "TOEXCEL"
		Me.TOEXCEL.Size = New System.Drawing.Size(285, 24)
		Me.TOEXCEL.Text = "KQ RA FILE EXCEL"
		Me.INCHITIẾTBÀILÀMToolStripMenuItem.Name = "INCHITIẾTBÀILÀMToolStripMenuItem"
		Me.INCHITIẾTBÀILÀMToolStripMenuItem.Size = New System.Drawing.Size(285, 24)
		Me.INCHITIẾTBÀILÀMToolStripMenuItem.Text = "IN CHI TIẾT BÀI LÀM"
		Me.INNHẬTKÝCẬPNHẬTToolStripMenuItem.Name = "INNHẬTKÝCẬPNHẬTToolStripMenuItem"
		Me.INNHẬTKÝCẬPNHẬTToolStripMenuItem.Size = New System.Drawing.Size(285, 24)
		Me.INNHẬTKÝCẬPNHẬTToolStripMenuItem.Text = "IN NHẬT KÝ CẬP NHẬT"
		Me.TK.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TKDIEM, Me.TKMON, Me.TKDETHI, Me.TRẢLỞIĐƯỢCCHỌNToolStripMenuItem})
		Me.TK.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TK.Name = "TK"
		Me.TK.Size = New System.Drawing.Size(104, 23)
		Me.TK.Text = "THỐ&NG KÊ"
		Me.TKDIEM.Name = "TKDIEM"
		Me.TKDIEM.Size = New System.Drawing.Size(274, 24)
		Me.TKDIEM.Text = "PHỔ ĐIỂM"
		Me.TKMON.Name = "TKMON"
		Me.TKMON.Size = New System.Drawing.Size(274, 24)
		Me.TKMON.Text = "SỐ THÍ SINH THEO MÔN"
		Me.TKDETHI.Name = "TKDETHI"
		Me.TKDETHI.Size = New System.Drawing.Size(274, 24)
		Me.TKDETHI.Text = "SỐ THÍ SINH THEO ĐỀ THI"
		Me.TRẢLỞIĐƯỢCCHỌNToolStripMenuItem.Name = "TRẢLỞIĐƯỢCCHỌNToolStripMenuItem"
		Me.TRẢLỞIĐƯỢCCHỌNToolStripMenuItem.Size = New System.Drawing.Size(274, 24)
		Me.TRẢLỞIĐƯỢCCHỌNToolStripMenuItem.Text = "TRẢ LỞI CÂU HỎI "
		Me.CHAMTHI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QUET, Me.LOADBT, Me.DOCDA, Me.CHAM, Me.DUYET, Me.XEMLOG, Me.AUTOCHECK, Me.XOABLKHGDA, Me.COUNTER})
		Me.CHAMTHI.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CHAMTHI.Name = "CHAMTHI"
		Me.CHAMTHI.Size = New System.Drawing.Size(100, 23)
		Me.CHAMTHI.Text = "CHẤ&M THI"
		Me.QUET.Enabled = False
		Me.QUET.Name = "QUET"
		Me.QUET.Size = New System.Drawing.Size(299, 24)
		Me.QUET.Text = "NỐI MÁY SCAN"
		Me.QUET.Visible = False
		Me.LOADBT.Name = "LOADBT"
		Me.LOADBT.Size = New System.Drawing.Size(299, 24)
		Me.LOADBT.Text = "QUÉT BÀI THI"
		Me.DOCDA.Name = "DOCDA"
		Me.DOCDA.Size = New System.Drawing.Size(299, 24)
		Me.DOCDA.Text = "QUÉT ĐÁP ÁN"
		Me.CHAM.Name = "CHAM"
		Me.CHAM.Size = New System.Drawing.Size(299, 24)
		Me.CHAM.Text = "CHẤM BÀI TỰ ĐỘNG"
		Me.DUYET.Name = "DUYET"
		Me.DUYET.Size = New System.Drawing.Size(299, 24)
		Me.DUYET.Text = "BÀI CẦN DUYỆT LẠI"
		Me.XEMLOG.Name = "XEMLOG"
		Me.XEMLOG.Size = New System.Drawing.Size(299, 24)
		Me.XEMLOG.Text = "BÀI THI CHƯA CHẤM"
		Me.AUTOCHECK.Name = "AUTOCHECK"
		Me.AUTOCHECK.Size = New System.Drawing.Size(299, 24)
		Me.AUTOCHECK.Text = "KIỂM TRA ĐÁP ÁN VÀ ĐỀ THI"
		Me.XOABLKHGDA.Name = "XOABLKHGDA"
		Me.XOABLKHGDA.Size = New System.Drawing.Size(299, 24)
		Me.XOABLKHGDA.Text = "XÓA BÀI KHÔNG CÓ ĐÁP ÁN"
		Me.COUNTER.Enabled = False
		Me.COUNTER.Name = "COUNTER"
		Me.COUNTER.Size = New System.Drawing.Size(299, 24)
		Me.COUNTER.Text = "AutoMark Counter"
		Me.TIENICH.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IMPEXCEL, Me.NKTS, Me.NHAPDAPAN, Me.NHẬPBÀILÀMCHITIẾTTỪEXCELToolStripMenuItem1, Me.GAN, Me.RESTORE, Me.SAOLUU, Me.XOAKQ, Me.DOIMK})
		Me.TIENICH.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TIENICH.Name = "TIENICH"
		Me.TIENICH.Size = New System.Drawing.Size(89, 23)
		Me.TIENICH.Text = "&TIỆN ÍCH"
		Me.IMPEXCEL.Name = "IMPEXCEL"
		Me.IMPEXCEL.Size = New System.Drawing.Size(345, 24)
		Me.IMPEXCEL.Text = "NHẬP DS TỪ EXCEL"
		Me.NKTS.Name = "NKTS"
		Me.NKTS.Size = New System.Drawing.Size(345, 24)
		Me.NKTS.Text = "NHẬP DS TỪ ACCESS"
		Me.NHAPDAPAN.Name = "NHAPDAPAN"
		Me.NHAPDAPAN.Size = New System.Drawing.Size(345, 24)
		Me.NHAPDAPAN.Text = "NHẬP ĐÁP ÁN TỪ EXCEL"
		Me.NHẬPBÀILÀMCHITIẾTTỪEXCELToolStripMenuItem1.Name = "NHẬPBÀILÀMCHITIẾTTỪEXCELToolStripMenuItem1"
		Me.NHẬPBÀILÀMCHITIẾTTỪEXCELToolStripMenuItem1.Size = New System.Drawing.Size(345, 24)
		Me.NHẬPBÀILÀMCHITIẾTTỪEXCELToolStripMenuItem1.Text = "NHẬP BÀI LÀM CHI TIẾT TỪ EXCEL"
		Me.GAN.Name = "GAN"
		Me.GAN.Size = New System.Drawing.Size(345, 24)
		Me.GAN.Text = "GÁN SBD TỪ MÃ SV/HS"
		Me.RESTORE.Name = "RESTORE"
		Me.RESTORE.Size = New System.Drawing.Size(345, 24)
		Me.RESTORE.Text = "LẤY DỮ LIỆU ĐÃ SAO LƯU"
		Me.SAOLUU.Name = "SAOLUU"
		Me.SAOLUU.Size = New System.Drawing.Size(345, 24)
		Me.SAOLUU.Text = "SAO LƯU KẾT QUẢ THI"
		Me.XOAKQ.Name = "XOAKQ"
		Me.XOAKQ.Size = New System.Drawing.Size(345, 24)
		Me.XOAKQ.Text = "XÓA KẾT QUẢ THI CŨ"
		Me.DOIMK.Name = "DOIMK"
		Me.DOIMK.Size = New System.Drawing.Size(345, 24)
		Me.DOIMK.Text = "ĐỔI MẬT KHẨU"
		Me.HUONGDAN.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ABOUT, Me.KHOANHAP, Me.LICENSEKEY, Me.FREE, Me.GUIDE})
		Me.HUONGDAN.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.HUONGDAN.Name = "HUONGDAN"
		Me.HUONGDAN.Size = New System.Drawing.Size(121, 23)
		Me.HUONGDAN.Text = "&HƯỚNG DẪN"
		Me.ABOUT.Name = "ABOUT"
		Me.ABOUT.Size = New System.Drawing.Size(245, 24)
		Me.ABOUT.Text = "ABOUT AUTOMARK"
		Me.KHOANHAP.Name = "KHOANHAP"
		Me.KHOANHAP.Size = New System.Drawing.Size(245, 24)
		Me.KHOANHAP.Text = "XEM KHÓA ĐÃ NHẬP"
		Me.LICENSEKEY.Name = "LICENSEKEY"
		Me.LICENSEKEY.Size = New System.Drawing.Size(245, 24)
		Me.LICENSEKEY.Text = "NHẬP KHÓA LICENCE"
		Me.FREE.Name = "FREE"
		Me.FREE.Size = New System.Drawing.Size(245, 24)
		Me.FREE.Text = "ĐĂNG KÍ LICENCE"
		Me.GUIDE.Name = "GUIDE"
		Me.GUIDE.Size = New System.Drawing.Size(245, 24)
		Me.GUIDE.Text = "THÔNG TIN CẦN BIẾT"
		Me.THOAT.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.THOAT.Name = "THOAT"
		Me.THOAT.Size = New System.Drawing.Size(74, 23)
		Me.THOAT.Text = "&THOÁT"
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.SystemColors.Window
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.Text2.Location = New System.Drawing.Point(311, 440)
		Me.Text2.MaxLength = 0
		Me.Text2.Name = "Text2"
		Me.Text2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(145, 26)
		Me.Text2.TabIndex = 1
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label3.Location = New System.Drawing.Point(48, 347)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(453, 50)
		Me.Label3.TabIndex = 3
		Me.Label3.Text = "PHIÊN BẢN 2019"
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(45, 202)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(582, 142)
		Me.Image1.TabIndex = 4
		Me.Image1.TabStop = False
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(226, 443)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(89, 25)
		Me.Label2.TabIndex = 0
		Me.Label2.Text = "Nhập Password"
		Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
		Me.Image3.Location = New System.Drawing.Point(746, 34)
		Me.Image3.Name = "Image3"
		Me.Image3.Size = New System.Drawing.Size(129, 136)
		Me.Image3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.Image3.TabIndex = 5
		Me.Image3.TabStop = False
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
		Me.Image2.Location = New System.Drawing.Point(22, 25)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(702, 171)
		Me.Image2.TabIndex = 6
		Me.Image2.TabStop = False
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(619, 202)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(256, 235)
		Me.PictureBox1.TabIndex = 8
		Me.PictureBox1.TabStop = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(888, 497)
		Me.ControlBox = False
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.Text2)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Image1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Image3)
		Me.Controls.Add(Me.Image2)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(15, 58)
		Me.Name = "Main"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "`"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents INCHITIẾTBÀILÀMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TRẢLỞIĐƯỢCCHỌNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	Friend WithEvents NHẬPBÀILÀMCHITIẾTTỪEXCELToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents INNHẬTKÝCẬPNHẬTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
