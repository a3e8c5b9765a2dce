Namespace Forms

    ''' <summary>送り先選択ダイアログ（呼ぶボタンが無いので、コンパイルが通るだけの最小の形）。</summary>
    Public Class SubCliMstForm
        Inherits Form

        Public Sub New(kbn As String)
        End Sub

        ''' <summary>
        ''' Shows the form modally and returns its result. argRow is left as it was passed in.
        ''' </summary>
        Public Function showSubDialog(ByRef argRow As Entity.T070CliMst.ProductRow) As DialogResult
            Return Me.ShowDialog()
        End Function

    End Class

End Namespace
