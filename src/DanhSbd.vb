' Assigns exam rooms, and optionally six-digit candidate numbers, to every row of thisinh, filling
' each room with the count typed in Text1. Check2 turns on renumbering, which is refused while any
' candidate has rows in bailam; Check1 sorts by ten, and Check3 groups rows by madv so each unit
' starts a new room. Rows are changed in place through one recordset on the shared connection cn
' and written back row by row. The other buttons open indstheophong or close the form.
Option Strict Off
Option Explicit On

Partial Friend Class DanhSbd
	Inherits System.Windows.Forms.Form
	
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim madvSau As String
        Dim danhsbd As Boolean
        Dim p As Integer
        Dim madv As String
        Dim phong As Short
        Dim sqlStr As String
        Dim rs As New ADODB.Recordset
        Dim xettheoten As Boolean = (Check1.CheckState)
        danhsbd = (Check2.CheckState)
        Dim perRoom As Integer
        Dim theodonvi As Boolean = (Check3.CheckState)
        ' Val gives 0 for blank or non-numeric text, so such input is stopped by the guard below.
        perRoom = Val(Text1.Text) '--Number of sbd in a room
        If perRoom <= 0 Then
            MsgBox("không thể xếp số thí sinh = " & perRoom)
            Exit Sub
        End If
		' Renumbering is blocked here so that bailam rows never end up pointing at a sbd that has
		' been reassigned.
		If danhsbd Then
            sqlStr = "SELECT distinct thisinh.sbd FROM thisinh, bailam WHERE thisinh.sbd=bailam.sbd"
            rs.Open(sqlStr, cn)
            If Not rs.EOF Then
                MsgBox("Thí sinh đang có bài thi trong CSDL, không thể đánh SBD lại", MsgBoxStyle.Critical, "Action Fail")
                rs.Close()
                Exit Sub
            Else
                rs.Close()
            End If
		End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        If theodonvi Then
            If xettheoten Then
                sqlStr = "select sbd,holot,ten,phong, madv from thisinh order by madv, ten"
            Else
                sqlStr = "select sbd,holot,ten,phong, madv from thisinh order by madv"
            End If
        Else
            If xettheoten Then
                sqlStr = "select sbd,holot,ten,phong, madv from thisinh order by ten"
            Else
                sqlStr = "select sbd,holot,ten,phong, madv from thisinh"
            End If
        End If
        ' A keyset cursor with batch-optimistic locking lets the loops below assign sbd and phong
        ' and save them with UpdateBatch.
        rs.Open(sqlStr, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockBatchOptimistic)
        If theodonvi Then
            madv = ""
            phong = 0
            Do While Not rs.EOF
                ' Each unit starts a new room; numbers go on from the previous unit's rooms.
                p = 0
                phong = phong + 1
                ' A null madv counts as an empty unit code, so adjacent rows with no unit form one
                ' group.
                If Not (rs("madv").Value Is System.DBNull.Value) Then madv = rs("madv").Value Else madv = ""
                madvSau = madv
                '-- Same department--
                Do While Not rs.EOF And madv = madvSau
                    p = p + 1
                    ' With perRoom 30, the 31st candidate of a unit moves to the next room and p
                    ' restarts at 1.
                    If p > perRoom Then
                        phong = phong + 1
                        p = 1
                    End If
                    ' The number is (phong - 1) * perRoom + p, padded to six digits: with 30 per
                    ' room, the 5th candidate of room 2 gets "000035".
                    If danhsbd Then rs("sbd").Value = Microsoft.VisualBasic.Right("000000" & Trim(Str((phong - 1) * perRoom + p)), 6)
                    rs("phong").Value = phong
                    rs.UpdateBatch()
                    rs.MoveNext()
                    If Not rs.EOF Then
                        If Not (rs("madv").Value Is System.DBNull.Value) Then madvSau = rs("madv").Value Else madvSau = ""
                    End If
                Loop
            Loop
        Else
            ' Without units, rooms start at 1 and numbers run on without gaps: with 30 per room,
            ' the 61st row gets room 3 and "000061".
            p = 0
            phong = 1
            Do While Not rs.EOF
                p = p + 1
                If p > perRoom Then
                    phong = phong + 1
                    p = 1
                End If
                If danhsbd Then rs("sbd").Value = Microsoft.VisualBasic.Right("000000" & Trim(Str((phong - 1) * perRoom + p)), 6)
                rs("phong").Value = phong
                rs.UpdateBatch()
                rs.MoveNext()
            Loop
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' RecordCount is the number of thisinh rows processed.
        MsgBox("Đã xếp phòng thi cho " & rs.RecordCount & " thí sinh ", MsgBoxStyle.Information, "Info")
        rs.Close()
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        indstheophong.Show()
	End Sub
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		Me.Close()
	End Sub
End Class
