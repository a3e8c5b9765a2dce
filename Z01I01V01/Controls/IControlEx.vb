Namespace Controls

    ''' <summary>入力チェック対象グループ</summary>
    Public Enum GroupKey
        None
        Group1
    End Enum

    ''' <summary>
    ''' 画面共通の入力コントロール。BaseSubForm が Id で見分け、IsRequired と Value で入力チェックと
    ''' 初期化を行う。
    ''' </summary>
    Public Interface IControlEx
        ReadOnly Property Id As String
        Property IsRequired As Boolean
        Property Value As Object
        Function Focus() As Boolean
    End Interface

End Namespace
