Imports Xunit

''' <summary>The screen opens with its header, mode label and code lists.</summary>
Public Class StartTests

    <Fact>
    Public Sub NewModeShowsHeaderModeAndCodeLists()
        Dim form = OpenScreen(1)
        Try
            Assert.Equal("商品データ編集", form.Text)
            ' The header labels show the session's member id, group name and user name.
            Assert.Equal("003", form.lblCom_member_id.Text)
            Assert.Equal("営業グループ", form.lblLogin_group_id.Text)
            Assert.Equal("山田 太郎", form.lblLogin_user_id.Text)
            Assert.Equal("【新規】", form.lblMode.Text)
            Dim sizes = CType(form.cmbsize_kbn.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("code_no").ToString())
            ' The size list starts with a blank entry. The tax list has none and defaults to "1".
            Assert.Equal({"", "01", "02", "03", "11", "12"}, sizes)
            Dim taxes = CType(form.cmbtax_rate_kbn.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("code_no").ToString())
            Assert.Equal({"1", "2", "3"}, taxes)
            Assert.Equal("1", form.cmbtax_rate_kbn.SelectedValue)
            Assert.Equal(3, form.cmbSaki_com_member_id.Items.Count)
            ' In new mode (1) the label reads 【新規】 and btnNext stays disabled.
            Assert.False(form.btnNext.Enabled)
        Finally
            form.Close()
        End Try
    End Sub

End Class
