Imports Byd.Connection

Namespace Entity

    ''' <summary>コードマスタ（T070CodMst）。code_no は末尾の空白を除いて返す。</summary>
    Public Class T070CodMst

        ''' <summary>区分の有効なコード（表示順）。extraCondition は区分の条件にそのまま続けられる</summary>
        Public Shared Function GetCodeListSort(ByVal syscode1 As String, Optional ByVal extraCondition As String = "") As DataTable
            ' The parentheses keep extraCondition grouped with the category. Example: "OR syscode1
            ' = 'X'" gives (syscode1 = @syscode1 OR syscode1 = 'X') AND del_kbn = '0', so deleted
            ' codes stay excluded.
            Return GetCodeList("(syscode1 = @syscode1 " & extraCondition & ") AND del_kbn = '0'", syscode1)
        End Function

        ''' <summary>区分の全てのコード（削除済みを含む、表示順）</summary>
        Public Shared Function GetCodeListAll(ByVal syscode1 As String) As DataTable
            Return GetCodeList("syscode1 = @syscode1", syscode1)
        End Function

        Private Shared Function GetCodeList(ByVal condition As String, ByVal syscode1 As String) As DataTable
            Dim dt As New DataTable
            Using query As PreparedQuery = DataAccess.GetInstance.CreatePreparedQuery(
                    "SELECT RTRIM(code_no) AS code_no, code_nm FROM T070CodMst WHERE " & condition & " ORDER BY sort_seq, code_no")
                query.AddParameter("@syscode1", syscode1)
                query.Fill(dt)
            End Using
            Return dt
        End Function

    End Class

End Namespace
