Namespace Controls

    ''' <summary>グリッドのセルに載せるコントロール (行の削除ボタンなど)。</summary>
    Public Class HostedControlClass
        ''' <summary>
        ''' The control is added to the grid's Controls, so its Bounds are grid-relative cell
        ''' coordinates.
        ''' </summary>
        Public _ctl As Control
        Private ReadOnly _grid As C1.Win.C1FlexGrid.C1FlexGrid
        Private ReadOnly _row As Integer
        Private ReadOnly _col As Integer

        Public Sub New(grid As C1.Win.C1FlexGrid.C1FlexGrid, ctl As Control, row As Integer, col As Integer)
            _grid = grid
            _ctl = ctl
            _row = row
            _col = col
            _grid.Controls.Add(_ctl)
            ' Places the control on its cell immediately after adding it.
            UpdatePosition()
        End Sub

        ''' <summary>セルの矩形に合わせる。行がスクロールで見えないときは隠す。</summary>
        Public Sub UpdatePosition()
            ' Positions only for the current scroll state. Nothing here calls it again, so callers
            ' must re-run it after scrolling or resizing.
            Dim rc As Rectangle = _grid.GetCellRect(_row, _col)
            If rc.IsEmpty Then
                _ctl.Visible = False
            Else
                _ctl.Bounds = rc
                _ctl.Visible = True
            End If
        End Sub
    End Class

End Namespace
