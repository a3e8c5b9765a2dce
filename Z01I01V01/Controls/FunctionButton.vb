Namespace Controls

    ''' <summary>画面のボタン。Assembly / Method / Parameter はデザイナの設定値を持つだけ。</summary>
    Public Class FunctionButton
        Inherits Button
        Implements IControlEx, System.ComponentModel.ISupportInitialize

        Public Property Assembly As String
        Public Property Method As String
        Public Property Parameter As String
        Public Property CanCustomilze As Boolean
        Public Property Group As GroupKey
        Public Property GuideText As String
        Public Property IsRequired As Boolean Implements IControlEx.IsRequired
        ''' <summary>
        ''' An independent stored value that does not affect the button's Text. ClearControlsValue
        ''' restores it like any other field.
        ''' </summary>
        Public Property Value As Object Implements IControlEx.Value

        Public ReadOnly Property Id As String Implements IControlEx.Id
            Get
                Return Name
            End Get
        End Property

        ''' <summary>
        ''' Private forwarder, because Control.Focus already uses the Focus name.
        ''' </summary>
        Private Function FocusControl() As Boolean Implements IControlEx.Focus
            Return Focus()
        End Function

        ''' <summary>
        ''' BeginInit and EndInit are empty, so designer initialization is not batched.
        ''' </summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
