Namespace Controls

    ''' <summary>
    ''' 文字入力用テキストボックス。Value は Text。フォーカス中は FocusColor、それ以外は BgColor を背景色にする。
    ''' </summary>
    Public Class EditText
        Inherits TextBox
        Implements IControlEx, System.ComponentModel.ISupportInitialize

        Public Property AllowSpace As Boolean
        Public Property BgColor As Color
        Public Property FocusColor As Color
        Public Property CanCustomilze As Boolean
        Public Property HighLightText As Boolean
        ''' <summary>
        ''' In the shown code only EditNumber reads Format, using it to format the displayed number.
        ''' </summary>
        Public Property Format As String
        Public Property Group As GroupKey
        Public Property GuideText As String
        Public Property LinkLabelControl As Control
        Public Property IsRequired As Boolean Implements IControlEx.IsRequired

        Public ReadOnly Property Id As String Implements IControlEx.Id
            Get
                Return Name
            End Get
        End Property

        Public Property Value As Object Implements IControlEx.Value
            Get
                ' The getter returns the string Text, so BaseSubForm captures and restores a
                ' string.
                Return Text
            End Get
            Set(value As Object)
                ' Convert.ToString turns Nothing into "" and numbers into text. In EditNumber the
                ' assignment goes through the formatting Text override.
                Text = Convert.ToString(value)
            End Set
        End Property

        ''' <summary>
        ''' Implements IControlEx.Focus privately, because Control.Focus already uses that name.
        ''' </summary>
        Private Function FocusControl() As Boolean Implements IControlEx.Focus
            Return Focus()
        End Function

        Protected Overrides Sub OnEnter(e As EventArgs)
            BackColor = FocusColor
            ' Selects all text on entry so typing replaces the old value.
            If HighLightText Then SelectAll()
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            BackColor = BgColor
            MyBase.OnLeave(e)
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit are empty, so designer setup runs immediately with nothing
        ''' deferred.
        ''' </summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
