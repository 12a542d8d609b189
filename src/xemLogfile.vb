Option Strict Off
Option Explicit On
''' <summary>
''' Lists the sheets not yet marked (val(trangthai) = 0) or whose marking left no SBD or exam code,
''' with the analyzer's log. RptInlogfile prints the rows of noidung_qs, the query listed here.
''' </summary>
Friend Class xemLogfile
    Inherits System.Windows.Forms.Form
    Public noidung_qs As String

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        RptInlogfile.Show()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub xemLogfile_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        Cursor.Current = Cursors.WaitCursor
        noidung_qs = "select filename, sbd, made, trangthai, nhatky from bailam where val(trangthai) = 0 or isnull(sbd) or isnull(made) order by filename"
        rs.Open(noidung_qs, cn)
        Dim ds As New DataSet("nhật ký")
        Dim da As New OleDb.OleDbDataAdapter
        da.Fill(ds, rs, "nhatky")
        Me.DataGridView1.DataSource = ds.Tables("nhatky")
        Me.DataGridView1.Columns(0).HeaderText = "Tên file"
        Me.DataGridView1.Columns(1).HeaderText = "SBD"
        Me.DataGridView1.Columns(2).HeaderText = "Mã đề"
        Me.DataGridView1.Columns(3).HeaderText = "Trạng thái"
        Me.DataGridView1.Columns(4).HeaderText = "Nhật ký"
        Me.DataGridView1.Columns(0).Width = 200
        Me.DataGridView1.Columns(4).Width = 300
        Me.Label5.Text = " Có " & DataGridView1.Rows.Count & " bài"
        Cursor.Current = Cursors.Default
    End Sub
End Class
