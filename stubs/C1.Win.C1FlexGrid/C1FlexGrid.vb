' Stand-in for the outside grid control C1.Win.C1FlexGrid.C1FlexGrid, a working replacement written
' for this project on plain WinForms: it paints its own cells, edits a cell with a TextBox laid over
' it, scrolls with a VScrollBar and shows a small "..." Button on "|..." ComboList cells.
Imports System.ComponentModel

''' <summary>
''' DataTable にバインドする自前描画のグリッド。行0は固定ヘッダ行、列0は固定の行ヘッダ列、
''' データ行 i は DataTable の行 i-1。列は ColumnInfo で決める (1列ずつ ";" 区切り、
''' 各列は "名前,見出し,幅,編集可(True/False)")。
''' </summary>
Public Class C1FlexGrid
    Inherits Control
    Implements ISupportInitialize

    Public Event AfterAddRow(sender As Object, e As RowColEventArgs)
    Public Event AfterEdit(sender As Object, e As RowColEventArgs)
    Public Event CellButtonClick(sender As Object, e As RowColEventArgs)
    Public Event DataSourceChanged As EventHandler

    Private Const ButtonWidth As Integer = 18

    Private ReadOnly _rows As RowCollection
    Private ReadOnly _cols As New ColumnCollection
    Private ReadOnly _vsb As New VScrollBar
    Private ReadOnly _btn As New Button
    Private _dataSource As Object
    Private _table As DataTable
    Private _columnInfo As String = ""
    Private _topRow As Integer = 1      ' 表示中の先頭データ行
    Private _row As Integer = 1         ' カレントセル
    Private _col As Integer = 1
    Private _editor As TextBox
    Private _editRow As Integer
    Private _editCol As Integer
    Private _updating As Boolean

    Public Sub New()
        _rows = New RowCollection(Me)
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                 ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
        BackColor = SystemColors.Window
        _vsb.Dock = DockStyle.Right
        _vsb.Visible = False
        AddHandler _vsb.ValueChanged, AddressOf Vsb_ValueChanged
        _btn.Text = "..."
        _btn.TabStop = False
        _btn.BackColor = SystemColors.Control
        _btn.Font = New Font(SystemFonts.DefaultFont.FontFamily, 6)   ' 行の高さでも "..." が見える大きさ
        _btn.Visible = False
        AddHandler _btn.Click, AddressOf Btn_Click
        Controls.Add(_vsb)
        Controls.Add(_btn)
        AddHandler Resize, Sub(s, e) UpdateChildren()
    End Sub

#Region "プロパティ"
    Public Property AllowAddNew As Boolean
    Public Property AllowDragging As AllowDraggingEnum
    ''' <summary>保持のみ。列はいつも ColumnInfo から作る。</summary>
    Public Property AutoGenerateColumns As Boolean
    ''' <summary>保持のみ</summary>
    Public Property StyleInfo As String
    ''' <summary>
    ''' Left unset, this is None, so Enter stores the edit without moving. C1FlexGrid's default is
    ''' MoveDown, and only MoveAcrossOut moves the cell in this stub.
    ''' </summary>
    Public Property KeyActionEnter As KeyActionEnum
    Public Property ScrollBars As ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Public Property ScrollOptions As ScrollFlags
    Public Property ShowButtons As ShowButtonsEnum

    ''' <summary>列の定義。例: ",,20,False;setshohin_cd,商品コード,100,True"</summary>
    Public Property ColumnInfo As String
        Get
            Return _columnInfo
        End Get
        Set(value As String)
            _columnInfo = If(value, "")
            _cols.Clear()
            For Each entry As String In _columnInfo.Split(";"c)
                If entry.Trim() = "" Then Continue For
                Dim f() As String = entry.Trim().Split(","c)
                _cols.Add(New Column With {.Name = f(0).Trim(), .Caption = f(1).Trim(), .Width = CInt(f(2)),
                                           .AllowEditing = f(3).Trim().ToLower() = "true"})
            Next
            Invalidate()
        End Set
    End Property

    ''' <summary>DataTable。設定するとバインドし直して DataSourceChanged を起こす。</summary>
    Public Property DataSource As Object
        Get
            Return _dataSource
        End Get
        Set(value As Object)
            If _editor IsNot Nothing Then CloseEditor(False)
            _dataSource = value
            ' Only a DataTable is bound here. A DataView, BindingSource or list leaves the grid
            ' unbound, whereas C1FlexGrid binds to any list source.
            _table = TryCast(value, DataTable)
            _topRow = 1
            _row = 1
            UpdateChildren()
            Invalidate()
            RaiseEvent DataSourceChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Public ReadOnly Property Rows As RowCollection
        Get
            Return _rows
        End Get
    End Property

    Public ReadOnly Property Cols As ColumnCollection
        Get
            Return _cols
        End Get
    End Property

    ''' <summary>セルの値 (Rows(row)(col) と同じ)</summary>
    Default Public Property Item(row As Integer, col As Integer) As Object
        Get
            Return GetData(row, col)
        End Get
        Set(value As Object)
            SetData(row, col, value)
        End Set
    End Property

    ''' <summary>編集中のテキストボックス (編集中でなければ Nothing)</summary>
    Public ReadOnly Property Editor As TextBox
        Get
            Return _editor
        End Get
    End Property

    Friend ReadOnly Property Table As DataTable
        Get
            Return _table
        End Get
    End Property
#End Region

#Region "データ"
    Friend Function GetData(row As Integer, key As Object) As Object
        Dim dc As DataColumn = FindColumn(key)
        If dc Is Nothing OrElse row < 1 OrElse row > _table.Rows.Count Then Return Nothing
        Return _table.Rows(row - 1)(dc)
    End Function

    Friend Sub SetData(row As Integer, key As Object, value As Object)
        Dim dc As DataColumn = FindColumn(key)
        If dc Is Nothing Then Return
        ' 文字列以外の列に "" (または Nothing) を入れると DBNull
        If value Is Nothing OrElse (dc.DataType IsNot GetType(String) AndAlso TypeOf value Is String AndAlso CStr(value) = "") Then
            value = DBNull.Value
        End If
        _table.Rows(row - 1)(dc) = value
        Invalidate()
    End Sub

    ' 列名 (String) またはグリッドの列番号からバインド先の DataColumn を探す
    Private Function FindColumn(key As Object) As DataColumn
        If _table Is Nothing Then Return Nothing
        Dim name As String = If(TypeOf key Is String, CStr(key), _cols(CInt(key)).Name)
        If Not _table.Columns.Contains(name) Then Return Nothing
        Return _table.Columns(name)
    End Function

    ' 表示文字列 (DataMap があればその値)
    Private Function CellText(row As Integer, col As Integer) As String
        Dim s As String = Convert.ToString(GetData(row, col))
        If _cols(col).DataMap IsNot Nothing Then
            For Each de As DictionaryEntry In _cols(col).DataMap
                If Convert.ToString(de.Key).Trim() = s.Trim() Then Return Convert.ToString(de.Value)
            Next
        End If
        Return s
    End Function

    ''' <summary>グリッドの行 row のデータ行を削除する</summary>
    Public Sub RemoveItem(row As Integer)
        If _editor IsNot Nothing Then CloseEditor(True)
        If _table Is Nothing Then
            _rows.Count -= 1
        Else
            _table.Rows.RemoveAt(row - 1)
        End If
        UpdateChildren()
        Invalidate()
    End Sub

    ' 追加用の空行があるか、その行番号、スクロールする行の数
    Private ReadOnly Property HasBlankRow As Boolean
        Get
            Return AllowAddNew AndAlso _table IsNot Nothing
        End Get
    End Property

    Private ReadOnly Property BlankRow As Integer
        Get
            Return _rows.Count
        End Get
    End Property

    Private ReadOnly Property ScrollRowCount As Integer
        Get
            Return _rows.Count - 1 + If(HasBlankRow, 1, 0)
        End Get
    End Property

    Private Function CanEdit(row As Integer, col As Integer) As Boolean
        Return _table IsNot Nothing AndAlso row >= 1 AndAlso row <= ScrollRowCount AndAlso
            col >= 1 AndAlso col < _cols.Count AndAlso _cols(col).AllowEditing
    End Function

    Private Sub AddNewRow(col As Integer)
        _table.Rows.Add(_table.NewRow())
        UpdateChildren()
        Invalidate()
        RaiseEvent AfterAddRow(Me, New RowColEventArgs(_table.Rows.Count, col))
    End Sub
#End Region

#Region "位置"
    ''' <summary>セルの矩形 (クライアント座標)。スクロールで見えない行は Rectangle.Empty。</summary>
    Public Function GetCellRect(row As Integer, col As Integer) As Rectangle
        If col < 0 OrElse col >= _cols.Count OrElse row < 0 Then Return Rectangle.Empty
        Dim x As Integer = 0
        For i As Integer = 0 To col - 1
            x += _cols(i).Width
        Next
        Dim h As Integer = _rows.DefaultSize
        Dim y As Integer = 0
        If row > 0 Then
            If row < _topRow OrElse row > ScrollRowCount Then Return Rectangle.Empty
            y = h * (1 + row - _topRow)
            If y >= ClientSize.Height Then Return Rectangle.Empty
        End If
        Return New Rectangle(x, y, _cols(col).Width, h)
    End Function

    ' ヘッダの下に全部見えるデータ行の数
    Private Function VisibleRowCount() As Integer
        Return Math.Max(1, (ClientSize.Height - _rows.DefaultSize) \ _rows.DefaultSize)
    End Function

    ' スクロールバー、"..." ボタン、エディタを今の状態に合わせる
    Private Sub UpdateChildren()
        If _updating Then Return
        _updating = True
        Dim n As Integer = ScrollRowCount
        Dim vis As Integer = VisibleRowCount()
        If _row > n Then _row = Math.Max(1, n)
        _topRow = Math.Max(1, Math.Min(_topRow, n - vis + 1))
        ' Only a vertical bar exists in this stub, so a Horizontal or Both setting never scrolls
        ' columns into view, unlike C1FlexGrid.
        Dim needBar As Boolean = (ScrollBars And System.Windows.Forms.ScrollBars.Vertical) <> 0 AndAlso n > vis
        If needBar Then
            _vsb.Maximum = n - 1
            _vsb.LargeChange = vis
            _vsb.Value = _topRow - 1
        End If
        _vsb.Visible = needBar

        Dim rc As Rectangle = GetCellRect(_row, _col)
        Dim showBtn As Boolean = ShowButtons = ShowButtonsEnum.WhenEditing AndAlso _row >= 1 AndAlso
            Not rc.IsEmpty AndAlso _cols(_col).ComboList.StartsWith("|")
        If showBtn Then _btn.Bounds = New Rectangle(rc.Right - ButtonWidth, rc.Y, ButtonWidth, rc.Height)
        _btn.Visible = showBtn
        If _editor IsNot Nothing Then
            rc = GetCellRect(_editRow, _editCol)
            If showBtn Then rc.Width -= ButtonWidth
            _editor.Bounds = rc
        End If
        _updating = False
    End Sub

    Private Sub Vsb_ValueChanged(sender As Object, e As EventArgs)
        If _updating Then Return
        If _editor IsNot Nothing Then CommitEdit(True)
        _topRow = _vsb.Value + 1
        UpdateChildren()
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
        MyBase.OnMouseWheel(e)
        If _vsb.Visible Then _vsb.Value = Math.Max(0, Math.Min(_vsb.Maximum - _vsb.LargeChange + 1, _vsb.Value - Math.Sign(e.Delta) * 3))
    End Sub
#End Region

#Region "カレントセルと編集"
    ''' <summary>セル (row, col) をカレントにする (見える位置までスクロール)</summary>
    Public Overloads Sub [Select](row As Integer, col As Integer)
        If _editor IsNot Nothing Then CommitEdit(True)
        _row = row
        _col = col
        If row >= 1 Then
            If row < _topRow Then _topRow = row
            If row >= _topRow + VisibleRowCount() Then _topRow = row - VisibleRowCount() + 1
        End If
        UpdateChildren()
        Invalidate()
    End Sub

    ''' <summary>セル (row, col) にエディタを開く (編集できないセルでは開かない)</summary>
    Public Sub StartEditing(row As Integer, col As Integer)
        [Select](row, col)
        If Not CanEdit(row, col) Then Return
        _editRow = row
        _editCol = col
        Dim ed As New TextBox
        ed.AutoSize = False
        ed.Font = Font
        ed.Text = Convert.ToString(GetData(row, col))
        AddHandler ed.Leave, AddressOf Editor_Leave
        _editor = ed
        Controls.Add(ed)
        ed.BringToFront()
        UpdateChildren()
        ed.Focus()
        ed.SelectAll()
    End Sub

    ''' <summary>編集を確定する (Enter と同じ: 空行なら行追加と AfterAddRow、値の格納、AfterEdit)</summary>
    Public Sub FinishEditing()
        CommitEdit(True)
    End Sub

    Private Sub CommitEdit(refocus As Boolean)
        If _editor Is Nothing Then Return
        Dim text As String = _editor.Text
        Dim r As Integer = _editRow
        Dim c As Integer = _editCol
        CloseEditor(refocus)
        If HasBlankRow AndAlso r = BlankRow Then
            ' 空行に何も入力しなかったときは行を追加しない
            If text = "" Then Return
            AddNewRow(c)
        End If
        SetData(r, c, text)
        RaiseEvent AfterEdit(Me, New RowColEventArgs(r, c))
    End Sub

    ' エディタを閉じる (値は格納しない)
    Private Sub CloseEditor(refocus As Boolean)
        Dim ed As TextBox = _editor
        _editor = Nothing
        If refocus Then Focus()
        ed.Visible = False
        ' Leave の最中に破棄しないよう、後で破棄する
        If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf ed.Dispose)) Else ed.Dispose()
        Invalidate()
    End Sub

    Private Sub Editor_Leave(sender As Object, e As EventArgs)
        If sender Is _editor Then CommitEdit(False)
    End Sub

    ' Enter: 右のセルへ。最後の列からは次の行、最後の行からはグリッドの外へ。
    Private Sub MoveAcross()
        If KeyActionEnter <> KeyActionEnum.MoveAcrossOut Then Return
        Dim r As Integer = _row
        Dim c As Integer = _col + 1
        If c >= _cols.Count Then
            r += 1
            c = 1
        End If
        If r > ScrollRowCount Then
            FindForm()?.SelectNextControl(Me, True, True, True, True)
        Else
            [Select](r, c)
        End If
    End Sub

    Private Sub Btn_Click(sender As Object, e As EventArgs)
        If _editor IsNot Nothing Then CommitEdit(True)
        Dim r As Integer = _row
        Dim c As Integer = _col
        ' 空行のボタンは先に行を追加する
        If HasBlankRow AndAlso r = BlankRow Then AddNewRow(c)
        RaiseEvent CellButtonClick(Me, New RowColEventArgs(r, c))
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If _editor IsNot Nothing AndAlso keyData = Keys.Escape Then
            CloseEditor(True)
            Return True
        End If
        If (_editor IsNot Nothing AndAlso (keyData = Keys.Enter OrElse keyData = Keys.Tab)) OrElse
           (Focused AndAlso keyData = Keys.Enter) Then
            CommitEdit(True)
            MoveAcross()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ' 編集できるカレントセルで文字を打つと、その文字でエディタを開く
    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        If _editor Is Nothing AndAlso Not Char.IsControl(e.KeyChar) AndAlso CanEdit(_row, _col) Then
            StartEditing(_row, _col)
            _editor.Text = e.KeyChar.ToString()
            _editor.SelectionStart = 1
            e.Handled = True
        End If
    End Sub

    ' クリック: 編集を確定し、編集できるセルならエディタを開く、それ以外はカレントにする
    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If _editor IsNot Nothing Then CommitEdit(True)
        Focus()
        ' A click on the header row returns here, so a header click never sorts, unlike C1FlexGrid
        ' under its default AllowSorting.
        If e.Y < _rows.DefaultSize Then Return
        Dim r As Integer = _topRow + (e.Y - _rows.DefaultSize) \ _rows.DefaultSize
        Dim x As Integer = 0
        For c As Integer = 0 To _cols.Count - 1
            If e.X >= x AndAlso e.X < x + _cols(c).Width Then
                If c = 0 OrElse r > ScrollRowCount Then Return
                If CanEdit(r, c) Then StartEditing(r, c) Else [Select](r, c)
                Return
            End If
            x += _cols(c).Width
        Next
    End Sub
#End Region

#Region "描画"
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        UpdateChildren()
        e.Graphics.Clear(BackColor)
        PaintRow(e.Graphics, 0)
        For r As Integer = _topRow To Math.Min(ScrollRowCount, _topRow + VisibleRowCount())
            PaintRow(e.Graphics, r)
        Next
        ' Paint イベント (画面側はここでホストしたボタンを動かす)
        MyBase.OnPaint(e)
    End Sub

    Private Sub PaintRow(g As Graphics, r As Integer)
        For c As Integer = 0 To _cols.Count - 1
            Dim rc As Rectangle = GetCellRect(r, c)
            If rc.IsEmpty Then Continue For
            Dim fixedCell As Boolean = r = 0 OrElse c = 0
            Dim back As Color = If(fixedCell, SystemColors.Control, If(r = _row AndAlso c = _col, Color.LightSteelBlue, BackColor))
            Using br As New SolidBrush(back)
                g.FillRectangle(br, rc)
            End Using
            g.DrawRectangle(SystemPens.ControlDark, rc.X, rc.Y, rc.Width - 1, rc.Height - 1)
            Dim text As String
            If r = 0 Then
                text = _cols(c).Caption
            ElseIf c = 0 Then
                text = If(HasBlankRow AndAlso r = BlankRow, "*", "")
            Else
                text = CellText(r, c)
            End If
            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or
                If(fixedCell, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left)
            TextRenderer.DrawText(g, text, Font, rc, ForeColor, flags)
        Next
    End Sub
#End Region

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        UpdateChildren()
        Invalidate()
    End Sub

End Class
