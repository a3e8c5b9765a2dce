Namespace Controls

    ''' <summary>
    ''' CollapseGroupBox を元の上下の並び（Top 順）で縦に積むパネル。
    ''' ボックスが閉じるとその分だけ下のボックスが上に詰まり、開くと元の位置に戻る。
    ''' </summary>
    Public Class CollapsePanel
        Inherits Panel

        ' 各ボックスの元の Top（最初にどれかが閉じたときに覚える）
        Private ReadOnly _originalTop As New Dictionary(Of CollapseGroupBox, Integer)

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is CollapseGroupBox Then
                ' Only CollapseGroupBox children are tracked. Any other control added to the panel
                ' keeps its own position.
                AddHandler e.Control.SizeChanged, AddressOf Box_SizeChanged
            End If
        End Sub

        Private Sub Box_SizeChanged(sender As Object, e As EventArgs)
            Dim boxes As List(Of CollapseGroupBox) = Controls.OfType(Of CollapseGroupBox)().ToList()
            ' どれも閉じていないうちのサイズ変更（デザイナ・自動スケーリング）では元の並びのまま
            If _originalTop.Count = 0 AndAlso boxes.All(Function(b) b.Height = b.FullHeight) Then Return
            For Each box As CollapseGroupBox In boxes
                ' Adding AutoScrollPosition.Y (zero or negative) converts to unscrolled
                ' coordinates. Example: scrolled 50, shown Top 60 → stored 110.
                If Not _originalTop.ContainsKey(box) Then _originalTop(box) = box.Top - AutoScrollPosition.Y
            Next
            ' 上のボックスが閉じて空けた高さの分だけ上へずらす
            Dim freed As Integer = 0
            ' Boxes go top to bottom, each moved up by the height freed above it. Example: A at 0
            ' (full 100, now 24), B at 110, C at 200 → freed 76 → B at 34, C at 124.
            For Each box As CollapseGroupBox In boxes.OrderBy(Function(b) _originalTop(b))
                box.Top = _originalTop(box) - freed + AutoScrollPosition.Y
                freed += box.FullHeight - box.Height
            Next
        End Sub

    End Class

End Namespace
