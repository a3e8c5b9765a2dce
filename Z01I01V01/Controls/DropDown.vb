Namespace Controls

    ''' <summary>
    ''' コンボボックス。SetItems_SysCodSort でコードマスタ（KBN_NAME の区分）から項目を設定する。
    ''' Value は SelectedValue（未選択なら ""）。
    ''' </summary>
    Public Class DropDown
        Inherits ComboBox
        Implements IControlEx

        ''' <summary>
        ''' Passed as syscode1 to T070CodMst.GetCodeListSort, so it selects which code category
        ''' fills the list.
        ''' </summary>
        Public Property KBN_NAME As String
        Public Property BgColor As Color
        Public Property FocusColor As Color
        Public Property CanCustomilze As Boolean
        Public Property Group As GroupKey
        Public Property GuideText As String
        Public Property IsRequired As Boolean Implements IControlEx.IsRequired

        Public ReadOnly Property Id As String Implements IControlEx.Id
            Get
                Return Name
            End Get
        End Property

        Public Property Value As Object Implements IControlEx.Value
            Get
                ' With the list bound to code_no, SelectedValue is the code string. With nothing
                ' selected it is "", which CheckItem treats as empty.
                If SelectedValue Is Nothing Then Return ""
                Return SelectedValue
            End Get
            Set(value As Object)
                SelectedValue = value
            End Set
        End Property

        ''' <summary>
        ''' コードマスタの KBN_NAME の区分を表示順に設定する。addBlank なら先頭に空行、extraCondition はそのまま条件に追加。
        ''' </summary>
        Public Sub SetItems_SysCodSort(addBlank As Boolean, extraCondition As String)
            ' extraCondition is placed inside the parentheses that hold the category condition, so
            ' the del_kbn filter still applies to every row it adds.
            Dim dt As DataTable = Entity.T070CodMst.GetCodeListSort(KBN_NAME, extraCondition)
            If addBlank Then
                Dim row As DataRow = dt.NewRow()
                ' The blank row has code "", so choosing it reads as empty and fails a required
                ' check.
                row("code_no") = ""
                row("code_nm") = ""
                dt.Rows.InsertAt(row, 0)
            End If
            ' The members are set before DataSource, so the items show code_nm and SelectedValue
            ' is code_no as soon as the data binds.
            DisplayMember = "code_nm"
            ValueMember = "code_no"
            DataSource = dt
        End Sub

        ''' <summary>
        ''' Control already has a Focus method, so the interface member is implemented privately
        ''' under another name and forwards to it.
        ''' </summary>
        Private Function FocusControl() As Boolean Implements IControlEx.Focus
            Return Focus()
        End Function

        Protected Overrides Sub OnEnter(e As EventArgs)
            BackColor = FocusColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            BackColor = BgColor
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace
