Namespace Controls

    ''' <summary>ラジオボタン。Value は Checked。</summary>
    Public Class RadioButtonEx
        Inherits RadioButton
        Implements IControlEx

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
                ' Returns a Boolean, so CheckItem sees "True" or "False", which are never empty.
                ' IsRequired alone therefore never fails a radio button.
                Return Checked
            End Get
            Set(value As Object)
                ' CBool accepts Boolean and numeric values. ClearControlsValue passes back the
                ' Boolean captured at load.
                Checked = CBool(value)
            End Set
        End Property

        Private Function FocusControl() As Boolean Implements IControlEx.Focus
            Return Focus()
        End Function

    End Class

End Namespace
