Imports System.Globalization

Namespace Utility

    ''' <summary>SQL 文に埋め込むリテラルを作る</summary>
    Public Class SqlHelper

        ''' <summary>引用符で囲んだ文字列リテラル（中の引用符は二重にする）。Nothing と DBNull は NULL</summary>
        Public Shared Function GetSqlCharForString(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then
                Return "NULL"
            End If
            ' Doubling each quote keeps the text inside the literal, so it's becomes 'it''s'.
            Return "'" & value.ToString().Replace("'", "''") & "'"
        End Function

        ''' <summary>数値リテラル。空白は NULL、数値として読めない値は FormatException</summary>
        Public Shared Function GetSqlCharForNumber(ByVal value As Object) As String
            ' Nothing, DBNull and whitespace-only text all trim to "" and give NULL.
            Dim text As String = Core.ReplaceNullValueAsString(value, "").Trim()
            If text = "" Then
                Return "NULL"
            End If
            ' Thousands separators and "." are read under the invariant culture, and the result is
            ' written without separators: " 1,234.50 " becomes "1234.50". A value beyond Decimal's
            ' range throws OverflowException.
            Return Decimal.Parse(text, NumberStyles.Number, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
        End Function

        ''' <summary>現在日時</summary>
        Public Shared Function ConvertSqlDate() As String
            ' The SQL keyword is returned as it is, so the time comes from the database, not from
            ' this machine.
            Return "CURRENT_TIMESTAMP"
        End Function

    End Class

End Namespace
