Imports Byd.Connection
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility

Namespace Entity

    ''' <summary>
    ''' 商品マスタ（T070PdtMst）。検索はログイン中の所有範囲（SystemContext.CommonPdt が 0 ならユーザ毎で
    ''' グループは空白1文字、それ以外はグループ共有）の中で行う。
    ''' </summary>
    Public Class ProductEntityBase

        ''' <summary>画面に表示する商品一件</summary>
        Public Class ProductRow
            ''' <summary>
            ''' Field names must equal T070PdtMst column names. GetPostRow looks each field up by
            ''' name, and a missing column makes the DataRow indexer throw.
            ''' </summary>
            Public shohin_cd As String
            Public shohin_nm As String
            Public shohin_kn As String
            Public size_kbn As String
            Public shohin_suryo As String
            Public shohin_jyuryo As String
            Public shohin_tanka As String
            Public trans_shohin_suryo As String
            Public trans_yuso_kosu As String
            Public horei_sbt As String
            Public kakitome_security_sbt As String
            Public waremono_kbn As String
            Public namamono_kbn As String
            Public binrui_kbn As String
            Public sakasama_ng_kbn As String
            Public shitadumi_ng_kbn As String
            Public over_25kg_kbn As String
            Public saki_commember_id As String
            Public saki_pc_id As String
            Public saki_login_user_id As String
            Public shohin_biko01 As String
            Public shohin_biko02 As String
            Public shohin_biko03 As String
            Public shohin_biko04 As String
            Public shohin_biko05 As String
            Public shohin_biko06 As String
            Public shohin_biko07 As String
            Public shohin_biko08 As String
            Public shohin_biko09 As String
            Public shohin_biko10 As String
            Public tax_rate_kbn As String
        End Class

        ''' <summary>所有範囲の商品（商品コード順）</summary>
        Public Shared Function FindAll() As DataTable
            ' Passes Nothing for shohin_cd, and the empty condition never references that
            ' parameter.
            Return Find(String.Empty, Nothing)
        End Function

        ''' <summary>所有範囲で商品コードが一致する商品。無ければ Nothing</summary>
        Public Shared Function FindByPrimaryKey(ByVal shohinCd As String) As DataRow
            ' The condition must begin with " AND" because it is appended after the ownership
            ' filter and before ORDER BY.
            Dim dt As DataTable = Find(" AND shohin_cd = @shohin_cd", shohinCd)
            If dt.Rows.Count = 0 Then
                Return Nothing
            End If
            ' Only the first row is returned, in shohin_cd order.
            Return dt.Rows(0)
        End Function

        ''' <summary>DataRow の同名の列を ProductRow に写す（NULL は Nothing）</summary>
        Public Shared Function GetPostRow(ByVal row As DataRow) As ProductRow
            Dim result As New ProductRow
            ' GetFields lists ProductRow's public fields. Each field is filled from the column of
            ' the same name.
            For Each field In GetType(ProductRow).GetFields()
                field.SetValue(result, Core.ReplaceNullValueAsString(row(field.Name), Nothing))
            Next
            Return result
        End Function

        Private Shared Function Find(ByVal condition As String, ByVal shohinCd As String) As DataTable
            Dim dt As New DataTable
            Dim sql As String = "SELECT * FROM T070PdtMst WHERE com_member_id = @com_member_id AND com_pc_id = @com_pc_id" _
                                & " AND login_group_id = @login_group_id"
            ' Example: with CommonPdt 0 the filter is login_group_id = ' ' AND login_user_id =
            ' LoginUserID. With any other value it is login_group_id = LoginGroupID and there is
            ' no user filter.
            If SystemContext.CommonPdt = 0 Then
                sql &= " AND login_user_id = @login_user_id"
            End If
            ' The optional condition goes between the WHERE filters and ORDER BY, so every result
            ' stays inside the ownership scope.
            Using query As PreparedQuery = DataAccess.GetInstance.CreatePreparedQuery(sql & condition & " ORDER BY shohin_cd")
                query.AddParameter("@com_member_id", SystemContext.ComMemberID)
                query.AddParameter("@com_pc_id", SystemContext.ComPcID)
                ' The single space must match how per-user rows store the group column, as the
                ' group comment in SystemContext describes.
                query.AddParameter("@login_group_id", If(SystemContext.CommonPdt = 0, Space(1), SystemContext.LoginGroupID))
                ' All five parameters are added on every call. The SQL uses @login_user_id only
                ' when CommonPdt is 0 and @shohin_cd only when the condition refers to it.
                query.AddParameter("@login_user_id", SystemContext.LoginUserID)
                query.AddParameter("@shohin_cd", shohinCd)
                query.Fill(dt)
            End Using
            Return dt
        End Function

    End Class

End Namespace
