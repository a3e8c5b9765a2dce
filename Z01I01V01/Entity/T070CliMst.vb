Namespace Entity

    ''' <summary>得意先マスタ。送り先会員の選択ダイアログ（SubCliMstForm）が返す行の型だけを持つ。</summary>
    Public Class T070CliMst

        ''' <summary>
        ''' Has no members. It only supplies the parameter type of SubCliMstForm.showSubDialog.
        ''' </summary>
        Public Class ProductRow
        End Class

    End Class

End Namespace
