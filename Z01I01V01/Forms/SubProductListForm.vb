Namespace Forms

    ''' <summary>
    ''' 商品一覧（ProductEntityBase.FindAll）から 1 件選ぶダイアログの共通部分。
    ''' OK（またはダブルクリック）で Pick を呼んで OK を、キャンセルで Cancel を返す。
    ''' </summary>
    Public MustInherit Class SubProductListForm
        Inherits Form

        Private ReadOnly _list As New ListView
        Private ReadOnly _columns As New List(Of String)

        Protected Sub New()
            Text = "商品選択"
            ClientSize = New Size(520, 360)
            StartPosition = FormStartPosition.CenterParent
            FormBorderStyle = FormBorderStyle.FixedDialog

            _list.View = View.Details
            _list.FullRowSelect = True
            _list.MultiSelect = False
            _list.HideSelection = False
            _list.SetBounds(8, 8, 504, 304)
            ' Double-clicking shares the OK handler, so it picks the selected row and closes the
            ' dialog.
            AddHandler _list.DoubleClick, AddressOf OkButton_Click

            Dim okButton As New Button With {.Text = "OK"}
            okButton.SetBounds(332, 322, 85, 28)
            ' The OK button has no DialogResult of its own, so the dialog closes only when the
            ' handler sets one.
            AddHandler okButton.Click, AddressOf OkButton_Click

            ' Because DialogResult is set to Cancel, this button closes the modal dialog without
            ' calling Pick.
            Dim cancel As New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel}
            cancel.SetBounds(427, 322, 85, 28)

            Controls.AddRange(New Control() {_list, okButton, cancel})
            ' Enter activates OK and Esc activates Cancel.
            AcceptButton = okButton
            CancelButton = cancel
        End Sub

        ''' <summary>一覧に出す列（FindAll の列名と見出し）</summary>
        Protected Sub AddColumn(name As String, caption As String, width As Integer)
            ' The field name and the header are added in the same call, so list column n shows
            ' field n.
            _columns.Add(name)
            _list.Columns.Add(caption, width)
        End Sub

        ''' <summary>選ばれた行を受け取る（OK を返す直前に呼ばれる）</summary>
        Protected MustOverride Sub Pick(row As DataRow)

        Protected Overrides Sub OnLoad(e As EventArgs)
            For Each row As DataRow In Entity.ProductEntityBase.FindAll().Rows
                ' The first field becomes the item text and the rest become subitems. Every name
                ' added by AddColumn must exist in FindAll's SELECT * result.
                Dim item As New ListViewItem(_columns.Select(Function(c) Convert.ToString(row(c))).ToArray())
                ' The row is kept in Tag so Pick receives the full record.
                item.Tag = row
                _list.Items.Add(item)
            Next
            ' The list is filled before the base OnLoad raises Load.
            MyBase.OnLoad(e)
        End Sub

        Private Sub OkButton_Click(sender As Object, e As EventArgs)
            ' With nothing selected the dialog stays open.
            If _list.SelectedItems.Count = 0 Then Return
            Pick(CType(_list.SelectedItems(0).Tag, DataRow))
            ' Setting DialogResult on a modal form closes it, and ShowDialog returns OK.
            DialogResult = DialogResult.OK
        End Sub

    End Class

End Namespace
