Namespace Forms

    ''' <summary>商品選択ダイアログ。選んだ商品を ProductEntityBase.ProductRow で返す。</summary>
    Public Class SubPdtMstForm
        Inherits SubProductListForm

        ''' <summary>
        ''' Set only by Pick, just before the dialog returns OK.
        ''' </summary>
        Private _row As Entity.ProductEntityBase.ProductRow

        Public Sub New()
            AddColumn("shohin_cd", "商品コード", 120)
            AddColumn("shohin_nm", "商品名", 220)
            AddColumn("shohin_kn", "フリガナ", 140)
        End Sub

        ''' <summary>一覧を表示し、OK なら選んだ商品を argRow に入れる（キャンセルなら argRow はそのまま）。</summary>
        Public Function showSubDialog(ByRef argRow As Entity.ProductEntityBase.ProductRow) As DialogResult
            Dim result As DialogResult = ShowDialog()
            ' argRow changes only on OK. On Cancel the caller's row is kept.
            If result = DialogResult.OK Then argRow = _row
            Return result
        End Function

        Protected Overrides Sub Pick(row As DataRow)
            ' Copies every ProductRow field from the selected row, including columns the list does
            ' not display.
            _row = Entity.ProductEntityBase.GetPostRow(row)
        End Sub

    End Class

End Namespace
