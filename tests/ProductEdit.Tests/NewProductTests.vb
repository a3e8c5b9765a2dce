Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports Xunit

''' <summary>A new single product, and the checks on 登録.</summary>
Public Class NewProductTests

    Private Shared Sub Fill(ByVal form As jp.pelrora.LabelPrintClient.ProductEdit.ProductDataEditForm, ByVal code As String)
        form.txtshohin_cd.Text = code
        form.txtshohin_nm.Text = "O'Neil's"
        form.txtshohin_kn.Text = "オニールズ"
        form.cmbsize_kbn.SelectedValue = "02"
        form.txtshohin_suryo.Text = "2"
        form.txtshohin_jyuryo.Text = "300"
        form.txtshohin_tanka.Text = "1200"
        form.cmbtax_rate_kbn.SelectedValue = "2"
        form.txttrans_shohin_suryo.Text = "1"
        form.txttrans_yuso_kosu.Text = "3"
        form.rdowaremono_kbn1.Checked = True
        form.cmbSaki_com_member_id.SelectedValue = "102,PC2,005"
        form.txtshohin_biko01.Text = "note 1"
        form.txtshohin_biko02.Text = "note 2"
        form.txtshohin_biko03.Text = "note 3"
    End Sub

    <Fact>
    Public Sub RegistersTheEnteredProductAndCloses()
        Dim form = OpenScreen(1)
        Fill(form, "P100")
        ' After the text is typed, the price box shows "1,200" with a thousands separator, yet the
        ' stored shohin_tanka is the plain number 1200 (checked further down), so the separator is
        ' removed before saving.
        Assert.Equal("1,200", form.txtshohin_tanka.Text)

        ' Pressing 登録 opens two message boxes, both answered OK: the confirmation (I0742010009)
        ' and then the completion notice (I0742010013).
        Dim texts = WithMessages(Sub() form.btnSubmit.PerformClick())

        Assert.Equal({Msg("I0742010009", "商品"), Msg("I0742010013", "商品")}, texts)
        ' A successful save either disposes of the form or hides it, so the test accepts either
        ' outcome.
        Assert.True(form.IsDisposed OrElse Not form.Visible)
        Dim row = Query("SELECT * FROM T070PdtMst").Rows.Cast(Of DataRow).Single()
        ' The owner columns come from the session and not from the form: member 003, PC ZCY, user
        ' 001, and the group is a single space because the test runs with CommonPdt 0 (per-user
        ' mode).
        Assert.Equal({"003", "ZCY", " ", "001", "P100", "O'Neil's", "オニールズ", "02"},
                     {row("com_member_id"), row("com_pc_id"), row("login_group_id"), row("login_user_id"), row("shohin_cd"),
                      row("shohin_nm"), row("shohin_kn"), row("size_kbn")})
        Assert.Equal({2, 300, 1200, 1, 3}, {row("shohin_suryo"), row("shohin_jyuryo"), row("shohin_tanka"), row("trans_shohin_suryo"), row("trans_yuso_kosu")})
        ' The supplier combo value "102,PC2,005" is split across the three saki_ columns.
        ' horei_sbt and over_25kg_kbn stay empty because Fill selects neither group. tax_rate_kbn
        ' is read back as "2 " with a trailing space, so the expected value includes that space.
        Assert.Equal({"1", "", "", "102", "PC2", "005", "note 3", "2 ", "0", "A", "001"},
                     {row("waremono_kbn"), row("horei_sbt"), row("over_25kg_kbn"), row("saki_commember_id"), row("saki_pc_id"),
                      row("saki_login_user_id"), row("shohin_biko03"), row("tax_rate_kbn"), row("del_kbn"),
                      row("koshin_login_group_id"), row("koshin_login_user_id")})
        Assert.False(IsDBNull(row("toroku_ymd")) OrElse IsDBNull(row("koshin_ymd")))
        ' A single product writes no component rows.
        Assert.Empty(Query("SELECT * FROM T070GrpPdtMst").Rows)
    End Sub

    <Fact>
    Public Sub CancelAtTheQuestionStoresNothing()
        Dim form = OpenScreen(1)
        Try
            Fill(form, "P100")
            ' Answering Cancel to the confirmation stops the save, so only one message appears,
            ' the form stays open and no row is written.
            Dim texts = WithMessages(Sub() form.btnSubmit.PerformClick(), DialogResult.Cancel)
            Assert.Equal({Msg("I0742010009", "商品")}, texts)
            Assert.True(form.Visible)
            Assert.Empty(Query("SELECT * FROM T070PdtMst").Rows)
        Finally
            ' The form is still open after a cancelled or refused save, so it is closed in
            ' Finally.
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EmptyCodeIsRefused()
        Dim form = OpenScreen(1)
        Try
            ' A code made of one space counts as empty and is refused with E0742019030 before any
            ' confirmation is shown.
            Fill(form, " ")
            Assert.Equal({Msg("E0742019030", "商品番号")}, WithMessages(Sub() form.btnSubmit.PerformClick()))
            Assert.Empty(Query("SELECT * FROM T070PdtMst").Rows)
        Finally
            form.Close()
        End Try
    End Sub

    ''' <summary>The duplicate check looks in the owner scope of CommonPdt: per user (group one space) or per group.</summary>
    <Fact>
    Public Sub ExistingCodeIsRefusedInTheOwnerScopeOfBothModes()
        Dim form = OpenScreen(1)
        Try
            ' A001 is stored per user (group one space), so it clashes in the default per-user
            ' scope, and the table still holds only the one A001 row.
            AddProduct("A001", "既存")
            ' G001 belongs to group A and user 009, so it is outside the per-user scope of user
            ' 001.
            Sql("INSERT INTO T070PdtMst (com_member_id, com_pc_id, login_group_id, login_user_id, shohin_cd) VALUES ('003', 'ZCY', 'A', '009', 'G001')")
            Fill(form, "A001")
            Assert.Equal({Msg("E0742019209", "商品コード")}, WithMessages(Sub() form.btnSubmit.PerformClick()))
            Assert.Equal(1, Query("SELECT * FROM T070PdtMst WHERE shohin_cd = 'A001'").Rows.Count)

            ' G001 belongs to group A (group mode), so per user it is free; in group mode it is taken.
            Fill(form, "G001")
            Assert.Equal({Msg("I0742010009", "商品")}, WithMessages(Sub() form.btnSubmit.PerformClick(), DialogResult.Cancel))
            ' CommonPdt is read when the button is pressed, so switching it here sends the same
            ' submit through the group-scope check.
            SystemContext.CommonPdt = 1
            Assert.Equal({Msg("E0742019209", "商品コード")}, WithMessages(Sub() form.btnSubmit.PerformClick()))
        Finally
            ' CommonPdt is a shared setting, and tests run one at a time (see the assembly
            ' attribute), so it is reset here to keep later tests in per-user mode.
            SystemContext.CommonPdt = 0
            form.Close()
        End Try
    End Sub

    ''' <summary>A save the database refuses (a component row breaking a constraint) shows E0742019013 and rolls back the product row too.</summary>
    <Fact>
    Public Sub RefusedSaveShowsErrorAndRollsBack()
        Dim form = OpenScreen(1)
        ' The constraint makes a component quantity of 1000 fail only when T070GrpPdtMst is
        ' inserted, which happens after the product row is written.
        Sql("ALTER TABLE T070GrpPdtMst ADD CONSTRAINT test_small CHECK (shohin_suryo < 1000)")
        Try
            AddProduct("A001", "部品")
            Fill(form, "S100")
            form.btnSetShohin.PerformClick()
            ' The blank new row has index Rows.Count. Column 2 holds the component code and column
            ' 9 its quantity.
            TypeCell(form.frgGrid, form.frgGrid.Rows.Count, 2, "A001")
            TypeCell(form.frgGrid, 1, 9, "1000")
            Dim texts = WithMessages(Sub() form.btnSubmit.PerformClick())
            Assert.Equal({Msg("I0742010009", "商品"), Msg("E0742019013", "商品")}, texts)
            ' The product row is gone as well, which shows the product row and component rows are
            ' saved in one transaction.
            Assert.Empty(Query("SELECT * FROM T070PdtMst WHERE shohin_cd = 'S100'").Rows)
            Assert.NotEqual(DialogResult.OK, form.DialogResult)
        Finally
            Sql("ALTER TABLE T070GrpPdtMst DROP CONSTRAINT test_small")
            form.Close()
        End Try
    End Sub

End Class
