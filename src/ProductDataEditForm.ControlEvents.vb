' Handles the events of a product edit form that toggles between two product types, keeps a grid
' of set (child) products, and saves panel layout. Shohin_Type drives the type switch, which
' enables or clears the quantity, weight, price and tax inputs and then reports the new type to
' _functions. Grid rows are filled from a product lookup or a selection dialog and checked for
' existence and uniqueness. Whenever rows are added or removed, totals are recomputed through
' service.SetlblSum and the grid is re-initialized. Collapse state of four group boxes is stored
' with T070WrkToggleState under FORM_ID.
Imports jp.pelrora.LabelPrintClient.Z01I01V01
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Forms

Partial Public Class ProductDataEditForm
    Inherits BaseSubForm

#Region "メンバー変数"

    '手込めリスト

#End Region

#Region "コントロール"

#End Region


#Region "コントロールイベント処理"
    '商品種別ボタンイベント
    Private Sub btnSetShohin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetShohin.Click
        ' Shohin_Type works as a two-state toggle: a value of 1 becomes 2, and any other value, 2
        ' included, becomes 1. Type 2 disables the quantity, weight, unit price, transport
        ' quantity and count, and tax category inputs.
        If Shohin_Type = 1 Then

            Shohin_Type = 2
            Label8.Enabled = False
            Label7.Enabled = False
            Label10.Enabled = False
            Me.LblTaxRate.Visible = False
            txtshohin_suryo.Enabled = False
            txtshohin_jyuryo.Enabled = False
            txtshohin_tanka.Enabled = False
            Label32.Enabled = False
            Label9.Enabled = False
            Label11.Enabled = False
            Label12.Enabled = False
            txttrans_shohin_suryo.Enabled = False
            Label13.Enabled = False
            Label20.Enabled = False
            txttrans_yuso_kosu.Enabled = False
            Label11.Enabled = False
            Label21.Enabled = False
            cmbtax_rate_kbn.Enabled = False
            ' Clearing the selection and the text boxes below keeps type 1 values from being
            ' carried into a type 2 product.
            cmbtax_rate_kbn.SelectedValue = String.Empty
            LblTaxRate.Enabled = False
            txtshohin_suryo.Text = ""
            txtshohin_jyuryo.Text = ""
            txtshohin_tanka.Text = ""
            txttrans_shohin_suryo.Text = ""
            txttrans_yuso_kosu.Text = ""
            lblTaxRateKbn.Enabled = False
        Else

            Shohin_Type = 1
            Label8.Enabled = True
            Label7.Enabled = True
            Label10.Enabled = True
            Me.LblTaxRate.Visible = True
            txtshohin_suryo.Enabled = True
            txtshohin_jyuryo.Enabled = True
            txtshohin_tanka.Enabled = True
            Label32.Enabled = True
            Label9.Enabled = True
            Label11.Enabled = True
            Label12.Enabled = True
            txttrans_shohin_suryo.Enabled = True
            Label13.Enabled = True
            Label20.Enabled = True
            txttrans_yuso_kosu.Enabled = True
            Label11.Enabled = True
            Label21.Enabled = True
            Me.cmbtax_rate_kbn.Enabled = True
            LblTaxRate.Enabled = True
            ' On return to type 1 with no tax category chosen, the trimmed code_no of the first
            ' row of the sorted 消費税率区分 code list is selected. Rows(0) requires that list to have
            ' at least one row.
            If cmbtax_rate_kbn.SelectedValue = "" Then
                cmbtax_rate_kbn.SelectedValue = _
                    Core.ReplaceNullValueAsString( _
                        T070CodMst.GetCodeListSort("消費税率区分").Rows(0).Item("code_no"), "").Trim()
            End If
            Me.lblTaxRateKbn.Enabled = True

        End If
        ' Runs after every control has been switched, so _functions receives the type that is now
        ' shown on screen.
        _functions.SetShohinStatus(Shohin_Type)
    End Sub

    '手込め差し込みボタンイベント
    Private Sub FlexGridButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim row As Integer
        row = Convert.ToInt32(CType(sender, Button).Name)
        frgGrid.RemoveItem(row)

        ' Totals are recomputed and the grid is re-initialized after the removal, once the rows
        ' below have moved up by one.
        service.SetlblSum()

        InitializeGrid()
    End Sub


    '手込め差し込みグリッドボタン描画
    Private Sub frgGrid_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles frgGrid.Paint
        ' On each repaint, every entry in _hostedControls is told to UpdatePosition against the
        ' grid as it is currently drawn.
        For Each btnContrl As HostedControlClass In _hostedControls
            btnContrl.UpdatePosition()
        Next
    End Sub

    '行追加後のイベント
    Private Sub frgGrid_AfterAddRow(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles frgGrid.AfterAddRow
        '行追加時に商品数量を0で初期化する
        If Core.ReplaceNullValueAsString(frgGrid.Rows(e.Row)("setshohin_suryo"), "") = "" Then
            frgGrid.Rows(e.Row)("setshohin_suryo") = 0
        End If
        InitializeGrid()
        service.SetlblSum()
    End Sub
    ''' <summary>
    ''' Edits in other columns leave the total unchanged; row add and row removal recompute it
    ''' themselves.
    ''' </summary>
    Private Sub frgGrid_AfterEdit(sender As System.Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles frgGrid.AfterEdit
        ' Only edits in grid column 9 trigger SetlblSum.
        If e.Col = 9 Then
            service.SetlblSum()
        End If
    End Sub

    ''' <summary>
    ''' グリッドの入力チェック
    ''' </summary>
    ''' <param name="argGrid"></param>
    ''' <param name="argRow"></param>
    ''' <param name="argCol"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function CheckGridItem(ByVal argGrid As Object, ByVal argRow As Integer, ByVal argCol As Integer) As Boolean

        ' Row 0 is the fixed header row, so it and any lower index pass without checks.
        If argRow < 1 Then
            Return True

        End If
        Dim str As String = ""

        Select Case argCol

            ' Column 2 holds the child product code. An empty code passes, and a known code copies
            ' name, kana, quantity, weight, price and trimmed tax category from the first matching
            ' row.
            Case 2

                ' 存在チェック
                Dim dt As DataTable
                Dim list As New List(Of String)

                str = Core.ReplaceNullValueAsString(frgGrid.Rows(argRow)(argCol), "")

                If str = "" Then
                    Return True
                End If

                dt = service.SelectShohinData(str)

                If dt.Rows.Count > 0 Then
                    frgGrid.Rows(argRow).Item("shohin_nm") = dt.Rows(0).Item("shohin_nm")
                    frgGrid.Rows(argRow).Item("shohin_kn") = dt.Rows(0).Item("shohin_kn")
                    frgGrid.Rows(argRow).Item("shohin_suryo") = dt.Rows(0).Item("shohin_suryo")
                    frgGrid.Rows(argRow).Item("shohin_jyuryo") = dt.Rows(0).Item("shohin_jyuryo")
                    frgGrid.Rows(argRow).Item("shohin_tanka") = dt.Rows(0).Item("shohin_tanka")
                    frgGrid.Rows(argRow).Item("tax_rate_kbn") = _
                        Core.ReplaceNullValueAsString(dt.Rows(0).Item("tax_rate_kbn"), "").Trim()
                Else
                    ' 存在しない場合にエラー
                    frgGrid.Rows(argRow).Item("shohin_nm") = String.Empty
                    frgGrid.Rows(argRow).Item("shohin_kn") = String.Empty
                    frgGrid.Rows(argRow).Item("shohin_suryo") = String.Empty
                    frgGrid.Rows(argRow).Item("shohin_jyuryo") = String.Empty
                    frgGrid.Rows(argRow).Item("shohin_tanka") = String.Empty
                    frgGrid.Rows(argRow).Item("tax_rate_kbn") = String.Empty
                    ' Clears the copied fields first and returns False before the uniqueness scan
                    ' or the base check runs.
                    MessageBox.Show(MessageManger.GetMessage("E0742019004", New String() {"子商品番号"}), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                ' Gridの行をループしてデータを取得
                For i As Integer = 1 To frgGrid.Rows.Count - 1

                    str = Core.ReplaceNullValueAsString(frgGrid.Rows(i)(argCol), "")

                    ' ユニークチェック

                    If str = "" Then
                        Continue For
                    End If

                    If list.Contains(str) Then
                        MessageBox.Show(MessageManger.GetMessage("E0742019006", New String() {}), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                    list.Add(str)
                Next

            ' Column 8 limits the text form of setshohin_suryo to five characters. For example,
            ' 12345 passes and 123456 fails; signs and decimal points count toward the limit.
            Case 8

                str = Core.ReplaceNullValueAsString(frgGrid.Rows(argRow).Item("setshohin_suryo"), "")
                If str.Length > 5 Then
                    MessageBox.Show(MessageManger.GetMessage("E0742019016", New String() {}), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False

                End If

        End Select


        ' Reached only after the column-specific checks pass, so the base rules apply on top of
        ' them.
        Return MyBase.CheckGridItem(argGrid, argRow, argCol)

    End Function

    '入力欄フレームクリックイベント
    Private Sub frgGrid_CellButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles frgGrid.CellButtonClick
        ' Header clicks are ignored; only column 2 reacts.
        If e.Row < 1 Then
            Exit Sub
        End If

        Select Case e.Col
            Case 2  'セットする商品のダイアログ画面 
                Dim subForm As New SubPdtMstForm()
                Dim subdata As ProductEntityBase.ProductRow = Nothing
                ' On OK, the row is filled with the same fields as the lookup in CheckGridItem,
                ' and the code cell itself is also set from the dialog.
                If subForm.showSubDialog(subdata) = Windows.Forms.DialogResult.OK Then
                    'Gridに手動でセットする
                    'データを設定する
                    frgGrid.Rows(e.Row)("setShohin_cd") = subdata.shohin_cd
                    frgGrid.Rows(e.Row)("shohin_nm") = subdata.shohin_nm
                    frgGrid.Rows(e.Row)("shohin_kn") = subdata.shohin_kn
                    frgGrid.Rows(e.Row)("shohin_suryo") = subdata.shohin_suryo
                    frgGrid.Rows(e.Row)("shohin_jyuryo") = subdata.shohin_jyuryo
                    frgGrid.Rows(e.Row)("shohin_tanka") = subdata.shohin_tanka
                    frgGrid.Rows(e.Row)("tax_rate_kbn") = _
                        Core.ReplaceNullValueAsString(subdata.tax_rate_kbn, "").Trim()
                End If
        End Select
    End Sub

    '商品コードボタンイベント
    Private Sub btnshohin_cd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshohin_cd.Click
        ' Type 1 picks from the product master dialog and loads the whole row through
        ' service.SetFormData. Type 2 uses the name selection dialog instead. Any other
        ' Shohin_Type value does nothing.
        If Shohin_Type = 1 Then

            Dim subForm As New SubPdtMstForm()
            Dim subdata As ProductEntityBase.ProductRow = Nothing

            If subForm.showSubDialog(subdata) = Windows.Forms.DialogResult.OK Then
                service.SetFormData(subdata)
            End If
            subForm.Dispose()
        ElseIf Shohin_Type = 2 Then
            Dim NamesubForm As New SubNameSelForm(SubNameSelForm.DIALOG_TYPE.SCRN_N05P01V01)
            If NamesubForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtshohin_cd.Text = NamesubForm.RecodeData.code

                txtshohin_nm.Text = NamesubForm.RecodeData.name

                ' The chosen code is looked up by primary key and loaded through SetFormData. The
                ' tax combo is then cleared, overriding whatever tax category that load selected.
                Dim row As DataRow = ProductEntityBase.FindByPrimaryKey(NamesubForm.RecodeData.code)
                service.SetFormData(ProductEntityBase.GetPostRow(row))
                ' 一時的な対処：商品マスタに消費税率区分が設定されていない場合、cmbtax_rate_kbn.SelectedValue を
                ' 空文字列に設定する（未選択にする）
                cmbtax_rate_kbn.SelectedValue = String.Empty

            End If
            NamesubForm.Dispose()
        End If
    End Sub

    '送り先会員IDのダイアログ画面
    Private Sub btnSaki_com_member_id_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim subForm As New SubCliMstForm("0")
        Dim subdata As T070CliMst.ProductRow = Nothing
        If subForm.showSubDialog(subdata) = Windows.Forms.DialogResult.OK Then

        End If
    End Sub

    ''' <summary>
    ''' Grid再描画イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frgGrid_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles frgGrid.DataSourceChanged
        ' Every data source change rebuilds the grid setup through InitializeGrid.
        InitializeGrid()
    End Sub

#End Region

#Region "トグル処理"

    ''' <summary>
    ''' トグル状態設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub SetToggleStatus()

        ' A stored True expands a box with Maxmize, and False collapses it with Minimize. The same
        ' check repeats for each of the four boxes.
        If T070WrkToggleState.GetToggleState(FORM_ID, "CollapseGroupBox1") Then
            CollapseGroupBox1.Maxmize()
        Else
            CollapseGroupBox1.Minimize()
        End If

        If T070WrkToggleState.GetToggleState(FORM_ID, "CollapseGroupBox2") Then
            CollapseGroupBox2.Maxmize()
        Else
            CollapseGroupBox2.Minimize()
        End If

        If T070WrkToggleState.GetToggleState(FORM_ID, "CollapseGroupBox3") Then
            CollapseGroupBox3.Maxmize()
        Else
            CollapseGroupBox3.Minimize()
        End If

        If T070WrkToggleState.GetToggleState(FORM_ID, "CollapseGroupBox4") Then
            CollapseGroupBox4.Maxmize()
        Else
            CollapseGroupBox4.Minimize()
        End If

    End Sub

    ''' <summary>
    ''' トグル状態保存
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub SaveToggleStatus()
        ' IsPlus marks a collapsed box and is saved as False, the inverse mapping of
        ' SetToggleStatus. A collapsed box therefore reopens minimized.
        If CollapseGroupBox1.collapseBox.IsPlus Then
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox1", False)
        Else
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox1", True)
        End If

        If CollapseGroupBox2.collapseBox.IsPlus Then
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox2", False)
        Else
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox2", True)
        End If

        If CollapseGroupBox3.collapseBox.IsPlus Then
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox3", False)
        Else
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox3", True)
        End If

        If CollapseGroupBox4.collapseBox.IsPlus Then
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox4", False)
        Else
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox4", True)
        End If
    End Sub

#End Region

#Region "使用禁止制御"

    ''' <summary>
    ''' Bound to all four rdohorei_sbt radios, so any change among them re-evaluates the lock on the
    ''' 25 kg options.
    ''' </summary>
    Private Sub rdohorei_sbt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdohorei_sbt2.CheckedChanged, rdohorei_sbt1.CheckedChanged, rdohorei_sbt0.CheckedChanged, rdohorei_sbt.CheckedChanged

        ' CType throws InvalidCastException if the sender does not implement IControlEx.
        Dim ctl As IControlEx = CType(sender, IControlEx)

        If ctl.Id = rdohorei_sbt.Id OrElse ctl.Id = rdohorei_sbt0.Id OrElse ctl.Id = rdohorei_sbt1.Id OrElse ctl.Id = rdohorei_sbt2.Id Then
            If rdohorei_sbt2.Value = True Then          '梱包種別危険物を選択した時、25KG超過を超えないに設定

                rdoover_25kg_kbn.Checked = True
                rdoover_25kg_kbn.Enabled = False
                rdoover_25kg_kbn0.Enabled = False
                rdoover_25kg_kbn1.Enabled = False
            Else
                ' Leaving rdohorei_sbt2 only re-enables the three options. rdoover_25kg_kbn stays
                ' checked until the user changes it.
                rdoover_25kg_kbn.Enabled = True
                rdoover_25kg_kbn0.Enabled = True
                rdoover_25kg_kbn1.Enabled = True
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Maps each trimmed code_no of the given code category to its code_nm, with nulls read as
    ''' empty strings. It returns Nothing, not an empty table, when no rows come back, so callers
    ''' must check for Nothing.
    ''' </summary>
    Public Shared Function GetCodeMap(ByVal syscode1 As String) As Hashtable
        Dim table As System.Data.DataTable
        Dim hCode As Hashtable = Nothing

        table = T070CodMst.GetCodeListAll(syscode1)

        If Not IsNothing(table) AndAlso table.Rows.Count > 0 Then
            hCode = New Hashtable
            Dim row As DataRow
            For Each row In table.Rows
                ' Hashtable.Add throws ArgumentException when two codes are equal after trimming.
                ' For example, 01 and "01 " both become 01.
                hCode.Add(Core.ReplaceNullValueAsString(row.Item("code_no"), String.Empty).Trim, Core.ReplaceNullValueAsString(row.Item("code_nm"), String.Empty))
            Next
        End If
        Return hCode
    End Function

End Class
