Namespace Controls

    ''' <summary>
    ''' 折りたたみできるグループボックス。見出しの collapseBox（"-" / "+"）をクリックすると
    ''' Minimize（見出しの高さだけにして中身を隠す）と Maxmize（デザイナの高さに戻す）を切り替える。
    ''' </summary>
    Public Class CollapseGroupBox
        Inherits GroupBox

        ''' <summary>
        ''' Holds 0 until the first Minimize. While it is 0, FullHeight falls back to the current
        ''' Height.
        ''' </summary>
        Private _fullHeight As Integer
        ' Minimize で隠した子コントロール（Maxmize でこれだけを表示に戻す）
        Private ReadOnly _hidden As New List(Of Control)

        Public Property Parallel_ID As Integer

        ''' <summary>
        ''' The button is 22×22 and is added as an ordinary child. Its position is set in OnLayout,
        ''' not here.
        ''' </summary>
        Public Sub New()
            collapseBox.Size = New Size(22, 22)
            Controls.Add(collapseBox)
            AddHandler collapseBox.Click, AddressOf CollapseBox_Click
        End Sub

        ''' <summary>見出し（ボックスの Text）</summary>
        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        ''' <summary>開閉ボタン（Enabled = False ならクリックしても開閉しない）</summary>
        Public ReadOnly Property collapseBox As New CollapseButton

        ''' <summary>デザイナで決めた（開いたときの）高さ</summary>
        Friend ReadOnly Property FullHeight As Integer
            Get
                If _fullHeight = 0 Then Return Height
                Return _fullHeight
            End Get
        End Property

        Public Sub Minimize()
            ' Only the first Minimize records the open height, because FullHeight returns the
            ' stored value from then on. Example: a box 180 tall stores 180 and shrinks to 24; a
            ' second Minimize keeps 180.
            _fullHeight = FullHeight
            ' 22 + 2 = 24 pixels, which leaves only the heading row with the button visible.
            Height = collapseBox.Height + 2
            collapseBox.IsPlus = True
            ' 表示前は子の Visible が親に引きずられて分からないので、表示されたとき（OnVisibleChanged）に隠す
            If Visible Then HideChildren()
        End Sub

        Public Sub Maxmize()
            ' If Minimize never ran, FullHeight is the current Height, so the height does not
            ' change.
            Height = FullHeight
            collapseBox.IsPlus = False
            ' Only children that HideChildren put in _hidden are shown again. A child hidden by
            ' other code stays hidden.
            For Each c As Control In _hidden
                c.Visible = True
            Next
            _hidden.Clear()
        End Sub

        ' 開閉ボタンは見出しの右端に置く
        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            ' Right-aligns the button with a 6 pixel margin at the top edge. Example: Width 300
            ' gives x = 300 − 22 − 6 = 272.
            collapseBox.Location = New Point(Width - collapseBox.Width - 6, 0)
            MyBase.OnLayout(levent)
        End Sub

        Private Sub HideChildren()
            For Each c As Control In Controls
                ' Skipping the button and any already-hidden children keeps _hidden limited to
                ' what this class hid. Repeated calls therefore add no duplicates.
                If c IsNot collapseBox AndAlso c.Visible Then
                    c.Visible = False
                    _hidden.Add(c)
                End If
            Next
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            ' Covers a Minimize that ran before the box was shown. Children are hidden only once
            ' the box becomes visible.
            If Visible AndAlso collapseBox.IsPlus Then HideChildren()
        End Sub

        Private Sub CollapseBox_Click(sender As Object, e As EventArgs)
            ' A disabled button leaves the box as it is.
            If Not collapseBox.Enabled Then Return
            If collapseBox.IsPlus Then
                Maxmize()
            Else
                Minimize()
            End If
        End Sub

    End Class

    ''' <summary>CollapseGroupBox の開閉ボタン。IsPlus = True は閉じている状態（"+" を表示）。</summary>
    Public Class CollapseButton
        Inherits Button

        Private _isPlus As Boolean

        Public Sub New()
            Text = "-"
        End Sub

        Public Property IsPlus As Boolean
            Get
                Return _isPlus
            End Get
            Set(value As Boolean)
                _isPlus = value
                ' Text always follows IsPlus: closed shows "+", open shows "-".
                Text = If(value, "+", "-")
            End Set
        End Property

    End Class

End Namespace
