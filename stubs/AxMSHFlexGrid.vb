' Stand-in for the ActiveX control Microsoft Hierarchical FlexGrid as wrapped for Windows Forms
' (AxMSHierarchicalFlexGridLib.AxMSHFlexGrid) and its KeyPress event arguments, with the members
' CapnhatTs uses. A UserControl holding a read-only DataGridView: every grid row, the fixed
' (header) rows too, is a DataGridView row and every grid column a DataGridView column; fixed rows
' and columns are frozen and grey. Row and Col pick the current cell that Text reads and writes;
' setting them from code does not scroll. ColWidth and RowHeight are in twips (15 to a pixel).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace AxMSHierarchicalFlexGridLib

    Public Class DMSHFlexGridEvents_KeyPressEvent
        Public keyAscii As Short

        Public Sub New(ByVal keyAscii As Short)
            Me.keyAscii = keyAscii
        End Sub
    End Class

    Public Delegate Sub DMSHFlexGridEvents_KeyPressEventHandler(ByVal sender As Object, ByVal e As DMSHFlexGridEvents_KeyPressEvent)

    Public Class AxMSHFlexGrid
        Inherits UserControl
        Implements ISupportInitialize

        Private Const TwipsPerPixel As Integer = 15
        Private ReadOnly mGrid As GridView
        Private mFixedRows As Integer = 1
        Private mFixedCols As Integer = 1
        Private mRow, mCol As Integer
        ' Set while this control itself changes the DataGridView, whose own moves of its current
        ' cell are then not taken for the user's.
        Private mBusy As Boolean

        Public Event ClickEvent As EventHandler
        Public Event KeyPressEvent As DMSHFlexGridEvents_KeyPressEventHandler

        Public Sub New()
            mGrid = New GridView(Me)
            mGrid.Dock = DockStyle.Fill
            mGrid.ReadOnly = True
            mGrid.AllowUserToAddRows = False
            mGrid.AllowUserToDeleteRows = False
            mGrid.RowHeadersVisible = False
            mGrid.ColumnHeadersVisible = False
            mGrid.MultiSelect = False
            mGrid.SelectionMode = DataGridViewSelectionMode.CellSelect
            Controls.Add(mGrid)
            AddHandler mGrid.CellClick, AddressOf Grid_CellClick
            AddHandler mGrid.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
            AddHandler mGrid.KeyPress, AddressOf Grid_KeyPress
            ' The ActiveX grid starts with 2 rows and 2 columns, one of each fixed.
            Cols = 2
            Rows = 2
            mRow = 1
            mCol = 1
        End Sub

        Public Property OcxState As AxHost.State
        Public Property DataSource As Object

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property Rows As Integer
            Get
                Return mGrid.Rows.Count
            End Get
            Set(ByVal value As Integer)
                mBusy = True
                Dim first As Integer = mGrid.Rows.Count
                If value > first Then mGrid.Rows.Add(value - first)
                For r As Integer = first To value - 1
                    ShowFixedRow(r)
                Next
                Do While mGrid.Rows.Count > value
                    mGrid.Rows.RemoveAt(mGrid.Rows.Count - 1)
                Loop
                ' The current row stays inside the grid, as the grid's own does when rows go.
                mRow = Math.Min(mRow, value - 1)
                mBusy = False
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return mGrid.Columns.Count
            End Get
            Set(ByVal value As Integer)
                mBusy = True
                Do While mGrid.Columns.Count < value
                    Dim column As New DataGridViewTextBoxColumn()
                    column.SortMode = DataGridViewColumnSortMode.NotSortable
                    mGrid.Columns.Add(column)
                Loop
                Do While mGrid.Columns.Count > value
                    mGrid.Columns.RemoveAt(mGrid.Columns.Count - 1)
                Loop
                ShowFixed()
                mBusy = False
            End Set
        End Property

        Public Property FixedRows As Integer
            Get
                Return mFixedRows
            End Get
            Set(ByVal value As Integer)
                mFixedRows = value
                ShowFixed()
            End Set
        End Property

        Public Property FixedCols As Integer
            Get
                Return mFixedCols
            End Get
            Set(ByVal value As Integer)
                mFixedCols = value
                ShowFixed()
            End Set
        End Property

        ' Fixed rows and columns stay in place when scrolling and look like headers.
        Private Sub ShowFixed()
            For r As Integer = 0 To mGrid.Rows.Count - 1
                ShowFixedRow(r)
            Next
            For c As Integer = 0 To mGrid.Columns.Count - 1
                Dim fixed As Boolean = c < mFixedCols
                mGrid.Columns(c).Frozen = fixed
                mGrid.Columns(c).DefaultCellStyle.BackColor = If(fixed, SystemColors.Control, Color.Empty)
            Next
        End Sub

        Private Sub ShowFixedRow(ByVal r As Integer)
            Dim fixed As Boolean = r < mFixedRows
            If fixed OrElse mGrid.Rows(r).Frozen Then
                mGrid.Rows(r).Frozen = fixed
                mGrid.Rows(r).DefaultCellStyle.BackColor = If(fixed, SystemColors.Control, Color.Empty)
            End If
        End Sub

        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(ByVal value As Integer)
                mRow = value
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(ByVal value As Integer)
                mCol = value
            End Set
        End Property

        ' The text of the current cell (Row, Col).
        Public Overrides Property Text As String
            Get
                Return TextMatrix(mRow, mCol)
            End Get
            Set(ByVal value As String)
                TextMatrix(mRow, mCol) = value
            End Set
        End Property

        Public Property TextMatrix(ByVal r As Integer, ByVal c As Integer) As String
            Get
                Return CStr(mGrid.Rows(r).Cells(c).Value) & ""
            End Get
            Set(ByVal value As String)
                mGrid.Rows(r).Cells(c).Value = value
            End Set
        End Property

        Public Property ColWidth(ByVal c As Integer) As Integer
            Get
                Return mGrid.Columns(c).Width * TwipsPerPixel
            End Get
            Set(ByVal value As Integer)
                mGrid.Columns(c).Width = value \ TwipsPerPixel
            End Set
        End Property

        Public Property RowHeight(ByVal r As Integer) As Integer
            Get
                Return mGrid.Rows(r).Height * TwipsPerPixel
            End Get
            Set(ByVal value As Integer)
                mGrid.Rows(r).Height = value \ TwipsPerPixel
            End Set
        End Property

        ' Empties every cell; the number of rows and columns stays.
        Public Sub Clear()
            For Each gridRow As DataGridViewRow In mGrid.Rows
                For Each cell As DataGridViewCell In gridRow.Cells
                    cell.Value = Nothing
                Next
            Next
        End Sub

        Public Sub RemoveItem(ByVal index As Integer)
            mBusy = True
            mGrid.Rows.RemoveAt(index)
            mBusy = False
        End Sub

        ' The first row below the fixed rows that is shown; setting it scrolls.
        Public Property TopRow As Integer
            Get
                Return Math.Max(mGrid.FirstDisplayedScrollingRowIndex, mFixedRows)
            End Get
            Set(ByVal value As Integer)
                mGrid.FirstDisplayedScrollingRowIndex = value
            End Set
        End Property

        ' Whether the whole row fits in the shown part of the grid.
        Public Function RowIsVisible(ByVal r As Integer) As Boolean
            If r < mFixedRows Then Return True
            Dim top As Integer = TopRow
            If r < top Then Return False
            Dim bottom As Integer = 0
            For i As Integer = 0 To mFixedRows - 1
                bottom += mGrid.Rows(i).Height
            Next
            For i As Integer = top To r
                bottom += mGrid.Rows(i).Height
            Next
            Return bottom <= mGrid.ShownHeight
        End Function

        ' A click on a cell makes it the current cell (a click in a fixed row or column picks the
        ' first cell below or right of the fixed ones), then raises ClickEvent.
        Private Sub Grid_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso Rows > mFixedRows AndAlso Cols > mFixedCols Then
                mRow = Math.Max(e.RowIndex, mFixedRows)
                mCol = Math.Max(e.ColumnIndex, mFixedCols)
            End If
            RaiseEvent ClickEvent(Me, EventArgs.Empty)
        End Sub

        ' The user moving the selection with the keys moves the current cell.
        Private Sub Grid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim cell As DataGridViewCell = mGrid.CurrentCell
            If mBusy OrElse cell Is Nothing Then Exit Sub
            If cell.RowIndex >= mFixedRows AndAlso cell.ColumnIndex >= mFixedCols Then
                mRow = cell.RowIndex
                mCol = cell.ColumnIndex
            End If
        End Sub

        Private Sub Grid_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            e.Handled = OnKeyAscii(AscW(e.KeyChar))
        End Sub

        ' Raises KeyPressEvent; True when the handler swallowed the key (set KeyAscii to 0).
        Private Function OnKeyAscii(ByVal keyAscii As Short) As Boolean
            Dim args As New DMSHFlexGridEvents_KeyPressEvent(keyAscii)
            RaiseEvent KeyPressEvent(Me, args)
            Return args.keyAscii = 0
        End Function

        ' The DataGridView would take Enter to move down a row; the FlexGrid hands it to
        ' KeyPress as KeyAscii 13.
        Private Class GridView
            Inherits DataGridView

            Private ReadOnly mOwner As AxMSHFlexGrid

            Public Sub New(ByVal owner As AxMSHFlexGrid)
                mOwner = owner
            End Sub

            Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
                If keyData = Keys.Enter Then
                    mOwner.OnKeyAscii(13)
                    Return True
                End If
                Return MyBase.ProcessCmdKey(msg, keyData)
            End Function

            ' Height of the cell area, less a shown horizontal scroll bar.
            Public ReadOnly Property ShownHeight As Integer
                Get
                    Return ClientSize.Height - If(HorizontalScrollBar.Visible, HorizontalScrollBar.Height, 0)
                End Get
            End Property
        End Class
    End Class

End Namespace
