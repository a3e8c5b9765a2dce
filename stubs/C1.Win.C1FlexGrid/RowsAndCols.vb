' Stand-in for the outside grid library C1.Win.C1FlexGrid (its rows and columns), a working
' replacement written for this project.

''' <summary>グリッドの列 (ColumnInfo から作る)</summary>
Public Class Column
    Public Property Name As String = ""
    Public Property Caption As String = ""
    Public Property Width As Integer = 60
    Public Property AllowEditing As Boolean
    ''' <summary>"|..." のとき、カレントセルに "..." ボタンを出す</summary>
    Public Property ComboList As String = ""
    ''' <summary>値 → 表示文字列 (キーは Trim した文字列で比べる)</summary>
    Public Property DataMap As IDictionary
End Class

''' <summary>列の一覧。列0は固定の行ヘッダ列。</summary>
Public Class ColumnCollection
    Private ReadOnly _list As New List(Of Column)

    Public ReadOnly Property Count As Integer
        Get
            Return _list.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(index As Integer) As Column
        Get
            Return _list(index)
        End Get
    End Property

    ''' <summary>名前 (大文字小文字を区別しない) で列を返す。無いときは Nothing。</summary>
    Default Public ReadOnly Property Item(name As String) As Column
        Get
            Return _list.Find(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
        End Get
    End Property

    Friend Sub Clear()
        _list.Clear()
    End Sub

    Friend Sub Add(col As Column)
        _list.Add(col)
    End Sub
End Class

''' <summary>グリッドの1行。Item(列名 または 列番号) でバインド先 DataRow の値を読み書きする。</summary>
Public Class Row
    Private ReadOnly _grid As C1FlexGrid
    Private ReadOnly _index As Integer

    Friend Sub New(grid As C1FlexGrid, index As Integer)
        _grid = grid
        _index = index
    End Sub

    Default Public Property Item(key As Object) As Object
        Get
            Return _grid.GetData(_index, key)
        End Get
        Set(value As Object)
            _grid.SetData(_index, key, value)
        End Set
    End Property
End Class

''' <summary>行の一覧。行0は固定ヘッダ行、データ行 i は DataTable の行 i-1。</summary>
Public Class RowCollection
    Private ReadOnly _grid As C1FlexGrid
    Private _count As Integer = 1

    Friend Sub New(grid As C1FlexGrid)
        _grid = grid
    End Sub

    ''' <summary>ヘッダ行 + データ行の数 (追加用の空行は数えない)。設定は非バインド時のみ効く。</summary>
    Public Property Count As Integer
        Get
            If _grid.Table Is Nothing Then Return _count
            Return _grid.Table.Rows.Count + 1
        End Get
        Set(value As Integer)
            _count = value
            _grid.Invalidate()
        End Set
    End Property

    ''' <summary>行の高さ</summary>
    Public Property DefaultSize As Integer = 18

    Default Public ReadOnly Property Item(index As Integer) As Row
        Get
            ' Each read builds a new Row, so two reads of the same index give different objects,
            ' unlike C1FlexGrid, whose collection keeps its Row objects.
            Return New Row(_grid, index)
        End Get
    End Property
End Class
