Imports Byd.Connection
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration

Namespace Entity

    ''' <summary>ログイン会員に連携している送り先会員（T070MemberHndlngPlcLnkage）</summary>
    Public Class T070MemberHndlngPlcLnkageDic

        ''' <summary>VALUE_MEMBER は「会員ID,PCID,ユーザID」、DISPLAY_MEMBER は送り先会員名</summary>
        Public Shared Function GetMemberUserList() As DataTable
            Dim dt As New DataTable
            ' PostgreSQL's || yields NULL if any part is NULL. The quoted aliases keep their upper
            ' case, so callers can read VALUE_MEMBER and DISPLAY_MEMBER by those names.
            Using query As PreparedQuery = DataAccess.GetInstance.CreatePreparedQuery(
                    "SELECT saki_commember_id || ',' || saki_pc_id || ',' || saki_login_user_id AS ""VALUE_MEMBER""" _
                    & ", saki_member_nm AS ""DISPLAY_MEMBER"" FROM T070MemberHndlngPlcLnkage" _
                    & " WHERE com_member_id = @com_member_id ORDER BY sort_seq")
                ' Only the logged-in member's links are returned, ordered by sort_seq.
                query.AddParameter("@com_member_id", SystemContext.ComMemberID)
                query.Fill(dt)
            End Using
            Return dt
        End Function

    End Class

End Namespace
