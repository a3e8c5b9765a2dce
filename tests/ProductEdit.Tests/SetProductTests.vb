Imports Xunit

''' <summary>A set product entered through the component grid.</summary>
Public Class SetProductTests

    ''' <summary>
    ''' Stores two components, enters a set code and name, and switches the form to set mode, ready
    ''' for grid input.
    ''' </summary>
    Private Shared Function OpenSetInput() As jp.pelrora.LabelPrintClient.ProductEdit.ProductDataEditForm
        Dim form = OpenScreen(1)
        AddProduct("A001", "部品一", 4, 100)
        AddProduct("A002", "部品二", 6, 250)
        form.txtshohin_cd.Text = "S200"
        form.txtshohin_nm.Text = "詰め合わせ"
        form.btnSetShohin.PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub RegistersASetProductWithTypedAndPickedComponents()
        Dim form = OpenSetInput()
        Dim grid = form.frgGrid
        Assert.Equal("セット商品", form.lblSetShohin.Text)
        Assert.False(form.CollapseGroupBox3.collapseBox.IsPlus)

        TypeCell(grid, grid.Rows.Count, 2, "A001")
        ' Typing a stored code fills the row from the product master: name (col 3), kana (col 4),
        ' quantity (col 5) and price (col 7). The set quantity in column 9 starts at 0.
        Assert.Equal({"部品一", "カナA001", "4", "100", "0"}, {grid(1, 3), grid(1, 4), grid(1, 5).ToString(), grid(1, 7).ToString(), grid(1, 9).ToString()})
        grid.Select(grid.Rows.Count, 2)
        ' The "..." button in the grid opens the pick dialog for the selected cell in the blank
        ' row, and the picked product becomes row 2.
        WithDialogs(Sub() grid.Controls.OfType(Of Button)().First(Function(b) b.Text = "...").PerformClick(), Sub(f) Pick(f, "A002"))
        Assert.Equal({"A002", "部品二"}, {grid(2, 2), grid(2, 3)})
        TypeCell(grid, 1, 9, "2")
        TypeCell(grid, 2, 9, "3")
        ' lblSum is the total of column 9: 2 + 3 = 5.
        Assert.Equal("5", form.lblSum.Text)

        ' Typing a quantity in the blank row adds row 3, so the grid grows to 4 rows counting the
        ' blank one, and the sum becomes 2 + 3 + 7 = 12.
        TypeCell(grid, grid.Rows.Count, 9, "7")
        Assert.Equal(4, grid.Rows.Count)
        Assert.Equal("12", form.lblSum.Text)
        ' Each row's 削除 button is named after its row number. Removing row 3 takes its 7 off the
        ' sum and leaves two buttons.
        grid.Controls.OfType(Of Button)().Single(Function(b) b.Text = "削除" AndAlso b.Name = "3").PerformClick()
        Assert.Equal(3, grid.Rows.Count)
        Assert.Equal("5", form.lblSum.Text)
        Assert.Equal(2, grid.Controls.OfType(Of Button)().Count(Function(b) b.Text = "削除"))

        Assert.Equal({Msg("I0742010009", "商品"), Msg("I0742010013", "商品")}, WithMessages(Sub() form.btnSubmit.PerformClick()))
        ' The set product's own row keeps shohin_suryo NULL, even though single products store a
        ' quantity there.
        Assert.Equal(1, Query("SELECT * FROM T070PdtMst WHERE shohin_cd = 'S200' AND shohin_suryo IS NULL").Rows.Count)
        Dim rows = Query("SELECT setshohin_cd, entry_seq, shohin_cd, shohin_suryo, login_group_id, login_user_id FROM T070GrpPdtMst ORDER BY entry_seq").Rows
        Assert.Equal(2, rows.Count)
        ' entry_seq counts from 0 in grid order, and the components take the same owner columns as
        ' the set.
        Assert.Equal({"S200", 0, "A001", 2, " ", "001"}, rows(0).ItemArray)
        Assert.Equal({"S200", 1, "A002", 3, " ", "001"}, rows(1).ItemArray)
    End Sub

    ''' <summary>An unknown code and a repeated code are refused when typed; a long quantity and a set without components on 登録.</summary>
    <Fact>
    Public Sub GridChecksRefuseBadComponents()
        Dim form = OpenSetInput()
        Try
            Dim grid = form.frgGrid
            ' With no components, 登録 is refused with E0742019208 before any confirmation is shown.
            Assert.Equal({Msg("E0742019208")}, WithMessages(Sub() form.btnSubmit.PerformClick()))

            ' An unknown code is refused as soon as it is typed, and the row is not filled.
            Assert.Equal({Msg("E0742019004", "子商品番号")}, WithMessages(Sub() TypeCell(grid, grid.Rows.Count, 2, "X999")))
            Assert.Equal("", grid(1, 3))
            TypeCell(grid, 1, 2, "A001")
            ' Typing a code that is already in the grid is refused with E0742019006.
            Assert.Equal({Msg("E0742019006")}, WithMessages(Sub() TypeCell(grid, grid.Rows.Count, 2, "A001")))
            TypeCell(grid, 2, 2, "A002")

            ' A six-digit quantity passes typing but is refused on 登録 with E0742019016, so neither
            ' table receives a row.
            TypeCell(grid, 1, 9, "123456")
            Assert.Equal({Msg("E0742019016")}, WithMessages(Sub() form.btnSubmit.PerformClick()))
            Assert.Empty(Query("SELECT * FROM T070PdtMst WHERE shohin_cd = 'S200'").Rows)
            Assert.Empty(Query("SELECT * FROM T070GrpPdtMst").Rows)
        Finally
            form.Close()
        End Try
    End Sub

End Class
