' Drives a product edit form: it fills the form and its set-product grid from stored rows, reads
' the edited controls back into DataTables, and saves them in one transaction. SetPageData is the
' paging path: it loads one product row by machine ID and index, binds it through the private
' SetFormData, binds the set rows through SetGridData, and updates the navigation controls with
' the total count. On save, GetFormData and GetGridData turn the controls into a one-row product
' table and a table of set lines, which InsertData or UpdateData write through the
' ProductDataAccess object created in the constructor. Every method shares that form reference and
' data-access object, and each coded field is carried as a string, with a blank radio button
' standing for an empty code.
Imports jp.pelrora.LabelPrintClient.Z01I01V01
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports C1.Win.C1FlexGrid
Imports Byd.Connection
Imports System.Text

''' <summary>
''' Keeps the form reference and one data-access object for its whole life; every method reads or
''' writes the form's controls directly, so the form's controls must exist before SetHeadData or
''' SetPageData runs.
''' </summary>
Public Class ProductRegistrationService

  'フォーム
  Private m_form As ProductDataEditForm

  'エンティティ
  Private Ent As ProductDataAccess

  'パラメタ
  ''' <summary>
  ''' 利用者キー構造体
  ''' </summary>
  ''' <remarks></remarks>
  Protected Structure UserKey
    ''' <summary>
    ''' 契約者企業ID
    ''' </summary>
    ''' <remarks></remarks>
    Public com_member_id As String

    ''' <summary>
    ''' パソコンID
    ''' </summary>
    ''' <remarks></remarks>
    Public com_pc_id As String

    ''' <summary>
    ''' ログイングループID
    ''' </summary>
    ''' <remarks></remarks>
    Public login_group_id As String

    ''' <summary>
    ''' ログインユーザID
    ''' </summary>
    ''' <remarks></remarks>
    Public login_user_id As String
  End Structure
  ''' <summary>
  ''' Starts with the SystemContext IDs set in the constructor; the private SetFormData later
  ''' overwrites all four with the IDs stored on the loaded product row, with null columns becoming
  ''' empty strings.
  ''' </summary>
  Protected keys As UserKey = Nothing

  ''' <summary>
  ''' ヘッダー構造体
  ''' </summary>
  ''' <remarks></remarks>
  Protected Structure Head
    ''' <summary>
    ''' 契約者企業ＩＤ
    ''' </summary>
    ''' <remarks></remarks>
    Public com_member_id As String
    ''' <summary>
    ''' パソコンＩＤ
    ''' </summary>
    ''' <remarks></remarks>
    Public com_pc_id As String
    ''' <summary>
    ''' ログイングループ名
    ''' </summary>
    ''' <remarks></remarks>
    Public login_group_nm As String
    ''' <summary>
    ''' ログインユーザー名
    ''' </summary>
    ''' <remarks></remarks>
    Public login_user_nm As String
  End Structure
  ''' <summary>
  ''' Holds display names rather than IDs for the group and user; it is filled once in the
  ''' constructor and read only by SetHeadData.
  ''' </summary>
  Protected Heads As Head = Nothing

#Region "初期処理"

  ''' <summary>
  ''' コンストラクタ
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub New(ByVal argForm As ProductDataEditForm)

    '親フォーム退避
    Me.m_form = argForm

    ' The IDs and names are copied from SystemContext here, so the header labels show the values
    ' captured when this service was constructed.
    Me.keys.com_member_id = Z01I01V01.Configuration.SystemContext.ComMemberID
    Me.keys.com_pc_id = Z01I01V01.Configuration.SystemContext.ComPcID
    Me.keys.login_group_id = Z01I01V01.Configuration.SystemContext.LoginGroupID
    Me.keys.login_user_id = Z01I01V01.Configuration.SystemContext.LoginUserID

    ' SetHeadData shows these header values.
    Heads.com_member_id = Z01I01V01.Configuration.SystemContext.ComMemberID
    Heads.com_pc_id = Z01I01V01.Configuration.SystemContext.ComPcID
    Heads.login_group_nm = Z01I01V01.Configuration.SystemContext.LoginGroupNM
    Heads.login_user_nm = Z01I01V01.Configuration.SystemContext.LoginUserNM

    'エンティティのインスタンスを生成
    Ent = New ProductDataAccess(argForm)

  End Sub

  ''' <summary>
  ''' ヘッダーエリアデータバインド処理
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub SetHeadData()
    ' Visibility depends on the current SystemContext group ID, while the label texts come from
    ' the names captured in Heads.
    With Me.m_form
      ' With no group ID, empty or only spaces, both group labels are hidden and the user labels
      ' move into their positions so the header shows no gap; for example a group ID of "  " trims
      ' to empty and takes this branch.
      If String.IsNullOrEmpty(Z01I01V01.Configuration.SystemContext.LoginGroupID.Trim()) = True Then
        .lblLogin_group_id.Visible = False
        .lblGroup.Visible = False
        .lblLogin_user_id.Location = .lblLogin_group_id.Location
        .lblUserNM.Location = .lblGroup.Location
      Else
        .lblLogin_group_id.Visible = True
        .lblGroup.Visible = True
      End If

      ' The texts are set in both branches, so the hidden group label still receives the group
      ' name.
      .lblCom_member_id.Text = Heads.com_member_id
      .lblLogin_group_id.Text = Heads.login_group_nm
      .lblLogin_user_id.Text = Heads.login_user_nm
    End With
  End Sub


  ''' <summary>
  ''' フォームデータをバインドする。
  ''' </summary>
  ''' <param name="dt">対象データソース</param>
  ''' <remarks></remarks>
  Private Sub SetFormData(ByVal dt As DataTable)
    ' An empty table leaves every control and the keys unchanged, so the form keeps whatever it
    ' showed before.
    If dt.Rows.Count > 0 Then
      Dim row As DataRow = dt.Rows(0)

      With m_form
        ' Only the first row is bound; null columns become empty strings through
        ' ReplaceNullValueAsString, so no control receives DBNull.
        keys.com_member_id = Core.ReplaceNullValueAsString(row.Item("com_member_id"), "")
        keys.com_pc_id = Core.ReplaceNullValueAsString(row.Item("com_pc_id"), "")
        keys.login_group_id = Core.ReplaceNullValueAsString(row.Item("login_group_id"), "")
        keys.login_user_id = Core.ReplaceNullValueAsString(row.Item("login_user_id"), "")

        .txtshohin_cd.Text = Core.ReplaceNullValueAsString(row.Item("shohin_cd"), "")

        .txtshohin_nm.Text = Core.ReplaceNullValueAsString(row.Item("shohin_nm"), "")
        .txtshohin_kn.Text = Core.ReplaceNullValueAsString(row.Item("shohin_kn"), "")
        .cmbsize_kbn.SelectedValue = Core.ReplaceNullValueAsString(row.Item("size_kbn"), "")
        .txtshohin_suryo.Text = Core.ReplaceNullValueAsString(row.Item("shohin_suryo"), "")

        .txtshohin_jyuryo.Text = Core.ReplaceNullValueAsString(row.Item("shohin_jyuryo"), "")
        .txtshohin_tanka.Text = Core.ReplaceNullValueAsString(row.Item("shohin_tanka"), "")
        .txttrans_shohin_suryo.Text = Core.ReplaceNullValueAsString(row.Item("trans_shohin_suryo"), "")
        .txttrans_yuso_kosu.Text = Core.ReplaceNullValueAsString(row.Item("trans_yuso_kosu"), "")

        ' Each coded field maps its trimmed code to one radio button, with the unsuffixed button
        ' as the fallback for blank or unknown codes; for example " 1 " trims to "1" and checks
        ' rdohorei_sbt1, while "9" checks rdohorei_sbt.
        Dim horei_sbtval As String = Core.ReplaceNullValueAsString(row.Item("horei_sbt"), "").Trim()
        If horei_sbtval = "0" Then
          .rdohorei_sbt0.Checked = True
        ElseIf horei_sbtval = "1" Then
          .rdohorei_sbt1.Checked = True
        ElseIf horei_sbtval = "2" Then
          ' When this branch checks the blank button, GetFormData later reads that button back as
          ' an empty code, so saving this page turns a stored "2" into an empty horei_sbt.
          If Z01I01V01.Configuration.SystemContext.MemberDic.FrzUtlPbyFlg.Equals("0") Then   '折りたたみFAXは、折りたたみ版利用可フラグが0:不可の契約の場合、
            .rdohorei_sbt.Checked = True                                                    '空欄とする。画面上に表示されないため、空欄を画面上で選択できない。
          Else
            .rdohorei_sbt2.Checked = True
          End If
        Else
          .rdohorei_sbt.Checked = True
        End If
        ' This field has three real codes, unlike the two-way flags below; any other value checks
        ' the blank button.
        Dim kakitome_security_sbtval As String = Core.ReplaceNullValueAsString(row.Item("kakitome_security_sbt"), "").Trim()
        If kakitome_security_sbtval = "0" Then
          .rdokakitome_security_sbt0.Checked = True                                     '0:未指定、1:書留保証
        ElseIf kakitome_security_sbtval = "1" Then                                      '2:書留保証(50万まで)のいずれか
          .rdokakitome_security_sbt1.Checked = True
        ElseIf kakitome_security_sbtval = "2" Then
          .rdokakitome_security_sbt2.Checked = True
        Else
          .rdokakitome_security_sbt.Checked = True
        End If

        ' The remaining five flags follow the same 0, 1 or blank pattern, and GetFormData writes
        ' each back under the same column name.
        Dim waremono_kbnval As String = Core.ReplaceNullValueAsString(row.Item("waremono_kbn"), "").Trim()
        If waremono_kbnval = "0" Then            'ワレモノ区分
          .rdowaremono_kbn0.Checked = True
        ElseIf waremono_kbnval = "1" Then
          .rdowaremono_kbn1.Checked = True
        Else
          .rdowaremono_kbn.Checked = True
        End If
        Dim namamono_kbnval As String = Core.ReplaceNullValueAsString(row.Item("namamono_kbn"), "").Trim()
        If namamono_kbnval = "0" Then            '生物区分
          .rdonamamono_kbn0.Checked = True
        ElseIf namamono_kbnval = "1" Then
          .rdonamamono_kbn1.Checked = True
        Else
          .rdonamamono_kbn.Checked = True
        End If
        Dim binrui_kbnval As String = Core.ReplaceNullValueAsString(row.Item("binrui_kbn"), "").Trim()
        If binrui_kbnval = "0" Then              '便類区分
          .rdobinrui_kbn0.Checked = True
        ElseIf binrui_kbnval = "1" Then
          .rdobinrui_kbn1.Checked = True
        Else
          .rdobinrui_kbn.Checked = True
        End If
        Dim sakasama_ng_kbnval As String = Core.ReplaceNullValueAsString(row.Item("sakasama_ng_kbn"), "").Trim()
        If sakasama_ng_kbnval = "0" Then         '逆さまNG区分
          .rdosakasama_ng_kbn0.Checked = True
        ElseIf sakasama_ng_kbnval = "1" Then
          .rdosakasama_ng_kbn1.Checked = True
        Else
          .rdosakasama_ng_kbn.Checked = True
        End If
        Dim shitadumi_ng_kbnval As String = Core.ReplaceNullValueAsString(row.Item("shitadumi_ng_kbn"), "").Trim()
        If shitadumi_ng_kbnval = "0" Then        '下積み禁止区分
          .rdoshitadumi_ng_kbn0.Checked = True
        ElseIf shitadumi_ng_kbnval = "1" Then
          .rdoshitadumi_ng_kbn1.Checked = True
        Else
          .rdoshitadumi_ng_kbn.Checked = True
        End If
        Dim over_25kg_kbnval As String = Core.ReplaceNullValueAsString(row.Item("over_25kg_kbn"), "").Trim()
        If over_25kg_kbnval = "0" Then           '25kg以下区分
          .rdoover_25kg_kbn0.Checked = True
        ElseIf over_25kg_kbnval = "1" Then
          .rdoover_25kg_kbn1.Checked = True
        Else
          .rdoover_25kg_kbn.Checked = True
        End If

        ' The destination combo's values are comma-joined triples of member ID, PC ID and login
        ' user ID, such as "A,B,C", and GetFormData splits the selected value on the same commas;
        ' a row with no destination yields the value ",,".
        .cmbSaki_com_member_id.SelectedValue = Core.ReplaceNullValueAsString(row.Item("saki_commember_id"), "") _
                           & "," & Core.ReplaceNullValueAsString(row.Item("saki_pc_id"), "") & "," & Core.ReplaceNullValueAsString(row.Item("saki_login_user_id"), "")

        .txtshohin_biko01.Text = Core.ReplaceNullValueAsString(row.Item("shohin_biko01"), "")
        .txtshohin_biko02.Text = Core.ReplaceNullValueAsString(row.Item("shohin_biko02"), "")
        .txtshohin_biko03.Text = Core.ReplaceNullValueAsString(row.Item("shohin_biko03"), "")
        .txtshohin_biko04.Text = Core.ReplaceNullValueAsString(row.Item("shohin_biko04"), "")
        .txtshohin_biko05.Text = Core.ReplaceNullValueAsString(row.Item("shohin_biko05"), "")
        .txtshohin_biko06.Text = Core.ReplaceNullValueAsString(row.Item("shohin_biko06"), "")
        .txtshohin_biko07.Text = Core.ReplaceNullValueAsString(row.Item("shohin_biko07"), "")
        .txtshohin_biko08.Text = Core.ReplaceNullValueAsString(row.Item("shohin_biko08"), "")
        .txtshohin_biko09.Text = Core.ReplaceNullValueAsString(row.Item("shohin_biko09"), "")
        .txtshohin_biko10.Text = Core.ReplaceNullValueAsString(row.Item("shohin_biko10"), "")

        ' A blank tax code falls back to the code_no of the first row of the sorted 消費税率区分 code
        ' list, so a product stored without a rate shows that first code.
        If Not Core.ReplaceNullValueAsString(row.Item("tax_rate_kbn"), "").Trim() = "" Then
          .cmbtax_rate_kbn.SelectedValue = Core.ReplaceNullValueAsString(row.Item("tax_rate_kbn"), "").Trim()
        Else
          .cmbtax_rate_kbn.SelectedValue = Core.ReplaceNullValueAsString(T070CodMst.GetCodeListSort("消費税率区分").Rows(0).Item("code_no"), "").Trim()
        End If

      End With
    End If
  End Sub

  ''' <summary>
  ''' フォームデータをバインドする。
  ''' </summary>
  ''' <param name="productRow">対象データソース</param>
  ''' <remarks></remarks>
  Public Sub SetFormData(ByVal productRow As ProductEntityBase.ProductRow)
    ' Applies the same mapping as the private overload but from a typed ProductRow, and it leaves
    ' keys untouched; the two overloads carry matching copies of every mapping, so a change to one
    ' belongs in both.
    With m_form
      '商品コード  
      .txtshohin_cd.Text = Core.ReplaceNullValueAsString(productRow.shohin_cd, "")
      '商品名
      .txtshohin_nm.Text = Core.ReplaceNullValueAsString(productRow.shohin_nm, "")
      'フリガナ
      .txtshohin_kn.Text = Core.ReplaceNullValueAsString(productRow.shohin_kn, "")
      '規格区分
      .cmbsize_kbn.SelectedValue = Core.ReplaceNullValueAsString(productRow.size_kbn, "")
      '数量
      .txtshohin_suryo.Text = Core.ReplaceNullValueAsString(productRow.shohin_suryo, "")
      '重量
      .txtshohin_jyuryo.Text = Core.ReplaceNullValueAsString(productRow.shohin_jyuryo, "")
      '単価
      .txtshohin_tanka.Text = Core.ReplaceNullValueAsString(productRow.shohin_tanka, "")
      '配送商品数量
      .txttrans_shohin_suryo.Text = Core.ReplaceNullValueAsString(productRow.trans_shohin_suryo, "")
      '数量
      .txttrans_yuso_kosu.Text = Core.ReplaceNullValueAsString(productRow.trans_yuso_kosu, "")

      '折りたたみ区分(ラジオボタン)
      Dim horei_sbtval As String = Core.ReplaceNullValueAsString(productRow.horei_sbt, "").Trim()
      If horei_sbtval = "0" Then
        .rdohorei_sbt0.Checked = True
      ElseIf horei_sbtval = "1" Then
        .rdohorei_sbt1.Checked = True
      ElseIf horei_sbtval = "2" Then
        ' Same rule as in the DataTable overload: under a contract whose flag is "0", a stored "2"
        ' is shown as the blank button.
        If Z01I01V01.Configuration.SystemContext.MemberDic.FrzUtlPbyFlg.Equals("0") Then   '折りたたみFAXは、折りたたみ版利用可フラグが0:不可の契約の場合、
          .rdohorei_sbt.Checked = True                                                    '空欄とする。画面上に表示されないため、空欄を画面上で選択できない。
        Else
          .rdohorei_sbt2.Checked = True
        End If
      Else
        .rdohorei_sbt.Checked = True
      End If

      '書留保証区分(ラジオボタン)
      Dim kakitome_security_sbtval As String = Core.ReplaceNullValueAsString(productRow.kakitome_security_sbt, "").Trim()
      If kakitome_security_sbtval = "0" Then
        .rdokakitome_security_sbt0.Checked = True                                     '0:未指定、1:書留保証
      ElseIf kakitome_security_sbtval = "1" Then                                      '2:書留保証(50万まで)のいずれか
        .rdokakitome_security_sbt1.Checked = True
      ElseIf kakitome_security_sbtval = "2" Then
        .rdokakitome_security_sbt2.Checked = True
      Else
        .rdokakitome_security_sbt.Checked = True
      End If

      'ワレモノ区分(ラジオボタン)
      Dim waremono_kbnval As String = Core.ReplaceNullValueAsString(productRow.waremono_kbn, "").Trim()
      If waremono_kbnval = "0" Then
        .rdowaremono_kbn0.Checked = True
      ElseIf waremono_kbnval = "1" Then
        .rdowaremono_kbn1.Checked = True
      Else
        .rdowaremono_kbn.Checked = True
      End If

      '生物区分(ラジオボタン)
      Dim namamono_kbnval As String = Core.ReplaceNullValueAsString(productRow.namamono_kbn, "").Trim()
      If namamono_kbnval = "0" Then
        .rdonamamono_kbn0.Checked = True
      ElseIf namamono_kbnval = "1" Then
        .rdonamamono_kbn1.Checked = True
      Else
        .rdonamamono_kbn.Checked = True
      End If

      '便類区分(ラジオボタン)
      Dim binrui_kbnval As String = Core.ReplaceNullValueAsString(productRow.binrui_kbn, "").Trim()
      If binrui_kbnval = "0" Then
        .rdobinrui_kbn0.Checked = True
      ElseIf binrui_kbnval = "1" Then
        .rdobinrui_kbn1.Checked = True
      Else
        .rdobinrui_kbn.Checked = True
      End If

      '逆さまNG区分(ラジオボタン)
      Dim sakasama_ng_kbnval As String = Core.ReplaceNullValueAsString(productRow.sakasama_ng_kbn, "").Trim()
      If sakasama_ng_kbnval = "0" Then
        .rdosakasama_ng_kbn0.Checked = True
      ElseIf sakasama_ng_kbnval = "1" Then
        .rdosakasama_ng_kbn1.Checked = True
      Else
        .rdosakasama_ng_kbn.Checked = True
      End If

      '下積み禁止区分(ラジオボタン)
      Dim shitadumi_ng_kbnval As String = Core.ReplaceNullValueAsString(productRow.shitadumi_ng_kbn, "").Trim()
      If shitadumi_ng_kbnval = "0" Then
        .rdoshitadumi_ng_kbn0.Checked = True
      ElseIf shitadumi_ng_kbnval = "1" Then
        .rdoshitadumi_ng_kbn1.Checked = True
      Else
        .rdoshitadumi_ng_kbn.Checked = True
      End If

      '25kg以下区分(ラジオボタン)
      Dim over_25kg_kbnval As String = Core.ReplaceNullValueAsString(productRow.over_25kg_kbn, "").Trim()
      If over_25kg_kbnval = "0" Then
        .rdoover_25kg_kbn0.Checked = True
      ElseIf over_25kg_kbnval = "1" Then
        .rdoover_25kg_kbn1.Checked = True
      Else
        .rdoover_25kg_kbn.Checked = True
      End If

      ' Builds the same member, PC and user triple that the DataTable overload builds, from the
      ' typed row's three destination fields.
      .cmbSaki_com_member_id.SelectedValue = Core.ReplaceNullValueAsString(productRow.saki_commember_id, "") _
                         & "," & Core.ReplaceNullValueAsString(productRow.saki_pc_id, "") & "," & Core.ReplaceNullValueAsString(productRow.saki_login_user_id, "")

      '商品備考01
      .txtshohin_biko01.Text = Core.ReplaceNullValueAsString(productRow.shohin_biko01, "")
      '商品備考02
      .txtshohin_biko02.Text = Core.ReplaceNullValueAsString(productRow.shohin_biko02, "")
      '商品備考03
      .txtshohin_biko03.Text = Core.ReplaceNullValueAsString(productRow.shohin_biko03, "")
      '商品備考04
      .txtshohin_biko04.Text = Core.ReplaceNullValueAsString(productRow.shohin_biko04, "")
      '商品備考05
      .txtshohin_biko05.Text = Core.ReplaceNullValueAsString(productRow.shohin_biko05, "")

      '商品備考06
      .txtshohin_biko06.Text = Core.ReplaceNullValueAsString(productRow.shohin_biko06, "")
      '商品備考07
      .txtshohin_biko07.Text = Core.ReplaceNullValueAsString(productRow.shohin_biko07, "")
      '商品備考08
      .txtshohin_biko08.Text = Core.ReplaceNullValueAsString(productRow.shohin_biko08, "")
      '商品備考09
      .txtshohin_biko09.Text = Core.ReplaceNullValueAsString(productRow.shohin_biko09, "")
      '商品備考10
      .txtshohin_biko10.Text = Core.ReplaceNullValueAsString(productRow.shohin_biko10, "")

      '消費税率区分
      If Not Core.ReplaceNullValueAsString(productRow.tax_rate_kbn, "").Trim() = "" Then
        ' A non-blank stored tax code is selected as is; only a blank one takes the code-list
        ' default below.
        .cmbtax_rate_kbn.SelectedValue = Core.ReplaceNullValueAsString(productRow.tax_rate_kbn, "").Trim()
      Else
        .cmbtax_rate_kbn.SelectedValue = Core.ReplaceNullValueAsString(T070CodMst.GetCodeListSort("消費税率区分").Rows(0).Item("code_no"), "").Trim()
      End If


    End With

  End Sub
#End Region

#Region "グリッドセットデータ"
  ''' <summary>
  ''' グリッドに対象データをバインドする。
  ''' </summary>
  ''' <param name="dt">対象データソース</param>
  ''' <remarks></remarks>
  Private Sub SetGridData(ByVal dt As DataTable)

    '商品一覧にデータソースを設定
    m_form.frgGrid.DataSource = dt
    '商品数量設定
    Dim intSum As Long = 0
    ' Sums setshohin_suryo over every bound row, counting null as 0; the Long total is shown with
    ' thousands separators, so quantities 1200 and 350 give "1,550".
    Dim row As DataRow
    For Each row In dt.Rows
      'グリッドの商品数量を加算
      intSum = intSum + Core.ReplaceNullValueAsLong(row.Item("setshohin_suryo"), 0)
    Next
    '商品数量（内数）を設定
    m_form.lblSum.Text = intSum.ToString("#,##0")
    ' The set carton count comes from the first set row only; with no rows, or a null in that
    ' column, the box shows "0".
    If dt.Rows.Count > 0 Then
      m_form.txtyuso_kosu.Text = Core.ReplaceNullValueAsString(dt.Rows(0).Item("setyuso_kosu"), "0")
    Else
      m_form.txtyuso_kosu.Text = "0"
    End If

  End Sub

#End Region

#Region "次の商品へ"
  ''' <summary>
  ''' 次の商品へ
  ''' </summary>
  ''' <param name="fnc">ProductDataFunctions</param>
  ''' <param name="NowPage">対象データのインデックス</param>
  ''' <remarks></remarks>
  Public Sub SetPageData(ByVal fnc As ProductDataFunctions, ByVal NowPage As Integer)

    ' NowPage is an index into the product rows stored for this machine; the same index selects
    ' the row and is passed on to the navigation status.
    Dim PageCount As Integer    '件数

    'フォームをバインドする。
    Dim dt As DataTable = Ent.GetShohinData(SystemContext.MachineId, NowPage)
    ' Binding the product row first also replaces keys with that row's IDs.
    Me.SetFormData(dt)

    'グリッドをバインドする。
    Dim dt_Grid As DataTable = Ent.GetSetShohinData()
    ' GetSetShohinData takes no arguments, so which set rows come back is decided inside the
    ' data-access object.
    Me.SetGridData(dt_Grid)

    'テーブルの件数を取得して、ナビゲーションを設定する
    PageCount = Ent.GetShohinDataCnt(SystemContext.MachineId)
    ' The navigation receives the total row count for this machine together with the current
    ' index.
    fnc.SetNavigationStatus(PageCount, NowPage)

  End Sub
#End Region

#Region "セット商品数量内数の計算"

  ''' <summary>
  ''' Recomputes the quantity total from the grid as edited, where SetGridData summed the bound
  ''' table; starting at row 1 skips the header row, and column 9 is the quantity column GetGridData
  ''' also reads. Null cells count as 0 and the total uses the same #,##0 format, so 5 and 10 give
  ''' "15".
  ''' </summary>
  Public Sub SetlblSum()
    Dim intSum As Long = 0
    'ヘッダを除く
    For intRow As Integer = 1 To m_form.frgGrid.Rows.Count - 1
      intSum += Core.ReplaceNullValueAsLong(m_form.frgGrid.Rows(intRow)(9), 0)

    Next
    '商品数量（内数）を設定
    m_form.lblSum.Text = intSum.ToString("#,##0")
  End Sub
#End Region

#Region "商品タイプ種類の取得"
  ''' <summary>
  ''' 商品タイプ種類の取得
  ''' </summary>
  ''' <remarks>1:請求商品 2:セット商品</remarks>
  Public Function GetShohinType() As Integer
    ' Reads the stored set rows rather than the grid, so edits not yet saved do not change the
    ' result; any stored row gives 2 and none gives 1.
    Dim rtn As Integer = 0
    Dim dt As DataTable = Ent.GetSetShohinData()
    If dt.Rows.Count > 0 Then
      'セット商品に登録
      rtn = 2
    Else
      '請求商品に登録
      rtn = 1
    End If

    Return rtn
  End Function
#End Region

#Region "フォームデータの取得"
  ''' <summary>
  ''' 追加・修正するフォームデータを取得する
  ''' </summary>
  ''' <remarks></remarks>
  Public Function GetFormData() As DataTable
    ' Builds a fresh one-row table on each call from the InitDataTable schema; numeric text boxes
    ' lose their thousands separators before storing, so "1,200" becomes "1200", and other text
    ' goes in as typed.
    Dim dt As DataTable = InitDataTable()
    Dim row As DataRow = dt.NewRow

    '2.商品情報の設定

    With m_form
      '商品コードセット
      row.Item("shohin_cd") = .txtshohin_cd.Text


      '商品名設定
      row.Item("shohin_nm") = .txtshohin_nm.Text

      'フリガナセット
      row.Item("shohin_kn") = .txtshohin_kn.Text

      '規格区分
      row.Item("size_kbn") = .cmbsize_kbn.SelectedValue

      '数量セット
      row.Item("shohin_suryo") = .txtshohin_suryo.Text.Replace(",", "")

      '重量セット
      row.Item("shohin_jyuryo") = .txtshohin_jyuryo.Text.Replace(",", "")

      '単価セット
      row.Item("shohin_tanka") = .txtshohin_tanka.Text.Replace(",", "")


      '配送商品数量
      row.Item("trans_shohin_suryo") = .txttrans_shohin_suryo.Text.Replace(",", "")

      '配送用商品数量
      row.Item("trans_yuso_kosu") = .txttrans_yuso_kosu.Text.Replace(",", "")

      '折りたたみ区分(ラジオボタン)
      Dim horei_sbtVal As String = String.Empty
      ' The chain reverses the mapping in SetFormData; when no button is checked the value stays
      ' String.Empty, the same result as the blank button.
      If .rdohorei_sbt0.Checked Then
        horei_sbtVal = "0"
      ElseIf .rdohorei_sbt1.Checked Then
        horei_sbtVal = "1"
      ElseIf .rdohorei_sbt2.Checked Then
        horei_sbtVal = "2"
      ElseIf .rdohorei_sbt.Checked Then
        horei_sbtVal = ""
      End If
      row.Item("horei_sbt") = horei_sbtVal

      '書留保証区分(ラジオボタン)
      Dim kakitome_security_sbtVal As String = String.Empty
      ' Codes 0, 1 and 2 round-trip through SetFormData unchanged, and the blank button writes an
      ' empty string.
      If .rdokakitome_security_sbt0.Checked Then
        kakitome_security_sbtVal = "0"                                  '0:未指定、1:書留保証
      ElseIf .rdokakitome_security_sbt1.Checked Then                      '2:書留保証(50万まで)のいずれか
        kakitome_security_sbtVal = "1"
      ElseIf .rdokakitome_security_sbt2.Checked Then
        kakitome_security_sbtVal = "2"
      ElseIf .rdokakitome_security_sbt.Checked Then
        kakitome_security_sbtVal = ""
      End If
      row.Item("kakitome_security_sbt") = kakitome_security_sbtVal

      'ワレモノ区分(ラジオボタン)
      Dim waremono_kbnVal As String = String.Empty
      If .rdowaremono_kbn0.Checked Then
        waremono_kbnVal = "0"
      ElseIf .rdowaremono_kbn1.Checked Then
        waremono_kbnVal = "1"
      ElseIf .rdowaremono_kbn.Checked Then
        waremono_kbnVal = ""
      End If
      row.Item("waremono_kbn") = waremono_kbnVal

      '生物区分(ラジオボタン)
      Dim namamono_kbnVal As String = String.Empty
      If .rdonamamono_kbn0.Checked Then
        namamono_kbnVal = "0"
      ElseIf .rdonamamono_kbn1.Checked Then
        namamono_kbnVal = "1"
      ElseIf .rdonamamono_kbn.Checked Then
        namamono_kbnVal = ""
      End If
      row.Item("namamono_kbn") = namamono_kbnVal

      '便類区分(ラジオボタン)
      Dim binrui_kbnVal As String = String.Empty
      If .rdobinrui_kbn0.Checked Then
        binrui_kbnVal = "0"
      ElseIf .rdobinrui_kbn1.Checked Then
        binrui_kbnVal = "1"
      ElseIf .rdobinrui_kbn.Checked Then
        binrui_kbnVal = ""
      End If
      row.Item("binrui_kbn") = binrui_kbnVal

      '逆さまNG区分(ラジオボタン)
      Dim sakasama_ng_kbnVal As String = String.Empty
      If .rdosakasama_ng_kbn0.Checked Then
        sakasama_ng_kbnVal = "0"
      ElseIf .rdosakasama_ng_kbn1.Checked Then
        sakasama_ng_kbnVal = "1"
      ElseIf .rdosakasama_ng_kbn.Checked Then
        sakasama_ng_kbnVal = ""
      End If
      row.Item("sakasama_ng_kbn") = sakasama_ng_kbnVal

      '下積み禁止区分(ラジオボタン)
      Dim shitadumi_ng_kbnVal As String = String.Empty
      If .rdoshitadumi_ng_kbn0.Checked Then
        shitadumi_ng_kbnVal = "0"
      ElseIf .rdoshitadumi_ng_kbn1.Checked Then
        shitadumi_ng_kbnVal = "1"
      ElseIf .rdoshitadumi_ng_kbn.Checked Then
        shitadumi_ng_kbnVal = ""
      End If
      row.Item("shitadumi_ng_kbn") = shitadumi_ng_kbnVal

      '25kg以下区分(ラジオボタン)
      row.Item("over_25kg_kbn") = If(.rdoover_25kg_kbn0.Checked, "0", If(.rdoover_25kg_kbn1.Checked, "1", String.Empty))

      ' An empty selection string leaves the three saki_ columns null in the row; otherwise the
      ' value is split at commas into member, PC and user IDs, so "A,B,C" gives A, B and C.
      Dim tmpSaki_com_member_idVal As String = DBHelper.GetString(.cmbSaki_com_member_id.SelectedValue)
      If Not tmpSaki_com_member_idVal.Equals(String.Empty) Then
        Dim tempArray() As String = tmpSaki_com_member_idVal.Split(","c)
        row.Item("saki_com_member_id") = tempArray(0)
        row.Item("saki_com_pc_id") = tempArray(1)
        row.Item("saki_login_user_id") = tempArray(2)
      End If

      '商品備考01
      row.Item("shohin_biko01") = .txtshohin_biko01.Text

      '商品備考02
      row.Item("shohin_biko02") = .txtshohin_biko02.Text

      '商品備考03
      row.Item("shohin_biko03") = .txtshohin_biko03.Text

      '商品備考04
      row.Item("shohin_biko04") = .txtshohin_biko04.Text

      '商品備考05
      row.Item("shohin_biko05") = .txtshohin_biko05.Text

      '商品備考06
      row.Item("shohin_biko06") = .txtshohin_biko06.Text

      '商品備考07
      row.Item("shohin_biko07") = .txtshohin_biko07.Text

      '商品備考08
      row.Item("shohin_biko08") = .txtshohin_biko08.Text

      '商品備考09
      row.Item("shohin_biko09") = .txtshohin_biko09.Text

      '商品備考10
      row.Item("shohin_biko10") = .txtshohin_biko10.Text

      ' 消費税率区分
      row.Item("tax_rate_kbn") = Core.ReplaceNullValueAsString(.cmbtax_rate_kbn.SelectedValue, "").Trim()

    End With

    '生成した行をテーブルに追加
    dt.Rows.Add(row)

    ' The caller gets a detached one-row table; nothing is written to the database here.
    Return dt

  End Function

  ''' <summary>
  ''' 画面入力情報を格納するDataTableを初期化します
  ''' </summary>
  ''' <remarks></remarks>
  Private Function InitDataTable() As DataTable
    ' Every column is added without a type, so each holds strings; the column names are what
    ' Ent.InsertData and Ent.UpdateData receive, and the destination IDs go under
    ' saki_com_member_id and saki_com_pc_id, not the column names used when loading.
    Dim dt As New DataTable

    dt.Columns.Add("shohin_cd")
    dt.Columns.Add("shohin_nm")
    dt.Columns.Add("shohin_kn")
    dt.Columns.Add("size_kbn")
    dt.Columns.Add("shohin_suryo")
    dt.Columns.Add("shohin_jyuryo")
    dt.Columns.Add("shohin_tanka")
    dt.Columns.Add("horei_sbt")
    dt.Columns.Add("kakitome_security_sbt")
    dt.Columns.Add("over_25kg_kbn")
    dt.Columns.Add("waremono_kbn")
    dt.Columns.Add("namamono_kbn")
    dt.Columns.Add("binrui_kbn")
    dt.Columns.Add("sakasama_ng_kbn")
    dt.Columns.Add("shitadumi_ng_kbn")
    dt.Columns.Add("trans_shohin_suryo")
    dt.Columns.Add("trans_yuso_kosu")
    dt.Columns.Add("saki_com_member_id")
    dt.Columns.Add("saki_com_pc_id")
    dt.Columns.Add("saki_login_user_id")
    dt.Columns.Add("shohin_biko01")
    dt.Columns.Add("shohin_biko02")
    dt.Columns.Add("shohin_biko03")
    dt.Columns.Add("shohin_biko04")
    dt.Columns.Add("shohin_biko05")
    dt.Columns.Add("shohin_biko06")
    dt.Columns.Add("shohin_biko07")
    dt.Columns.Add("shohin_biko08")
    dt.Columns.Add("shohin_biko09")
    dt.Columns.Add("shohin_biko10")
    ' The columns from del_kbn through koshin_ymd exist in the schema but GetFormData never sets
    ' them, so they reach the data-access calls as null.
    dt.Columns.Add("del_kbn")
    dt.Columns.Add("toroku_ymd")
    dt.Columns.Add("koshin_login_group_id")
    dt.Columns.Add("koshin_login_user_id")
    dt.Columns.Add("koshin_ymd")
    dt.Columns.Add("tax_rate_kbn")

    Return dt
  End Function

#End Region

#Region "グリッドデータの取得"
  ''' <summary>
  ''' 追加するセット商品を取得する
  ''' </summary>
  ''' <remarks></remarks>
  Public Function GetGridData() As DataTable

    'グリッドのデータを一覧に取得
    Dim dt As DataTable = InitGridDataTable()
    ' Row 0 is the grid header, so the loop runs from 1 to Rows.Count - 1; with only the header,
    ' an empty table is returned.
    Dim totalRows As Integer = m_form.frgGrid.Rows.Count
    Dim key As Object

    '(セット商品の追加)
    For intRow As Integer = 1 To totalRows - 1

      ' Column 2 holds the product code and decides whether a row is kept; rows whose code is null
      ' or empty, such as a blank input row, are skipped even when a quantity is typed.
      key = m_form.frgGrid(intRow, 2)  '商品コード

      '商品コードが空行でなければ追加対象
      If Core.ReplaceNullValueAsString(key, "") <> "" Then
        Dim row As DataRow = dt.NewRow
        row.Item("setshohin_cd") = m_form.frgGrid(intRow, 2)     '商品コード
        ' The quantity is stored as text with commas removed, so "1,000" becomes "1000"; the code
        ' is stored as the raw cell value.
        row.Item("setshohin_suryo") = DBHelper.GetString(m_form.frgGrid(intRow, 9)).Replace(",", "")      '数量
        dt.Rows.Add(row)
      End If

    Next

    Return dt

  End Function

  ''' <summary>
  ''' セット商品追加
  ''' </summary>
  ''' <remarks></remarks>
  Public Function InitGridDataTable() As DataTable

    ' These two untyped string columns are the shape GetGridData fills and InsertSetData receives.
    Dim dt As New DataTable

    'カラム設定
    dt.Columns.Add("setshohin_cd")
    dt.Columns.Add("setshohin_suryo")

    Return dt

  End Function

#End Region

#Region "データの更新"
  ''' <summary>
  ''' データの更新
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub UpdateData()

    ' Form and grid are read before the transaction starts, so an exception while reading them
    ' leaves this method before any transaction is opened.
    Dim daBase As DataAccess = DataAccess.GetInstance()
    Dim dt As DataTable = GetFormData()      'フォームデータを取得します。

    Dim dtGrid As DataTable = GetGridData() 'グリッドデータを取得します。

    'エラー
    Try
      ' The product update, the deletion of the set rows and their reinsertion from the grid share
      ' one transaction, so a failure in any step is rolled back with the others; the exception is
      ' not rethrown, so callers see a failure only through the error dialog.
      daBase.BeginTransaction()

      '商品一覧を更新する
      Ent.UpdateData(daBase, dt)

      'セット商品を削除する
      Ent.DeleteSetData(daBase)

      'セット商品を作り直す
      Ent.InsertSetData(daBase, dtGrid)

      ' The success message appears only after Commit; unlike InsertData, this method leaves
      ' DialogResult unchanged.
      daBase.Commit()
      MessageBox.Show(MessageManger.GetMessage("I0742010013", New String() {"商品"}), "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)

    Catch ex As Exception
      '更新に失敗しましたダイアログ表示
      MessageBox.Show(MessageManger.GetMessage("E0742019013", New String() {"商品"}), "情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
      'ロールバック
      daBase.Rollback()
    End Try

  End Sub

#End Region

#Region "データの挿入"

  ''' <summary>
  ''' 入力情報を登録する
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub InsertData()

    ' Follows the same steps as UpdateData except that the product row is inserted, and
    ' DeleteSetData still runs before InsertSetData in the same transaction.
    Dim daBase As DataAccess = DataAccess.GetInstance()
    Dim dt As DataTable = GetFormData()     'フォームデータを取得します。

    Dim dtGrid As DataTable = GetGridData() 'グリッドデータを取得します。

    'エラー
    Try
      daBase.BeginTransaction()

      '商品一覧を登録する
      Ent.InsertData(daBase, dt)

      'セット商品を削除する
      Ent.DeleteSetData(daBase)

      'セット商品を作る
      Ent.InsertSetData(daBase, dtGrid)

      ' DialogResult is set only after Commit and the message, so a failure at any earlier step
      ' leaves it unset.
      daBase.Commit()
      MessageBox.Show(MessageManger.GetMessage("I0742010013", New String() {"商品"}), "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
      ' Only a committed insert tells the calling screen OK.
      m_form.DialogResult = DialogResult.OK

    Catch ex As Exception
      '更新に失敗しましたダイアログ表示
      MessageBox.Show(MessageManger.GetMessage("E0742019013", New String() {"商品"}), "情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
      'ロールバック
      daBase.Rollback()
    End Try

  End Sub

#End Region

#Region "主キーのチェック"
  ''' <summary>
  ''' 主キーのチェック
  ''' </summary>
  ''' <remarks></remarks>
  Public Function CheckPrimaryKey(ByVal argShohinCd As String) As Boolean

    ' Returns True when a row with this product code is found and False otherwise; the lookup goes
    ' through ProductEntityBase rather than Ent.
    Dim entity As DataRow = ProductEntityBase.FindByPrimaryKey(argShohinCd)
    If entity Is Nothing Then
      Return False
    End If

    '存在します
    Return True
  End Function


#End Region

#Region "選択行データの設定"
  ''' <summary>
  ''' 主キーをキーにメイン領域にデータ設定する
  ''' </summary>
  ''' <remarks>メインエリアに情報を取得する</remarks>
  Public Function SelectShohinData(ByVal argShohinCd As String) As DataTable

    ' Passes the product code straight to Ent and returns its table unchanged; nothing is bound to
    ' the form here.
    Return Ent.SelectShohinData(argShohinCd)

  End Function

#End Region

End Class
