Imports Byd.Connection

Namespace Configuration

    ''' <summary>
    ''' ログイン中の会員・PC・グループ・ユーザと端末の設定。Initialize がアプリケーション構成ファイルの
    ''' appSettings から読み込む。
    ''' </summary>
    Public Class SystemContext

        Public Shared Property ComMemberID As String
        Public Shared Property ComPcID As String
        Public Shared Property LoginGroupID As String
        Public Shared Property LoginUserID As String
        Public Shared Property LoginGroupNM As String
        Public Shared Property LoginUserNM As String
        ''' <summary>0: 商品はユーザ毎（グループは空白1文字で保存）、それ以外: グループで共有</summary>
        Public Shared Property CommonPdt As Integer
        Public Shared Property MachineId As String
        Public Shared Property AllowConfirmMsg As Boolean
        Public Shared Property MemberDic As New MemberDic

        ''' <summary>設定を読み込み、データベースに接続できれば True</summary>
        Public Shared Function Initialize() As Boolean
            ' AppSettings returns Nothing for a missing key. In that case CInt gives 0 and CBool
            ' gives False. Text that cannot be converted throws here, before the Try, so the
            ' exception reaches the caller instead of producing False.
            Dim settings = System.Configuration.ConfigurationManager.AppSettings
            ComMemberID = settings("ComMemberID")
            ComPcID = settings("ComPcID")
            LoginGroupID = settings("LoginGroupID")
            LoginUserID = settings("LoginUserID")
            LoginGroupNM = settings("LoginGroupNM")
            LoginUserNM = settings("LoginUserNM")
            ' CommonPdt decides how ProductEntityBase.Find scopes products. When it is 0, the
            ' query filters by user and uses a single-space group; any other value shares products
            ' across LoginGroupID.
            CommonPdt = CInt(settings("CommonPdt"))
            MachineId = settings("MachineId")
            AllowConfirmMsg = CBool(settings("AllowConfirmMsg"))
            ' MemberDic is created by its property initializer, so this assignment needs no null
            ' check.
            MemberDic.FrzUtlPbyFlg = settings("FrzUtlPbyFlg")
            Try
                ' "SELECT 1" is a round trip whose only purpose is to prove the database is
                ' reachable. Any exception while creating or running it yields False, and the
                ' exception itself is discarded.
                Using query As PreparedQuery = DataAccess.GetInstance.CreatePreparedQuery("SELECT 1")
                    query.ExecuteNoQuery()
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class

    ''' <summary>ログイン会員の契約情報</summary>
    Public Class MemberDic
        ''' <summary>冷凍（折りたたみ版）利用可フラグ。"0" は不可</summary>
        Public Property FrzUtlPbyFlg As String
    End Class

End Namespace
