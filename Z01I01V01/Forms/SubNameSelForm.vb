Namespace Forms

    ''' <summary>名称選択ダイアログ。選んだ商品のコードと名称を RecodeData に入れる。</summary>
    Public Class SubNameSelForm
        Inherits SubProductListForm

        ''' <summary>ダイアログの種類</summary>
        Public Enum DIALOG_TYPE
            SCRN_N05P01V01
        End Enum

        ''' <summary>選ばれたコードと名称</summary>
        Public Structure CodeName
            Public code As String
            Public name As String
        End Structure

        ''' <summary>
        ''' Pick fills this before OK is returned. After Cancel it keeps its previous contents,
        ''' which are both Nothing if nothing was ever picked.
        ''' </summary>
        Public RecodeData As CodeName

        ' 種類は SCRN_N05P01V01（商品）だけなので argType で表示は変わらない
        Public Sub New(argType As DIALOG_TYPE)
            AddColumn("shohin_cd", "商品コード", 120)
            AddColumn("shohin_nm", "商品名", 360)
        End Sub

        Protected Overrides Sub Pick(row As DataRow)
            ' Convert.ToString turns DBNull into "", so a NULL name is stored as an empty string.
            RecodeData.code = Convert.ToString(row("shohin_cd"))
            RecodeData.name = Convert.ToString(row("shohin_nm"))
        End Sub

    End Class

End Namespace
