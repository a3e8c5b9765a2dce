' Reads and writes product master rows and their set-component rows for one edit screen. Each SQL
' statement is built as text from literal values and run through a PreparedQuery. On the read
' side, GetShohinDataCnt counts the master rows that a work table lists for one machine and this
' screen, and GetShohinData returns the row stored at one sort position, so the count bounds the
' positions a caller can ask for. Most filters depend on SystemContext: when CommonPdt is 0, rows
' are keyed by a single-space group id plus the login user; otherwise they are keyed by the login
' group alone. The write methods use whatever DataAccess the caller passes, while the read methods
' use DataAccess.GetInstance, and the set methods read the set code from the form given at
' construction.
Option Strict On

Imports System.Text
Imports Byd.Connection
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration

'-------------------------------------
' T栗cg}X^G383
'-------------------------------------
Public Class ProductDataAccess
    Inherits jp.pelrora.LabelPrintClient.Z01I01V01.Entity.ProductEntityBase

    ''' <summary>
    ''' tH[
    ''' </summary>
    Private m_form As ProductDataEditForm

    ''' <summary>
    ''' R}hR[Xgb
    ''' </summary>
    ''' <param name="argForm">tH[/param>
    Public Sub New(ByVal argForm As ProductDataEditForm)
        ' The form is read at call time, not copied here, so its product code and transport count
        ' boxes must hold the intended values whenever a set method runs.
        m_form = argForm
    End Sub

    ''' <summary>
    ''' iRZbge[uf[^ItCg
    ''' </summary>
    ''' <param name="machineID">}V[ID</param>
    ''' <returns>iRZbge[uf[^</returns>
    ''' <remarks></remarks>
    Public Function GetShohinDataCnt(ByVal machineID As String) As Integer
        ' Receives the single row that COUNT produces.
        Dim dt As New DataTable
        Dim query As PreparedQuery = Nothing
        Dim sql As New StringBuilder()

        sql.AppendLine(" SELECT                  ")
        sql.AppendLine("  COUNT(1)  AS CNT       ")
        sql.AppendLine(" FROM                    ")
        ' The two tables are joined by the conditions in the WHERE clause below, not by a JOIN
        ' clause.
        sql.AppendLine("   T070PdtMst AS  MK     ")
        sql.AppendLine("   ,T070WrkTblFwdDat  AS WK       ")
        sql.AppendLine(" WHERE 1 = 1             ")

        ' Only work rows written for this machine are counted.
        sql.AppendLine(" AND WK.machine_id = " & SqlHelper.GetSqlCharForString(machineID))
        ' The process id limits the work rows to this screen. It must equal the value used
        ' where the work rows are written, or nothing matches.
        sql.AppendLine(" AND WK.process_id = " & SqlHelper.GetSqlCharForString(ProductDataEditForm.FORM_ID))

        ' The work row holds the master key in value01 to value05, in the order member, pc, group,
        ' user, product code; a work row counts only when all five match one master row.
        sql.AppendLine(" AND MK.com_member_id = WK.value01  ")
        sql.AppendLine(" AND MK.com_pc_id = WK.value02  ")
        sql.AppendLine(" AND MK.login_group_id = WK.value03  ")
        sql.AppendLine(" AND MK.login_user_id = WK.value04  ")
        sql.AppendLine(" AND MK.shohin_cd = WK.value05  ")

        ' Any error is rethrown to the caller, and the Finally disposes the query whether Fill
        ' succeeds or throws.
        Try
            query = DataAccess.GetInstance.CreatePreparedQuery(sql.ToString)
            query.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            If query IsNot Nothing Then query.Dispose()
        End Try

        ' COUNT always yields exactly one row, so Rows(0) exists even when nothing matches and the
        ' result is then 0; with three matching work rows for this machine and screen, the result
        ' is 3.
        Return CInt(dt.Rows(0).Item(0))

    End Function

    ''' <summary>
    ''' iRZbge[uf[^擾
    ''' </summary>
    ''' <param name="machineID">}V[ID</param>
    ''' <param name="NowPage">݃y[W</param>
    ''' <returns>iRZbge[uf[^</returns>
    ''' <remarks></remarks>
    Public Function GetShohinData(ByVal machineID As String, ByVal NowPage As Integer) As DataTable
        ' Returns the master rows joined to the work row at one sort position, which the screen
        ' treats as one page.
        Dim dt As New DataTable
        Dim query As PreparedQuery = Nothing
        Dim sql As New StringBuilder()

        sql.AppendLine(" SELECT                 ")
        sql.AppendLine("com_member_id           ")
        sql.AppendLine(",com_pc_id               ")
        sql.AppendLine(",login_group_id          ")
        sql.AppendLine(",login_user_id           ")
        sql.AppendLine(",shohin_cd               ")
        sql.AppendLine(",shohin_nm               ")
        sql.AppendLine(",shohin_kn               ")
        sql.AppendLine(",size_kbn                ")
        sql.AppendLine(",shohin_suryo            ")
        sql.AppendLine(",shohin_jyuryo           ")
        sql.AppendLine(",shohin_tanka            ")
        sql.AppendLine(",horei_sbt               ")
        sql.AppendLine(",kakitome_security_sbt   ")
        sql.AppendLine(",over_25kg_kbn           ")
        sql.AppendLine(",waremono_kbn            ")
        sql.AppendLine(",namamono_kbn            ")
        sql.AppendLine(",binrui_kbn              ")
        sql.AppendLine(",sakasama_ng_kbn         ")
        sql.AppendLine(",shitadumi_ng_kbn        ")
        sql.AppendLine(",trans_shohin_suryo      ")
        sql.AppendLine(",trans_yuso_kosu         ")
        sql.AppendLine(",saki_commember_id       ")
        sql.AppendLine(",saki_pc_id              ")
        sql.AppendLine(",saki_login_user_id      ")
        sql.AppendLine(",shohin_biko01           ")
        sql.AppendLine(",shohin_biko02           ")
        sql.AppendLine(",shohin_biko03           ")
        sql.AppendLine(",shohin_biko04           ")
        sql.AppendLine(",shohin_biko05           ")
        sql.AppendLine(",shohin_biko06           ")
        sql.AppendLine(",shohin_biko07           ")
        sql.AppendLine(",shohin_biko08           ")
        sql.AppendLine(",shohin_biko09           ")
        sql.AppendLine(",shohin_biko10           ")
        sql.AppendLine(",del_kbn                 ")
        sql.AppendLine(",toroku_ymd              ")
        sql.AppendLine(",koshin_login_group_id   ")
        sql.AppendLine(",koshin_login_user_id    ")
        sql.AppendLine(",koshin_ymd              ")
        ' RTRIM removes trailing padding from the tax rate code, so the value compares equal to an
        ' unpadded code.
        sql.AppendLine(",RTRIM(tax_rate_kbn) as tax_rate_kbn")
        sql.AppendLine(" FROM                    ")
        sql.AppendLine("   T070PdtMst AS  MK     ")
        sql.AppendLine("   ,T070WrkTblFwdDat  AS WK       ")
        sql.AppendLine(" WHERE 1 = 1             ")

        ' Same machine and screen filter as GetShohinDataCnt, so the positions counted there are
        ' the ones selectable here.
        sql.AppendLine(" AND WK.machine_id = " & SqlHelper.GetSqlCharForString(machineID))
        sql.AppendLine(" AND WK.process_id = " & SqlHelper.GetSqlCharForString(ProductDataEditForm.FORM_ID))

        ' The same five-column key match as in the count query; a work row whose key no longer
        ' exists in the master returns nothing for its page.
        sql.AppendLine(" AND MK.com_member_id = WK.value01  ")
        sql.AppendLine(" AND MK.com_pc_id = WK.value02  ")
        sql.AppendLine(" AND MK.login_group_id = WK.value03  ")
        sql.AppendLine(" AND MK.login_user_id = WK.value04  ")
        sql.AppendLine(" AND MK.shohin_cd = WK.value05  ")

        ' The page number is matched against sort_seq directly, so NowPage 2 selects the work row
        ' whose sort_seq is 2; whether positions start at 0 or 1 depends on how the work rows were
        ' numbered when written.
        sql.AppendLine(" AND WK.sort_seq = " & SqlHelper.GetSqlCharForNumber(NowPage))

        ' The ordering matters only when several work rows share one sort position.
        sql.AppendLine(" ORDER BY")
        sql.AppendLine("   MK.login_group_id")
        sql.AppendLine("   ,MK.login_user_id")
        sql.AppendLine("   ,MK.com_member_id")

        Try
            query = DataAccess.GetInstance.CreatePreparedQuery(sql.ToString)
            query.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            If query IsNot Nothing Then query.Dispose()
        End Try

        ' A page with no matching row gives an empty table, not Nothing.
        Return dt
    End Function

    ''' <summary>
    ''' vZbgf[^擾
    ''' </summary>
    ''' <returns>vZbgf[^</returns>
    ''' <remarks></remarks>
    Public Function GetSetShohinData() As DataTable
        ' Lists the components of the set whose code is currently in the form's product code box,
        ' each with its own master details.
        Dim dt As New DataTable
        Dim query As PreparedQuery = Nothing
        Dim sql As New StringBuilder()

        sql.AppendLine(" SELECT                  ")
        ' The component's own product code is returned under the name setshohin_cd, while the
        ' set's code column SMK.setshohin_cd is not selected; GetSetShohinDataTable and
        ' InsertSetData use the same naming.
        sql.AppendLine("SMK.shohin_cd AS setshohin_cd")
        sql.AppendLine(",MK.shohin_nm            ")
        sql.AppendLine(",MK.shohin_kn            ")
        sql.AppendLine(",MK.shohin_suryo         ")
        sql.AppendLine(",MK.shohin_jyuryo        ")
        sql.AppendLine(",MK.shohin_tanka         ")
        sql.AppendLine(",RTRIM(MK.tax_rate_kbn) AS tax_rate_kbn")
        ' setshohin_suryo is the component's quantity within the set, and setyuso_kosu is the
        ' set's transport count, which InsertSetData writes with the same value on every component
        ' row.
        sql.AppendLine(",SMK.shohin_suryo AS setshohin_suryo")
        sql.AppendLine(",SMK.yuso_kosu AS setyuso_kosu")
        sql.AppendLine(" FROM                    ")
        sql.AppendLine("   T070PdtMst AS  MK     ")
        sql.AppendLine("   ,T070GrpPdtMst  AS SMK")
        sql.AppendLine(" WHERE 1 = 1             ")

        sql.AppendLine(" AND MK.com_member_id  =" & SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
        sql.AppendLine(" AND MK.com_pc_id      =" & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))
        ' CommonPdt 0 means personal products, stored with a single-space group id and the login
        ' user id; any other value means group-shared products, filtered by group only, so the
        ' user id is not checked.
        If SystemContext.CommonPdt = 0 Then
            sql.AppendLine(" AND MK.login_group_id = " & SqlHelper.GetSqlCharForString(Space(1)))
            sql.AppendLine(" AND MK.login_user_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        Else
            sql.AppendLine(" AND MK.login_group_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        End If
        ' The join repeats the key rule of the filter above, so components are taken only from
        ' master rows under the same member, pc and group, and the same user in the personal case.
        sql.AppendLine(" AND MK.com_member_id  = SMK.com_member_id")
        sql.AppendLine(" AND MK.com_pc_id      = SMK.com_pc_id")
        If SystemContext.CommonPdt = 0 Then
            sql.AppendLine(" AND MK.login_group_id = SMK.login_group_id")
            sql.AppendLine(" AND MK.login_user_id  = SMK.login_user_id")
        Else
            sql.AppendLine(" AND MK.login_group_id = SMK.login_group_id")
        End If
        ' The set code comes from the form text at call time; an empty box matches only set rows
        ' stored with that same value.
        sql.AppendLine(" AND SMK.setshohin_cd  =" & SqlHelper.GetSqlCharForString(m_form.txtshohin_cd.Text))
        sql.AppendLine(" AND MK.shohin_cd  = SMK.shohin_cd")

        sql.AppendLine(" ORDER BY")
        ' entry_seq is assigned from 0 upward by InsertSetData in the order of its input rows, so
        ' components come back in the order they were saved.
        sql.AppendLine("   SMK.entry_seq")

        Try
            query = DataAccess.GetInstance.CreatePreparedQuery(sql.ToString)
            query.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            If query IsNot Nothing Then query.Dispose()
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' vZbgf[^e[ucႪ
    ''' </summary>
    ''' <returns>vZbgf[^</returns>
    ''' <remarks></remarks>
    Public Shared Function GetSetShohinDataTable() As DataTable
        ' Builds an empty table with the column names of GetSetShohinData's result, so a set can
        ' be edited before any component is stored; columns added by name alone are of type
        ' String.
        Dim dt As New DataTable
        dt.Columns.Add("setshohin_cd")
        dt.Columns.Add("shohin_nm")
        dt.Columns.Add("shohin_kn")
        dt.Columns.Add("shohin_suryo")
        dt.Columns.Add("shohin_jyuryo")
        dt.Columns.Add("shohin_tanka")
        dt.Columns.Add("setshohin_suryo")
        dt.Columns.Add("setyuso_kosu")
        dt.Columns.Add("tax_rate_kbn")
        Return dt
    End Function

    ''' <summary>
    ''' iRXV
    ''' iRnʂXV
    ''' </summary>
    ''' <param name="dAccess">f[^AN^[</param>
    ''' <param name="dt">iR</param>
    ''' <returns> True:ԂɐL FALSE:f[^Ȃ</returns>
    ''' <remarks></remarks>
    Public Function UpdateData(ByVal dAccess As DataAccess, _
                               ByVal dt As DataTable) As Boolean
        Dim sql As New StringBuilder
        Dim query As PreparedQuery = Nothing
        ' Errors are rethrown, not turned into False, so a normal return always gives True; the
        ' affected row count is not checked, so True also comes back when the WHERE matches no
        ' row.
        UpdateData = False

        ' Only the first row is used; an empty table makes Rows(0) throw.
        Dim row As DataRow = dt.Rows(0)

        ' XV
        sql.AppendLine("UPDATE T070PdtMst ")
        sql.AppendLine("SET ")

        ' Text columns go through GetSqlCharForString and quantities, weights and prices go
        ' through GetSqlCharForNumber; the same split is used in InsertData.
        sql.AppendLine("shohin_nm             =" & SqlHelper.GetSqlCharForString(row.Item("shohin_nm")))
        sql.AppendLine(",shohin_kn             =" & SqlHelper.GetSqlCharForString(row.Item("shohin_kn")))
        sql.AppendLine(",size_kbn              =" & SqlHelper.GetSqlCharForString(row.Item("size_kbn")))
        sql.AppendLine(",shohin_suryo          =" & SqlHelper.GetSqlCharForNumber(row.Item("shohin_suryo")))
        sql.AppendLine(",shohin_jyuryo         =" & SqlHelper.GetSqlCharForNumber(row.Item("shohin_jyuryo")))
        sql.AppendLine(",shohin_tanka          =" & SqlHelper.GetSqlCharForNumber(row.Item("shohin_tanka")))
        sql.AppendLine(",horei_sbt             =" & SqlHelper.GetSqlCharForString(row.Item("horei_sbt")))
        sql.AppendLine(",kakitome_security_sbt =" & SqlHelper.GetSqlCharForString(row.Item("kakitome_security_sbt")))
        sql.AppendLine(",over_25kg_kbn         =" & SqlHelper.GetSqlCharForString(row.Item("over_25kg_kbn")))
        sql.AppendLine(",waremono_kbn          =" & SqlHelper.GetSqlCharForString(row.Item("waremono_kbn")))
        sql.AppendLine(",namamono_kbn          =" & SqlHelper.GetSqlCharForString(row.Item("namamono_kbn")))
        sql.AppendLine(",binrui_kbn            =" & SqlHelper.GetSqlCharForString(row.Item("binrui_kbn")))
        sql.AppendLine(",sakasama_ng_kbn       =" & SqlHelper.GetSqlCharForString(row.Item("sakasama_ng_kbn")))
        sql.AppendLine(",shitadumi_ng_kbn      =" & SqlHelper.GetSqlCharForString(row.Item("shitadumi_ng_kbn")))
        sql.AppendLine(",trans_shohin_suryo    =" & SqlHelper.GetSqlCharForNumber(row.Item("trans_shohin_suryo")))
        sql.AppendLine(",trans_yuso_kosu       =" & SqlHelper.GetSqlCharForNumber(row.Item("trans_yuso_kosu")))
        ' The row must carry saki_com_member_id and saki_com_pc_id; these differ from the
        ' saki_commember_id column that GetShohinData returns, so a row taken directly from that
        ' query does not have the names read here.
        sql.AppendLine(",saki_commember_id     =" & SqlHelper.GetSqlCharForString(row.Item("saki_com_member_id")))
        sql.AppendLine(",saki_pc_id            =" & SqlHelper.GetSqlCharForString(row.Item("saki_com_pc_id")))
        sql.AppendLine(",saki_login_user_id    =" & SqlHelper.GetSqlCharForString(row.Item("saki_login_user_id")))
        sql.AppendLine(",shohin_biko01         =" & SqlHelper.GetSqlCharForString(row.Item("shohin_biko01")))
        sql.AppendLine(",shohin_biko02         =" & SqlHelper.GetSqlCharForString(row.Item("shohin_biko02")))
        sql.AppendLine(",shohin_biko03         =" & SqlHelper.GetSqlCharForString(row.Item("shohin_biko03")))
        sql.AppendLine(",shohin_biko04         =" & SqlHelper.GetSqlCharForString(row.Item("shohin_biko04")))
        sql.AppendLine(",shohin_biko05         =" & SqlHelper.GetSqlCharForString(row.Item("shohin_biko05")))
        sql.AppendLine(",shohin_biko06         =" & SqlHelper.GetSqlCharForString(row.Item("shohin_biko06")))
        sql.AppendLine(",shohin_biko07         =" & SqlHelper.GetSqlCharForString(row.Item("shohin_biko07")))
        sql.AppendLine(",shohin_biko08         =" & SqlHelper.GetSqlCharForString(row.Item("shohin_biko08")))
        sql.AppendLine(",shohin_biko09         =" & SqlHelper.GetSqlCharForString(row.Item("shohin_biko09")))
        sql.AppendLine(",shohin_biko10         =" & SqlHelper.GetSqlCharForString(row.Item("shohin_biko10")))
        ' del_kbn is always written as '0', whatever value the row held before.
        sql.AppendLine(",del_kbn               = '0'")
        sql.AppendLine(",koshin_login_group_id =" & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        sql.AppendLine(",koshin_login_user_id  =" & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        ' Only the update date is refreshed; toroku_ymd is left as it was when the row was
        ' inserted.
        sql.AppendLine(",koshin_ymd            =" & SqlHelper.ConvertSqlDate())
        sql.AppendLine(",tax_rate_kbn          =" & SqlHelper.GetSqlCharForString(row.Item("tax_rate_kbn")))
        sql.AppendLine("WHERE 1=1")

        ' The key comes from SystemContext, not from the row; only shohin_cd is taken from the
        ' row, so the row's own member, pc, group and user values are ignored.
        sql.AppendLine(" AND com_member_id  =" & SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
        sql.AppendLine(" AND com_pc_id      =" & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))
        ' Same personal or shared key rule as GetSetShohinData; in the shared case any user's row
        ' in the group with this code is updated.
        If SystemContext.CommonPdt = 0 Then
            sql.AppendLine(" AND login_group_id = " & SqlHelper.GetSqlCharForString(Space(1)))
            sql.AppendLine(" AND login_user_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        Else
            sql.AppendLine(" AND login_group_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        End If
        ' The product code is part of the WHERE clause, not the SET list, so this statement cannot
        ' change a product's code.
        sql.AppendLine(" AND shohin_cd  =" & SqlHelper.GetSqlCharForString(row.Item("shohin_cd")))

        Try
            query = dAccess.CreatePreparedQuery(sql.ToString)
            query.ExecuteNoQuery()
            UpdateData = True
        Catch ex As Exception
            Throw ex
        Finally
            If query IsNot Nothing Then query.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' iRXV
    ''' iRnʂV
    ''' </summary>
    ''' <param name="dAccess">f[^AN^[</param>
    ''' <param name="dt">iR</param>
    ''' <returns> True:ԂɐL FALSE:f[^Ȃ</returns>
    ''' <remarks></remarks>
    Public Function InsertData(ByVal dAccess As DataAccess, _
                               ByVal dt As DataTable) As Boolean
        Dim sql As New StringBuilder
        Dim query As PreparedQuery = Nothing
        ' As in UpdateData, a failure throws, so False is never returned.
        InsertData = False

        ' Only the first row is inserted; an empty table makes Rows(0) throw.
        Dim row As DataRow = dt.Rows(0)

        ' V
        sql.AppendLine("INSERT INTO T070PdtMst ")
        sql.AppendLine("(")
        sql.AppendLine("com_member_id        ")
        sql.AppendLine(",com_pc_id            ")
        sql.AppendLine(",login_group_id       ")
        sql.AppendLine(",login_user_id        ")
        sql.AppendLine(",shohin_cd            ")
        sql.AppendLine(",shohin_nm            ")
        sql.AppendLine(",shohin_kn            ")
        sql.AppendLine(",size_kbn             ")
        sql.AppendLine(",shohin_suryo         ")
        sql.AppendLine(",shohin_jyuryo        ")
        sql.AppendLine(",shohin_tanka         ")
        sql.AppendLine(",horei_sbt            ")
        sql.AppendLine(",kakitome_security_sbt")
        sql.AppendLine(",over_25kg_kbn        ")
        sql.AppendLine(",waremono_kbn         ")
        sql.AppendLine(",namamono_kbn         ")
        sql.AppendLine(",binrui_kbn           ")
        sql.AppendLine(",sakasama_ng_kbn      ")
        sql.AppendLine(",shitadumi_ng_kbn     ")
        sql.AppendLine(",trans_shohin_suryo   ")
        sql.AppendLine(",trans_yuso_kosu      ")
        sql.AppendLine(",saki_commember_id    ")
        sql.AppendLine(",saki_pc_id           ")
        sql.AppendLine(",saki_login_user_id   ")
        sql.AppendLine(",shohin_biko01        ")
        sql.AppendLine(",shohin_biko02        ")
        sql.AppendLine(",shohin_biko03        ")
        sql.AppendLine(",shohin_biko04        ")
        sql.AppendLine(",shohin_biko05        ")
        sql.AppendLine(",shohin_biko06        ")
        sql.AppendLine(",shohin_biko07        ")
        sql.AppendLine(",shohin_biko08        ")
        sql.AppendLine(",shohin_biko09        ")
        sql.AppendLine(",shohin_biko10        ")
        sql.AppendLine(",del_kbn              ")
        sql.AppendLine(",toroku_ymd           ")
        sql.AppendLine(",koshin_login_group_id")
        sql.AppendLine(",koshin_login_user_id ")
        sql.AppendLine(",koshin_ymd           ")
        sql.AppendLine(",tax_rate_kbn         ")
        sql.AppendLine(")VALUES(")
        ' The key values are taken from SystemContext in the column order listed above; only
        ' shohin_cd comes from the row.
        sql.AppendLine(SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))
        ' The group column gets a single space for personal products and the login group for
        ' shared ones, matching the key rule the read and update methods filter on.
        If SystemContext.CommonPdt = 0 Then
            sql.AppendLine(" ," & SqlHelper.GetSqlCharForString(Space(1)))
        Else
            sql.AppendLine(" ," & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        End If
        ' The login user id is stored in both cases, although the shared-case filters elsewhere do
        ' not compare it.
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_cd")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_nm")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_kn")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("size_kbn")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForNumber(row.Item("shohin_suryo")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForNumber(row.Item("shohin_jyuryo")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForNumber(row.Item("shohin_tanka")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("horei_sbt")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("kakitome_security_sbt")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("over_25kg_kbn")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("waremono_kbn")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("namamono_kbn")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("binrui_kbn")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("sakasama_ng_kbn")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shitadumi_ng_kbn")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForNumber(row.Item("trans_shohin_suryo")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForNumber(row.Item("trans_yuso_kosu")))
        ' These values are read under the row names saki_com_member_id and saki_com_pc_id, as in
        ' UpdateData.
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("saki_com_member_id")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("saki_com_pc_id")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("saki_login_user_id")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_biko01")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_biko02")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_biko03")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_biko04")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_biko05")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_biko06")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_biko07")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_biko08")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_biko09")))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("shohin_biko10")))
        ' A new row starts with del_kbn '0', and both registration and update dates come from
        ' ConvertSqlDate.
        sql.AppendLine(",'0'")
        sql.AppendLine("," & SqlHelper.ConvertSqlDate())
        ' The updating group and user are the current login, the same values UpdateData writes.
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        sql.AppendLine("," & SqlHelper.ConvertSqlDate())
        sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("tax_rate_kbn")))
        sql.AppendLine(")")

        Try
            query = dAccess.CreatePreparedQuery(sql.ToString)
            ' Any database error raised here is rethrown by the Catch below.
            query.ExecuteNoQuery()
            InsertData = True
        Catch ex As Exception
            Throw ex
        Finally
            If query IsNot Nothing Then query.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' vZbgf[^폜
    ''' </summary>
    ''' <param name="dAccess">f[^AN^[</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DeleteSetData(ByVal dAccess As DataAccess) As Boolean
        Dim sql As New StringBuilder
        Dim query As PreparedQuery = Nothing
        ' Removes every component row of the set named in the form under the current key rule;
        ' when none exist, the statement still succeeds and True is returned.
        DeleteSetData = False

        sql.AppendLine("DELETE FROM T070GrpPdtMst")
        sql.AppendLine("WHERE 1=1 ")
        sql.AppendLine(" AND com_member_id  =" & SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
        sql.AppendLine(" AND com_pc_id      =" & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))
        ' The same personal or shared rule as the other statements, so only rows visible to this
        ' login are removed.
        If SystemContext.CommonPdt = 0 Then
            sql.AppendLine(" AND login_group_id = " & SqlHelper.GetSqlCharForString(Space(1)))
            sql.AppendLine(" AND login_user_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        Else
            sql.AppendLine(" AND login_group_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        End If
        ' The set code is read from the form at call time; it must be the same code InsertSetData
        ' will read, or the old components remain next to the new ones.
        sql.AppendLine(" AND setshohin_cd  =" & SqlHelper.GetSqlCharForString(m_form.txtshohin_cd.Text))
        Try
            query = dAccess.CreatePreparedQuery(sql.ToString)
            query.ExecuteNoQuery()
            DeleteSetData = True
        Catch ex As Exception
            Throw ex
        Finally
            If query IsNot Nothing Then query.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' vZbg f[^
    ''' </summary>
    ''' <param name="dAccess">f[^AN^[</param>
    ''' <param name="dt">vZbgf[^</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function InsertSetData(ByVal dAccess As DataAccess, _
                             ByVal dt As DataTable) As Boolean
        Dim sql As StringBuilder = Nothing
        Dim query As PreparedQuery = Nothing
        InsertSetData = False

        ' entry_seq numbers components in input order starting at 0; three rows are stored with 0,
        ' 1 and 2, which is the order GetSetShohinData reads them back in.
        Dim entry_seq As Integer = 0
        Try

            ' Each row is sent as its own statement; if one fails, the loop stops and the error is
            ' rethrown, and rows already inserted are not removed here.
            For Each row As DataRow In dt.Rows
                ' V
                sql = New StringBuilder()
                sql.AppendLine("INSERT INTO T070GrpPdtMst ")
                sql.AppendLine("(")
                sql.AppendLine("com_member_id        ")
                sql.AppendLine(",com_pc_id            ")
                sql.AppendLine(",login_group_id       ")
                sql.AppendLine(",login_user_id        ")
                sql.AppendLine(",setshohin_cd         ")
                sql.AppendLine(",yuso_kosu            ")
                sql.AppendLine(",entry_seq            ")
                sql.AppendLine(",shohin_cd            ")
                sql.AppendLine(",shohin_suryo         ")
                sql.AppendLine(",del_kbn              ")
                sql.AppendLine(",toroku_ymd           ")
                sql.AppendLine(",koshin_login_group_id")
                sql.AppendLine(",koshin_login_user_id ")
                sql.AppendLine(",koshin_ymd           ")
                sql.AppendLine(")VALUES(")
                sql.AppendLine(SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
                sql.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))
                ' Group column follows the personal or shared rule; the user column below always
                ' gets the current login user.
                If SystemContext.CommonPdt = 0 Then
                    sql.AppendLine("," & SqlHelper.GetSqlCharForString(Space(1)))
                Else
                    sql.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
                End If
                sql.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
                ' The set's own code comes from the form, not from the row.
                sql.AppendLine("," & SqlHelper.GetSqlCharForString(m_form.txtshohin_cd.Text))
                ' Commas are stripped before conversion, so a box showing 1,200 yields 1200;
                ' Core.ReplaceNullValueAsLong is given 0 as its fallback, and the result is
                ' written on every component row.
                sql.AppendLine("," & SqlHelper.GetSqlCharForNumber(Core.ReplaceNullValueAsLong(m_form.txtyuso_kosu.Text.Replace(",", ""), 0)))
                sql.AppendLine("," & SqlHelper.GetSqlCharForNumber(entry_seq))
                ' The row's setshohin_cd holds the component's product code, matching the naming
                ' used by GetSetShohinData and GetSetShohinDataTable.
                sql.AppendLine("," & SqlHelper.GetSqlCharForString(row.Item("setshohin_cd")))
                ' The component's quantity within the set, read from setshohin_suryo.
                sql.AppendLine("," & SqlHelper.GetSqlCharForNumber(row.Item("setshohin_suryo")))
                sql.AppendLine(",'0'")
                sql.AppendLine("," & SqlHelper.ConvertSqlDate())
                sql.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
                sql.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
                sql.AppendLine("," & SqlHelper.ConvertSqlDate())
                sql.AppendLine(")")

                ' The previous statement's query is disposed before a new one is created; the
                ' Finally disposes the last one.
                If query IsNot Nothing Then query.Dispose()
                query = dAccess.CreatePreparedQuery(sql.ToString)
                query.ExecuteNoQuery()
                ' Incremented only after a successful insert, so the stored sequence has no gaps.
                entry_seq += 1
            Next
            ' An empty table runs no insert and still returns True.
            InsertSetData = True
        Catch ex As Exception
            Throw ex
        Finally
            If query IsNot Nothing Then query.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' A͗pf[^\擾
    ''' </summary>
    ''' <param name="argShohinCD">R[h</param>
    ''' <returns>iRf[^</returns>
    ''' <remarks></remarks>
    Public Function SelectShohinData(ByVal argShohinCD As String) As DataTable
        ' Looks up one product by code for use as a set component; the result is empty when the
        ' code is unknown under the current key rule or when the product is itself a set.
        Dim dt As New DataTable
        Dim query As PreparedQuery = Nothing
        Dim sql As New StringBuilder()

        sql.AppendLine(" SELECT                  ")
        sql.AppendLine("MK.shohin_nm            ")
        sql.AppendLine(",MK.shohin_kn            ")
        sql.AppendLine(",MK.shohin_suryo         ")
        sql.AppendLine(",MK.shohin_jyuryo        ")
        sql.AppendLine(",MK.shohin_tanka         ")
        sql.AppendLine(",RTRIM(MK.tax_rate_kbn) AS tax_rate_kbn")
        sql.AppendLine(" FROM                    ")
        sql.AppendLine("   T070PdtMst AS  MK     ")
        sql.AppendLine(" WHERE 1 = 1             ")

        sql.AppendLine(" AND MK.com_member_id  =" & SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
        sql.AppendLine(" AND MK.com_pc_id      =" & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))
        If SystemContext.CommonPdt = 0 Then
            ' The unqualified columns here resolve to MK, the only table in the outer FROM.
            sql.AppendLine(" AND login_group_id = " & SqlHelper.GetSqlCharForString(Space(1)))
            sql.AppendLine(" AND login_user_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        Else
            sql.AppendLine(" AND login_group_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        End If
        ' The code is passed in rather than read from the form, so it can be a component code, not
        ' the set being edited.
        sql.AppendLine(" AND MK.shohin_cd  = " & SqlHelper.GetSqlCharForString(argShohinCD))

        ' NOT EXISTS drops the product when it has component rows of its own under the same key
        ' rule; if code A appears as setshohin_cd in the set table, looking up A returns no row,
        ' so a set cannot be added as a component.
        sql.AppendLine(" AND NOT EXISTS (          ")

        sql.AppendLine(" SELECT GMK.setshohin_cd   ")
        sql.AppendLine(" FROM T070GrpPdtMst AS GMK ")
        sql.AppendLine(" WHERE 1 = 1               ")
        sql.AppendLine(" AND GMK.com_member_id =" & SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
        sql.AppendLine(" AND GMK.com_pc_id =" & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))
        If SystemContext.CommonPdt = 0 Then
            sql.AppendLine(" AND GMK.login_group_id =" & SqlHelper.GetSqlCharForString(Space(1)))
            sql.AppendLine(" AND GMK.login_user_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        Else
            sql.AppendLine(" AND GMK.login_group_id =" & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        End If
        ' This correlation ties the subquery to the product being looked up; without it, any set
        ' stored for this login would hide every product.
        sql.AppendLine(" AND GMK.setshohin_cd = MK.shohin_cd")
        ' Grouping does not change whether a row exists, so it has no effect on the NOT EXISTS
        ' result.
        sql.AppendLine(" GROUP BY GMK.setshohin_cd          ")

        sql.AppendLine(" )")

        Try
            query = DataAccess.GetInstance.CreatePreparedQuery(sql.ToString)
            query.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            If query IsNot Nothing Then query.Dispose()
        End Try

        ' Returns the table even when it is empty, so callers check the row count rather than
        ' Nothing.
        Return dt
    End Function

End Class
