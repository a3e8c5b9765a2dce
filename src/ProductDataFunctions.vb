' Toggles the controls of a product edit form to match the editing mode, the record position and
' whether the product is regular or a set. Every method writes straight to the form passed to the
' constructor, so an instance is usable only once built with that form. SetShohinStatus also loads
' the set grid and a default tax rate category, and the two product types are switched by calling
' it again with the other type.
Imports jp.pelrora.LabelPrintClient.Z01I01V01
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility

Public Class ProductDataFunctions

    ''' <summary>
    ''' Set only by the constructor; every method reads and changes controls on this form.
    ''' </summary>
    Private m_form As ProductDataEditForm

    Public Sub New(ByVal argForm As ProductDataEditForm)
        m_form = argForm
    End Sub

    Public Sub SetControlStatus(ByVal ProcessMode As Integer)

        ' Only 1 (new) and 2 (edit) touch the buttons; any other value leaves them as they were.
        Select Case ProcessMode
            Case 1 '新規
                m_form.btnPrevious.Enabled = False
                m_form.btnNext.Enabled = False
                m_form.txtshohin_cd.Enabled = True
                m_form.btnshohin_cd.Enabled = True
                m_form.CollapseGroupBox3.Minimize()
            Case 2 '修正
                m_form.btnPrevious.Enabled = True
                m_form.btnNext.Enabled = True
                m_form.txtshohin_cd.Enabled = False
                m_form.btnshohin_cd.Enabled = False
        End Select

        ' Anything but 1 counts as edit here, so a mode of 0 leaves the buttons unchanged yet
        ' shows 【修正】.
        If ProcessMode = 1 Then '新規
            m_form.lblMode.Text = "【新規】"
        Else
            m_form.lblMode.Text = "【修正】"
        End If

    End Sub

    Public Sub SetNavigationStatus(ByVal AllCnt As Integer, ByVal NowPage As Integer)

        ' With no records both buttons are disabled, whatever NowPage holds.
        If AllCnt = 0 Then
            m_form.btnPrevious.Enabled = False
            m_form.btnNext.Enabled = False
        Else
            ' NowPage is a zero-based index, so with AllCnt 3 and NowPage 2, Previous is enabled
            ' and Next disabled; with AllCnt 1 and NowPage 0, both are disabled.
            If NowPage = 0 Then
                m_form.btnPrevious.Enabled = False
            Else
                m_form.btnPrevious.Enabled = True
            End If

            If NowPage = AllCnt - 1 Then
                m_form.btnNext.Enabled = False
            Else
                m_form.btnNext.Enabled = True
            End If
        End If
    End Sub

    ''' ----------------------------------------------------------------------
    ''' <summary>
    '''     商品情報の表示を変更します。 </summary>
    ''' <param name="argType">
    '''     1:通常商品 2:セット商品</param>
    ''' ----------------------------------------------------------------------
    Public Sub SetShohinStatus(ByVal argType As Integer)

        ' Only 1 is a regular product; any other value takes the set-product branch.
        If argType = 1 Then
            '通常商品について商品入力
            m_form.btnSetShohin.Text = "セット商品入力"
            m_form.lblSetShohin.Text = "通常商品"
            m_form.frgGrid.DataSource = ProductDataAccess.GetSetShohinDataTable
            m_form.CollapseGroupBox3.Minimize()
            m_form.txtshohin_cd.Focus()
            ' Clears the set total and shipping count shown for the set.
            m_form.lblSum.Text = "0"
            m_form.txtyuso_kosu.Text = "0"
            With m_form
                .Label8.Enabled = True
                .Label7.Enabled = True
                .Label10.Enabled = True
                .LblTaxRate.Visible = True
                .txtshohin_suryo.Enabled = True
                .txtshohin_jyuryo.Enabled = True
                .txtshohin_tanka.Enabled = True
                .Label32.Enabled = True
                .Label9.Enabled = True
                .Label11.Enabled = True
                .Label12.Enabled = True
                .txttrans_shohin_suryo.Enabled = True
                .Label13.Enabled = True
                .Label20.Enabled = True
                .txttrans_yuso_kosu.Enabled = True
                .Label11.Enabled = True
                .Label21.Enabled = True
                .cmbtax_rate_kbn.Enabled = True
                .lblTaxRateKbn.Enabled = True

                ' When no tax rate category is chosen, the first row of the 消費税率区分 code list is
                ' used, with a null code_no becoming an empty string before trimming; that list
                ' must have at least one row.
                If .cmbtax_rate_kbn.SelectedValue = "" Then
                    .cmbtax_rate_kbn.SelectedValue = Core.ReplaceNullValueAsString(Entity.T070CodMst.GetCodeListSort("消費税率区分").Rows(0).Item("code_no"), "").Trim()
                End If

            End With

        Else
            'セット商品について商品入力
            m_form.btnSetShohin.Text = "通常商品入力"
            m_form.lblSetShohin.Text = "セット商品"
            ' Set mode opens the group box holding the grid and moves focus there, while the
            ' per-item quantity, weight and price inputs are disabled.
            m_form.CollapseGroupBox3.Maxmize()
            m_form.frgGrid.Focus()
            With m_form
                .Label8.Enabled = False
                .Label7.Enabled = False
                .Label10.Enabled = False
                .LblTaxRate.Visible = False
                .txtshohin_suryo.Enabled = False
                .txtshohin_jyuryo.Enabled = False
                .txtshohin_tanka.Enabled = False
                .Label32.Enabled = False
                .Label9.Enabled = False
                .Label11.Enabled = False
                .Label12.Enabled = False
                .txttrans_shohin_suryo.Enabled = False
                .Label13.Enabled = False
                .Label20.Enabled = False
                .txttrans_yuso_kosu.Enabled = False
                .Label11.Enabled = False
                .Label21.Enabled = False
                .cmbtax_rate_kbn.Enabled = False
                ' Clearing the choice means that returning to a regular product falls into the
                ' default at the tax rate check and selects the first code again.
                .cmbtax_rate_kbn.SelectedValue = String.Empty
                .lblTaxRateKbn.Enabled = False

            End With


        End If

    End Sub

End Class
