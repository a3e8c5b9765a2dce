' Drives a modal form for entering or editing one product record, with a grid of detail rows. The
' constructors set ProcessMode and create service and _functions, which InitializeForm then uses.
' InitializeForm fills the combo boxes, loads existing page data when ProcessMode is 2, and
' finally builds the grid's row buttons. The form shares NowPage, ProcessMode and Shohin_Type with
' the service, which reads and writes the form's controls. The button handlers page through
' records, run input checks and then insert (mode 1) or update (mode 2).
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility
Imports C1.Win.C1FlexGrid
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility.Core


Partial Public Class ProductDataEditForm
    Inherits Z01I01V01.Forms.BaseSubForm

    ''' <summary>
    ''' Zero-based page index passed to service.SetPageData; the Previous and Next handlers move it
    ''' by one per click and reload that page.
    ''' </summary>
    Public NowPage As Integer = 0
    ''' <summary>
    ''' Mode 1 selects the insert path and the duplicate-code check in CheckItem; mode 2 loads
    ''' existing data in InitializeForm and selects the update path.
    ''' </summary>
    Public ProcessMode As Integer = 0

    ''' <summary>
    ''' Holds the HostedControlClass wrappers that tie each row button to the grid, so
    ''' InitializeGrid can dispose them before rebuilding.
    ''' </summary>
    Private _hostedControls As New ArrayList
    ''' <summary>
    ''' Rebuilds one button per grid row, starting at row 1 so row 0 gets none; with Rows.Count = 4,
    ''' buttons named "1", "2" and "3" are hosted in column 1.
    ''' </summary>
    Private Sub InitializeGrid()
        Dim hdcBtn As HostedControlClass
        'Controlを削除
        For Each hdcBtn In _hostedControls
            ' Disposing before Clear removes the old buttons from the grid; clearing the list
            ' alone would leave them on screen.
            hdcBtn._ctl.Dispose()
        Next
        _hostedControls.Clear()
        For i As Integer = 1 To frgGrid.Rows.Count - 1
            Dim newButton As New Button
            ' The button name carries its grid row index, so the shared FlexGridButton_Click
            ' handler can tell which row was clicked.
            newButton.Name = i.ToString
            newButton.Text = "削除"

            _hostedControls.Add(New HostedControlClass(frgGrid, newButton, i, 1))
            AddHandler newButton.Click, AddressOf FlexGridButton_Click
        Next

        ' In C1FlexGrid ComboList syntax, "|..." keeps the cell editable as text and adds an
        ' ellipsis button.
        frgGrid.Cols("setshohin_cd").ComboList = "|..."
        '消費税率区分
        frgGrid.Cols("tax_rate_kbn").DataMap = GetCodeMap("消費税率区分")
    End Sub

#Region "Properties"
    ''' <summary>
    ''' 商品コード
    ''' </summary>
    Public Property shohin_cd() As String
        Get
            ' These text properties read and write the text boxes directly, so callers get the
            ' raw, untrimmed text the user typed.
            Return txtshohin_cd.Text
        End Get
        Set(ByVal Value As String)
            txtshohin_cd.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' 商品名
    ''' </summary>
    Public Property shohin_nm() As String
        Get
            Return txtshohin_nm.Text
        End Get
        Set(ByVal Value As String)
            txtshohin_nm.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' 商品数量
    ''' </summary>
    Public Property shohin_suryo() As String
        Get
            Return txtshohin_suryo.Text
        End Get
        Set(ByVal Value As String)
            txtshohin_suryo.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' 商品重量
    ''' </summary>
    Public Property shohin_jyuryo() As String
        Get
            Return txtshohin_jyuryo.Text
        End Get
        Set(ByVal Value As String)
            txtshohin_jyuryo.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' 商品単価
    ''' </summary>
    Public Property shohin_tanka() As String
        Get
            Return txtshohin_tanka.Text
        End Get
        Set(ByVal Value As String)
            txtshohin_tanka.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' 消費税率区分
    ''' </summary>
    Dim _tax_rate_kbn As String = String.Empty
    ''' <summary>
    ''' Stored in a field rather than bound to cmbtax_rate_kbn; InitializeForm applies it only when
    ''' non-empty, so it must be set before the form loads.
    ''' </summary>
    Public Property tax_rate_kbn() As String
        Get
            Return _tax_rate_kbn
        End Get
        Set(ByVal Value As String)
            _tax_rate_kbn = Value
        End Set
    End Property

    Public WriteOnly Property setShohin As Boolean
        Set(value As Boolean)
            btnSetShohin.Enabled = value
        End Set
    End Property

    Private Property cmbHaitatsumail_kbn As Object
#End Region

#Region "Constructor & Initializer"
    ''' <summary>
    ''' 直接起動用
    ''' </summary>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化処理を追加します。
        Dim mode As String = "0"
        ' Index 0 is the executable path, so index 1 is the first real argument; with no argument,
        ' mode stays "0".
        If System.Environment.GetCommandLineArgs.Length > 1 Then
            mode = System.Environment.GetCommandLineArgs(1)
        End If
        ' システムコンテキスト初期化処理
        If Not Z01I01V01.Configuration.SystemContext.Initialize() Then
            ' On failure, returns before ProcessMode, service and _functions are assigned.
            Return
        End If
        ' 共通会員ID
        Z01I01V01.Configuration.SystemContext.ComMemberID = "003"
        ' 共通PCID
        Z01I01V01.Configuration.SystemContext.ComPcID = "ZCY"
        ' ログイングループID
        Z01I01V01.Configuration.SystemContext.LoginGroupID = "A"
        ' ログインユーザID
        Z01I01V01.Configuration.SystemContext.LoginUserID = "001"

        ' A non-numeric command-line argument makes CInt throw here.
        ProcessMode = CInt(mode)

        '接続文字列作成
        service = New ProductRegistrationService(Me)
        ' Both helpers receive this form and are used by InitializeForm and the button handlers,
        ' so they must exist before the form loads.
        _functions = New ProductDataFunctions(Me)

    End Sub

    ''' <summary>
    ''' 呼び出し元用
    ''' </summary>
    Public Sub New(ByVal mode As Integer)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化処理を追加します。
        ' システムコンテキスト初期化処理
        If Not Z01I01V01.Configuration.SystemContext.Initialize() Then
            Return
        End If

        ' Unlike the parameterless constructor, this one leaves the SystemContext IDs unchanged
        ' after Initialize.
        ProcessMode = mode

        '接続文字列作成
        service = New ProductRegistrationService(Me)
        _functions = New ProductDataFunctions(Me)
    End Sub

    ''' <summary>
    ''' フォーム読み込み時の初期化処理
    ''' </summary>
    Protected Overrides Sub Initialize()
        ' Base initialization runs first, before m_Controls is filled.
        MyBase.Initialize()

        '画面表示用の設定
        lblPGNM.Text = FORM_NM
        Me.Text = FORM_NM

        '入力チェック対象項目の指定
        m_Controls.Add(txtshohin_cd)
        ' Each control added to m_Controls is subject to the base form's input checks. This
        ' includes each radio group and its individual buttons, the grid and the ten biko boxes.
        ' CheckItem adds extra rules for the ones it names.
        m_Controls.Add(txtshohin_nm)
        m_Controls.Add(txtshohin_kn)
        m_Controls.Add(cmbsize_kbn)
        m_Controls.Add(txtshohin_suryo)
        m_Controls.Add(txtshohin_jyuryo)
        m_Controls.Add(txtshohin_tanka)
        m_Controls.Add(cmbtax_rate_kbn)
        m_Controls.Add(txttrans_shohin_suryo)
        m_Controls.Add(txttrans_yuso_kosu)
        m_Controls.Add(rdohorei_sbt)
        m_Controls.Add(rdohorei_sbt0)
        m_Controls.Add(rdohorei_sbt1)
        m_Controls.Add(rdohorei_sbt2)
        m_Controls.Add(rdokakitome_security_sbt)
        m_Controls.Add(rdokakitome_security_sbt0)
        m_Controls.Add(rdokakitome_security_sbt1)
        m_Controls.Add(rdokakitome_security_sbt2)
        m_Controls.Add(rdowaremono_kbn)
        m_Controls.Add(rdowaremono_kbn0)
        m_Controls.Add(rdowaremono_kbn1)
        m_Controls.Add(rdonamamono_kbn)
        m_Controls.Add(rdonamamono_kbn0)
        m_Controls.Add(rdonamamono_kbn1)
        m_Controls.Add(rdobinrui_kbn)
        m_Controls.Add(rdobinrui_kbn0)
        m_Controls.Add(rdobinrui_kbn1)
        m_Controls.Add(rdosakasama_ng_kbn)
        m_Controls.Add(rdosakasama_ng_kbn0)
        m_Controls.Add(rdosakasama_ng_kbn1)
        m_Controls.Add(rdoshitadumi_ng_kbn)
        m_Controls.Add(rdoshitadumi_ng_kbn0)
        m_Controls.Add(rdoshitadumi_ng_kbn1)
        m_Controls.Add(rdoover_25kg_kbn)
        m_Controls.Add(rdoover_25kg_kbn0)
        m_Controls.Add(rdoover_25kg_kbn1)
        m_Controls.Add(cmbSaki_com_member_id)

        m_Controls.Add(frgGrid)
        m_Controls.Add(txtshohin_biko01)
        m_Controls.Add(txtshohin_biko02)
        m_Controls.Add(txtshohin_biko03)
        m_Controls.Add(txtshohin_biko04)
        m_Controls.Add(txtshohin_biko05)
        m_Controls.Add(txtshohin_biko06)
        m_Controls.Add(txtshohin_biko07)
        m_Controls.Add(txtshohin_biko08)
        m_Controls.Add(txtshohin_biko09)
        m_Controls.Add(txtshohin_biko10)

        CollapseGroupBox3.collapseBox.Enabled = False

    End Sub

    ''' <summary>
    ''' 画面内コントロールの個別初期処理
    ''' </summary>
    Protected Overrides Sub InitializeForm()
        MyBase.InitializeForm()

        '商品厚さ区分をセット
        cmbsize_kbn.SetItems_SysCodSort(True, "OR syscode1 = '商品厚さ区分'")

        '消費税率区分をセット
        cmbtax_rate_kbn.SetItems_SysCodSort(False, String.Empty)

        ' These column names must match the columns of the table returned by GetMemberUserList.
        cmbSaki_com_member_id.ValueMember = "VALUE_MEMBER"
        cmbSaki_com_member_id.DisplayMember = "DISPLAY_MEMBER"

        Dim dt As DataTable = T070MemberHndlngPlcLnkageDic.GetMemberUserList
        Dim dr As DataRow = dt.NewRow
        dr("VALUE_MEMBER") = String.Empty
        dr("DISPLAY_MEMBER") = String.Empty
        ' A blank row at index 0 lets the combo show no member selected.
        dt.Rows.InsertAt(dr, 0)
        cmbSaki_com_member_id.DataSource = dt

        ' Only the exact string "0" disables rdohorei_sbt2; any other value enables it.
        If SystemContext.MemberDic.FrzUtlPbyFlg.Equals("0") Then
            rdohorei_sbt2.Enabled = False
        Else
            rdohorei_sbt2.Enabled = True
        End If

        '商品番号クリア
        If Me.shohin_cd = "" Then
            ' Values are cleared only when no shohin_cd was set beforehand, so a caller that
            ' presets fields keeps them.
            MyBase.ClearControlsValue()
        End If

        ' Defaults the tax combo to code_no from the first row of the sorted code list, with nulls
        ' turned into "" and padding trimmed.
        cmbtax_rate_kbn.SelectedValue = ReplaceNullValueAsString(T070CodMst.GetCodeListSort("消費税率区分").Rows(0).Item("code_no"), "").Trim

        If _tax_rate_kbn <> "" Then
            ' A non-empty tax_rate_kbn set by the caller overrides that default.
            cmbtax_rate_kbn.SelectedValue = ReplaceNullValueAsString(_tax_rate_kbn, "").Trim
        End If

        ' Control states are set from ProcessMode before any page data is loaded.
        _functions.SetControlStatus(ProcessMode)

        '累積件数取得してセット
        service.SetHeadData()

        If ProcessMode = 2 Then
            ' In update mode, page NowPage (0 on first load) is loaded, and Shohin_Type is read
            ' from that data.
            service.SetPageData(_functions, NowPage)
            Shohin_Type = service.GetShohinType()
        Else
            '今のとこ「1: 常温」にする
            Shohin_Type = 1
        End If
        ' Runs in both branches, so the controls always match the current Shohin_Type.
        _functions.SetShohinStatus(Shohin_Type)

        '明細データのセット
        InitializeGrid()

    End Sub

    ''' <summary>
    ''' Shows the form modally, then fills argDt from service.GetFormData whatever the dialog
    ''' result, so callers should check the returned DialogResult first.
    ''' </summary>
    Public Function showSubDialog(ByRef argDt As DataTable) As DialogResult

        'フォームを表示
        Me.ShowDialog()

        'データを取得
        argDt = service.GetFormData

        '戻り値取得
        Return Me.DialogResult

    End Function

#End Region

#Region "Original Process"

    ''' <summary>
    ''' 入力チェック処理（オリジナル）
    ''' </summary>
    ''' <param name="argControl">検証するコントロール</param>
    ''' <returns>
    ''' <c>true</c>検証で問題ない場合;
    ''' <c>false</c>検証をキャンセルする場合。
    ''' </returns>
    ''' <remarks>個別に入力チェック処理がある場合はオーバーライドする事。</remarks>
    Protected Overrides Function CheckItem(ByVal argControl As Z01I01V01.Controls.IControlEx) As Boolean

        ' Dispatches on the control's Id, so each branch applies only to the control currently
        ' being checked.
        Select Case argControl.Id
            Case txtshohin_cd.Id
                '商品番号
                If txtshohin_cd.Text.Trim() = String.Empty Then
                    ' A code that is blank after trimming fails with an error message, and the
                    ' base check is skipped.
                    MessageBox.Show(MessageManger.GetMessage("E0742019030", _
                                       New String() {"商品番号"}), "エラー", _
                                               MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                ' Only insert mode checks for duplicates; CheckPrimaryKey returning True means the
                ' code is already in use.
                If ProcessMode = 1 Then
                    '【一貫業務】商品テーブルを参照し、入力された商品コードが既に使用されていないか
                    If (service.CheckPrimaryKey(txtshohin_cd.Text) = True) Then
                        MessageBox.Show(MessageManger.GetMessage("E0742019209", _
                                           New String() {"商品コード"}), "エラー", _
                                                   MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                End If

            ' These cases add no rule of their own and fall through to the base check.
            Case txtshohin_nm.Id
                '商品名
            Case txtshohin_suryo.Id
                '商品数量
            Case txtshohin_jyuryo.Id
                '重量
            Case txtshohin_tanka.Id
                '単価
        End Select

        ' The base check runs only after every form-specific check has passed.
        Return MyBase.CheckItem(argControl)
    End Function

#End Region

#Region "Button Evnent"
    Private Sub btnPrevious_Click(sender As System.Object, e As System.EventArgs) Handles btnPrevious.Click
        ' After the page changes, Shohin_Type is re-read and the control states are refreshed for
        ' the newly loaded record.
        NowPage -= 1
        service.SetPageData(_functions, NowPage)

        Shohin_Type = service.GetShohinType()
        _functions.SetShohinStatus(Shohin_Type)
    End Sub

    Private Sub btnNext_Click(sender As System.Object, e As System.EventArgs) Handles btnNext.Click
        NowPage += 1
        service.SetPageData(_functions, NowPage)

        Shohin_Type = service.GetShohinType()
        _functions.SetShohinStatus(Shohin_Type)
    End Sub

    Private Sub btnSubmit_Click(sender As System.Object, e As System.EventArgs) Handles btnSubmit.Click
        ' Runs the group checks over m_Controls; any failure stops the save.
        If Not CheckGroup() Then
            Exit Sub
        End If
        ' When Shohin_Type is 2, at least one grid row is required; with zero rows, an error is
        ' shown and focus moves to the grid.
        If Shohin_Type = 2 AndAlso service.GetGridData.Rows.Count <= 0 Then
            MessageBox.Show(MessageManger.GetMessage("E0742019208", New String() {}), "エラー", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            frgGrid.Focus()
            Exit Sub
        End If

        ' If ProcessMode is neither 1 nor 2, confirmed stays False and nothing is saved.
        Dim confirmed As Boolean = False
        ' With confirmation messages turned off, the save proceeds without a prompt.
        If Z01I01V01.Configuration.SystemContext.AllowConfirmMsg Then
            Select Case ProcessMode
                Case 1
                    confirmed = (MessageBox.Show(MessageManger.GetMessage("I0742010009", New String() {"商品"}) _
                                           , "情報", MessageBoxButtons.OKCancel, _
                                           MessageBoxIcon.Question) = DialogResult.OK)
                Case 2
                    confirmed = (MessageBox.Show(MessageManger.GetMessage("I0742010010", New String() {"商品"}) _
                                           , "情報", MessageBoxButtons.OKCancel, _
                                           MessageBoxIcon.Question) = DialogResult.OK)
            End Select
        Else
            confirmed = True
        End If


        If confirmed Then
            Select Case ProcessMode
                Case 1
                    'INSERT
                    service.InsertData()
                    ' Only the insert path closes the form; after an update the form stays open
                    ' for further paging or edits.
                    Me.Close()
                Case 2
                    'UPDATE
                    service.UpdateData()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

#End Region


End Class
