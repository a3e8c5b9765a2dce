Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity
Imports Xunit

''' <summary>The 商品コード ▼ button fills the form from a stored product.</summary>
Public Class PickTests

    <Fact>
    Public Sub ArrowButtonFillsTheFormFromThePickedProduct()
        Dim form = OpenScreen(1)
        Try
            AddProduct("A001", "部品一", 4, 100)
            AddProduct("A002", "部品二", 6, 250)
            Sql("UPDATE T070PdtMst SET saki_commember_id = '102', saki_pc_id = 'PC2', saki_login_user_id = '005' WHERE shohin_cd = 'A002'")
            ' The ▼ button opens a modal pick dialog, and WithDialogs passes it to Pick, which
            ' selects A002 and presses OK.
            WithDialogs(Sub() form.btnshohin_cd.PerformClick(), Sub(f) Pick(f, "A002"))
            ' shohin_jyuryo 500 and the kana "カナA002" are the fixed values that AddProduct stores.
            Assert.Equal({"A002", "部品二", "カナA002", "6", "500", "250", "memo A002"},
                         {form.txtshohin_cd.Text, form.txtshohin_nm.Text, form.txtshohin_kn.Text, form.txtshohin_suryo.Text,
                          form.txtshohin_jyuryo.Text, form.txtshohin_tanka.Text, form.txtshohin_biko01.Text})
            ' The supplier combo value is the three saki_ columns joined with commas.
            Assert.Equal({"02", "2", "102,PC2,005"},
                         {form.cmbsize_kbn.SelectedValue, form.cmbtax_rate_kbn.SelectedValue, form.cmbSaki_com_member_id.SelectedValue})
            Assert.True(form.rdohorei_sbt1.Checked AndAlso form.rdowaremono_kbn1.Checked AndAlso form.rdobinrui_kbn.Checked)

            ' Pressing キャンセル in the dialog leaves every field as it was.
            WithDialogs(Sub() form.btnshohin_cd.PerformClick(), Sub(f) Pick(f, Nothing))
            Assert.Equal("A002", form.txtshohin_cd.Text)

            ' The ▼ pick still fills the header fields after the form is switched to set mode.
            form.btnSetShohin.PerformClick()
            WithDialogs(Sub() form.btnshohin_cd.PerformClick(), Sub(f) Pick(f, "A001"))
            Assert.Equal({"A001", "部品一", "memo A001"}, {form.txtshohin_cd.Text, form.txtshohin_nm.Text, form.txtshohin_biko01.Text})
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PostRowKeepsNullsAsNothing()
        ' WHERE false returns no rows but keeps the table's column schema, so NewRow gets every
        ' column as DBNull.
        Dim dt = Query("SELECT * FROM T070PdtMst WHERE false")
        Dim row = dt.NewRow()
        row("shohin_cd") = "N1"
        row("shohin_tanka") = 1200
        ' GetPostRow turns each value into a string (1200 becomes "1200") and keeps DBNull columns
        ' as Nothing.
        Dim post = ProductEntityBase.GetPostRow(row)
        Assert.Equal("N1", post.shohin_cd)
        Assert.Equal("1200", post.shohin_tanka)
        Assert.Null(post.shohin_nm)
        Assert.Null(post.tax_rate_kbn)
    End Sub

End Class
