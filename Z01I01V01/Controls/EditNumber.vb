Namespace Controls

    ''' <summary>
    ''' 数値入力用テキストボックス。数字だけを受け付け（AllowMinus でマイナス、DecPlaces &gt; 0 で小数点も）、
    ''' コードから Text を設定したときとフォーカスを離れたときに Format（例 "#,##0"）で表示する。
    ''' 背景色・全選択・Value（= Text）は EditText と同じ。
    ''' </summary>
    Public Class EditNumber
        Inherits EditText

        Public Property AllowMinus As Boolean
        Public Property Sign As Boolean
        Public Property DecMaxValue As Long
        Public Property DecMinValue As Long
        Public Property DecPlaces As Integer

        ''' <summary>数値なら Format で整形して表示する（"1200" → "1,200"、"" はそのまま）。</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                ' EditText.Value assigns Text, which reaches this override, so Value = 1200 shows
                ' "1,200" when Format is "#,##0".
                MyBase.Text = ToDisplayText(value)
            End Set
        End Property

        Private Function ToDisplayText(s As String) As String
            Dim d As Decimal
            ' Commas are removed before parsing, so "1,200" parses as 1200. Text that does not
            ' parse, such as "abc", is returned unchanged, and so is any text when Format is
            ' empty.
            If String.IsNullOrEmpty(Format) OrElse Not Decimal.TryParse(Convert.ToString(s).Replace(",", ""), d) Then
                Return s
            End If
            Return d.ToString(Format)
        End Function

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            ' Backspace passes as a control character. "-" and "." are accepted at any position
            ' and any number of times.
            Dim ok As Boolean = (e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) OrElse Char.IsControl(e.KeyChar) _
                OrElse (e.KeyChar = "-"c AndAlso AllowMinus) OrElse (e.KeyChar = "."c AndAlso DecPlaces > 0)
            ' Marking the key handled keeps the character out of the box.
            If Not ok Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            ' Formats the text before the base OnLeave restores BgColor.
            MyBase.Text = ToDisplayText(MyBase.Text)
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace
