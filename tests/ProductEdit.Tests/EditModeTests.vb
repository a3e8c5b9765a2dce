Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports Xunit

''' <summary>The staged products edited page by page (mode 2).</summary>
Public Class EditModeTests

    ''' <summary>Stores P1, P2 and the set S1 (P1 x2, P2 x3) in the given group, and stages them as pages 0, 1, 2.</summary>
    Private Shared Sub Stage(ByVal group As String, ByVal user As String)
        Reset()
        For Each code In {"P1", "P2", "P3", "S1"}
            AddProduct(code, "品" & code, 1, 100, group)
        Next
        ' Every product row is given this user, so the products, the set's components and the
        ' staged rows below all carry the same user.
        Sql("UPDATE T070PdtMst SET login_user_id = '" & user & "'")
        ' The components of S1 take entry_seq 0 and 1 with quantities 2 and 3. The set page later
        ' shows their total, 2 + 3 = 5.
        Sql("INSERT INTO T070GrpPdtMst (com_member_id, com_pc_id, login_group_id, login_user_id, setshohin_cd, yuso_kosu, entry_seq, shohin_cd, shohin_suryo) VALUES" &
            " ('003', 'ZCY', '" & group & "', '" & user & "', 'S1', 0, 0, 'P1', 2), ('003', 'ZCY', '" & group & "', '" & user & "', 'S1', 0, 1, 'P2', 3)")
        ' The staged rows are pages 0, 1 and 2, for P1, P2 and S1. P3 is stored but not staged,
        ' and the test later adds it as a component.
        Sql("INSERT INTO T070WrkTblFwdDat VALUES ('ZCY-PC01', '420107M08P01V01', 0, '003', 'ZCY', '" & group & "', '" & user & "', 'P1')," &
            " ('ZCY-PC01', '420107M08P01V01', 1, '003', 'ZCY', '" & group & "', '" & user & "', 'P2')," &
            " ('ZCY-PC01', '420107M08P01V01', 2, '003', 'ZCY', '" & group & "', '" & user & "', 'S1')")
    End Sub

    <Fact>
    Public Sub PagesThroughTheStagedProductsAndUpdatesThem()
        ' The group is a single space, the same value the second test reads back for a product
        ' stored without a group.
        Stage(" ", "001")
        ' The flag is set before the form opens, and it must still be "1" after the submit
        ' rewrites the name and price.
        Sql("UPDATE T070PdtMst SET over_25kg_kbn = '1' WHERE shohin_cd = 'P2'")
        Dim form = Show(2)
        Try
            Assert.Equal({"【修正】", "P1", "通常商品"}, {form.lblMode.Text, form.txtshohin_cd.Text, form.lblSetShohin.Text})
            Assert.False(form.btnPrevious.Enabled)
            ' On the first page Previous is off, and the code box is locked because mode 2 edits
            ' existing products.
            Assert.False(form.txtshohin_cd.Enabled)
            form.btnNext.PerformClick()
            Assert.True(form.btnPrevious.Enabled AndAlso form.btnNext.Enabled)
            form.txtshohin_nm.Text = "新しい名前"
            form.txtshohin_tanka.Text = "1500"
            ' Submitting page 1 must show exactly these two messages, in this order.
            Assert.Equal({Msg("I0742010010", "商品"), Msg("I0742010013", "商品")}, WithMessages(Sub() form.btnSubmit.PerformClick()))
            Assert.Equal({"新しい名前", 1500, "1"}, Query("SELECT shohin_nm, shohin_tanka, over_25kg_kbn FROM T070PdtMst WHERE shohin_cd = 'P2'").Rows(0).ItemArray)

            form.btnNext.PerformClick()
            ' "5" is the sum of the component quantities 2 and 3.
            Assert.Equal({"S1", "セット商品", "5"}, {form.txtshohin_cd.Text, form.lblSetShohin.Text, form.lblSum.Text})
            Assert.False(form.btnNext.Enabled)
            Dim grid = form.frgGrid
            ' Grid column 2 holds the component codes, in entry_seq order, as data rows 1 and 2.
            Assert.Equal({"P1", "P2"}, {grid(1, 2), grid(2, 2)})
            ' The delete button named "1" removes P1, leaving P2 as the only data row.
            grid.Controls.OfType(Of Button)().Single(Function(b) b.Text = "削除" AndAlso b.Name = "1").PerformClick()
            ' With one data row left, Rows.Count is 2, which is the blank add-row, so typing there
            ' first adds the row for P3.
            TypeCell(grid, grid.Rows.Count, 2, "P3")
            ' Row 2 is now the new P3 row, and column 9 receives its quantity.
            TypeCell(grid, 2, 9, "4")
            WithMessages(Sub() form.btnSubmit.PerformClick())
            ' The form stays open after the submit, so the Previous click below still works on it.
            Assert.True(form.Visible)
            Dim rows = Query("SELECT entry_seq, shohin_cd, shohin_suryo FROM T070GrpPdtMst WHERE setshohin_cd = 'S1' ORDER BY entry_seq").Rows
            ' P2 moved from entry_seq 1 to 0, so the saved sequence is renumbered from 0 with no
            ' gap.
            Assert.Equal({0, "P2", 3}, rows(0).ItemArray)
            Assert.Equal({1, "P3", 4}, rows(1).ItemArray)
            Assert.Equal(2, rows.Count)

            form.btnPrevious.PerformClick()
            ' Going back shows P2 with the name saved earlier, not the name it was staged with.
            Assert.Equal({"P2", "新しい名前", "通常商品"}, {form.txtshohin_cd.Text, form.txtshohin_nm.Text, form.lblSetShohin.Text})
        Finally
            form.Close()
        End Try
    End Sub

    ''' <summary>In group mode (CommonPdt 1) the reads and the update go by group, whoever stored the product.</summary>
    <Fact>
    Public Sub GroupModeReadsAndUpdatesTheGroupsProducts()
        Stage("A", "009")
        ' A product with the same code S1 is stored with group " ", as the check below shows. The
        ' group read must not pick it up.
        AddProduct("S1", "同じコードの個人商品")
        ' CommonPdt is set while the form is shown, and the Finally block resets it to 0 so later
        ' tests run in the default mode.
        Dim form = Show(2, Sub(f) SystemContext.CommonPdt = 1)
        Try
            form.btnNext.PerformClick()
            ' Two Next clicks reach page 2, the set S1.
            form.btnNext.PerformClick()
            ' The name "品S1" comes from group A's row, not from the same-code product stored with
            ' group " ".
            Assert.Equal({"S1", "品S1", "5"}, {form.txtshohin_cd.Text, form.txtshohin_nm.Text, form.lblSum.Text})
            form.txtshohin_nm.Text = "グループの詰め合わせ"
            WithMessages(Sub() form.btnSubmit.PerformClick())
            Dim products = Query("SELECT login_group_id, shohin_nm FROM T070PdtMst WHERE shohin_cd = 'S1' ORDER BY login_group_id").Rows
            Assert.Equal({" ", "同じコードの個人商品"}, products(0).ItemArray)
            ' Only group A's row takes the new name; the row with group " " keeps its own.
            Assert.Equal({"A", "グループの詰め合わせ"}, products(1).ItemArray)
            ' The update keeps both of S1's components in group A.
            Assert.Equal(2, Query("SELECT * FROM T070GrpPdtMst WHERE login_group_id = 'A' AND setshohin_cd = 'S1'").Rows.Count)
        Finally
            SystemContext.CommonPdt = 0
            form.Close()
        End Try
    End Sub

End Class
