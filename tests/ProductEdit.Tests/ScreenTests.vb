Imports jp.pelrora.LabelPrintClient.ProductEdit
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports Xunit

''' <summary>Group boxes, the 冷凍 rule, キャンセル and the calling screen's dialog.</summary>
Public Class ScreenTests

    <Fact>
    Public Sub CollapsedBoxComesBackCollapsedOnTheNextStart()
        Dim form = OpenScreen(1)
        ' In single-product mode, box 3 cannot be toggled.
        Assert.False(form.CollapseGroupBox3.collapseBox.Enabled)
        Dim box4Top = form.CollapseGroupBox4.Top
        form.btnSetShohin.PerformClick()
        ' Set mode expands box 3, which moves box 4 further down.
        Assert.True(form.CollapseGroupBox4.Top > box4Top)
        form.CollapseGroupBox2.collapseBox.PerformClick()
        Assert.True(form.CollapseGroupBox2.collapseBox.IsPlus)
        form.Close()

        ' Show skips Reset, so whatever the closed instance left in T070WrkToggleState is still
        ' there, and box 2 opens collapsed again.
        form = Show(1)
        Assert.True(form.CollapseGroupBox2.collapseBox.IsPlus)
        Assert.False(form.CollapseGroupBox1.collapseBox.IsPlus)
        ' Expanding the box here is also remembered, as the next start shows.
        form.CollapseGroupBox2.collapseBox.PerformClick()
        form.Close()

        form = Show(1)
        Assert.False(form.CollapseGroupBox2.collapseBox.IsPlus)
        form.Close()
    End Sub

    <Fact>
    Public Sub FrozenLocksThe25kgGroupAndIsOfferedOnlyWhenTheMemberMayUseIt()
        Dim form = OpenScreen(1)
        Try
            Assert.True(form.rdohorei_sbt2.Enabled)
            ' Choosing horei_sbt2 forces rdoover_25kg_kbn on and disables all three buttons of the
            ' over-25kg group.
            form.rdohorei_sbt2.Checked = True
            Assert.True(form.rdoover_25kg_kbn.Checked)
            Assert.False(form.rdoover_25kg_kbn.Enabled OrElse form.rdoover_25kg_kbn0.Enabled OrElse form.rdoover_25kg_kbn1.Enabled)
            ' Going back to horei_sbt1 enables the group again.
            form.rdohorei_sbt1.Checked = True
            Assert.True(form.rdoover_25kg_kbn.Enabled AndAlso form.rdoover_25kg_kbn1.Enabled)
        Finally
            form.Close()
        End Try
        ' The preset runs before Show, so the member flag "0" is already set when the form loads,
        ' and it leaves rdohorei_sbt2 disabled.
        form = Show(1, Sub(f) SystemContext.MemberDic.FrzUtlPbyFlg = "0")
        Assert.False(form.rdohorei_sbt2.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub CancelClosesAndStoresNothing()
        Dim form = OpenScreen(1)
        form.txtshohin_cd.Text = "C1"
        ' キャンセル hides the form without a confirmation and writes nothing.
        form.btnCancel.PerformClick()
        Assert.False(form.Visible)
        Assert.Empty(Query("SELECT * FROM T070PdtMst").Rows)
    End Sub

    <Fact>
    Public Sub CallingScreenGetsTheResultAndTheEnteredData()
        ' The form is built by hand rather than through OpenScreen, so the tables are emptied
        ' here.
        Reset()
        Dim form As New ProductDataEditForm(1)
        ' Properties set before the dialog is shown fill the matching fields when it opens, which
        ' the handler then reads back.
        form.shohin_cd = "C100"
        form.shohin_nm = "呼び出し商品"
        form.tax_rate_kbn = "3"
        Dim shown As New List(Of String)
        Dim data As DataTable = Nothing
        Dim result As DialogResult
        ' showSubDialog shows the form modally, so the form itself is the first modal form passed
        ' to the handler. Message boxes from the submit reach the Else branch and are answered OK.
        WithDialogs(Sub() result = form.showSubDialog(data),
                    Sub(f)
                        If f Is form Then
                            shown.AddRange({form.txtshohin_cd.Text, form.txtshohin_nm.Text, CStr(form.cmbtax_rate_kbn.SelectedValue)})
                            form.txtshohin_kn.Text = "ヨビダシ"
                            ' BeginInvoke postpones the click until the timer handler has
                            ' returned, so the message boxes it opens are picked up by later
                            ' ticks.
                            form.BeginInvoke(New Action(AddressOf form.btnSubmit.PerformClick))
                        Else
                            f.DialogResult = DialogResult.OK
                        End If
                    End Sub)
        Assert.Equal({"C100", "呼び出し商品", "3"}, shown)
        Assert.Equal(DialogResult.OK, result)
        ' The returned table holds what was entered, including the kana typed while the dialog was
        ' open.
        Assert.Equal({"C100", "ヨビダシ", "3"}, {data.Rows(0)("shohin_cd"), data.Rows(0)("shohin_kn"), data.Rows(0)("tax_rate_kbn")})
        Assert.Equal(1, Query("SELECT * FROM T070PdtMst WHERE shohin_cd = 'C100'").Rows.Count)
    End Sub

End Class
