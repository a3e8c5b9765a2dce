Namespace Utility

    ''' <summary>値の変換</summary>
    Public Class Core

        ''' <summary>Nothing か DBNull なら既定値、それ以外は文字列にした値</summary>
        Public Shared Function ReplaceNullValueAsString(ByVal value As Object, ByVal defaultValue As String) As String
            ' IsDBNull catches database nulls read from DataRow items, so both kinds of missing
            ' value give defaultValue.
            If value Is Nothing OrElse IsDBNull(value) Then
                Return defaultValue
            End If
            Return value.ToString()
        End Function

        ''' <summary>整数として読めない値（Nothing、DBNull、空白を含む）は既定値</summary>
        Public Shared Function ReplaceNullValueAsLong(ByVal value As Object, ByVal defaultValue As Long) As Long
            Dim result As Long
            ' The value goes through its string form first, so Nothing and DBNull become "" and
            ' fail the parse. Long.TryParse accepts surrounding spaces and a sign, so " -42 "
            ' gives -42, while "1.5" or an out-of-range number gives defaultValue.
            If Long.TryParse(ReplaceNullValueAsString(value, ""), result) Then
                Return result
            End If
            Return defaultValue
        End Function

    End Class

    ''' <summary>DataRow や コントロールの値の取り出し</summary>
    Public Class DBHelper

        Public Shared Function GetString(ByVal value As Object) As String
            ' A missing value becomes an empty string, not Nothing, so callers can compare the
            ' result with "".
            Return Core.ReplaceNullValueAsString(value, String.Empty)
        End Function

    End Class

End Namespace
