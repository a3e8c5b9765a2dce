Namespace Controls

    ''' <summary>ラベル。Value は Text。</summary>
    Public Class LabelEx
        Inherits Label
        Implements IControlEx, System.ComponentModel.ISupportInitialize

        Public Property Group As GroupKey
        Public Property GuideText As String
        Public Property IsRequired As Boolean Implements IControlEx.IsRequired

        Public ReadOnly Property Id As String Implements IControlEx.Id
            Get
                ' Id is the control Name that BaseSubForm uses to tell controls apart.
                Return Name
            End Get
        End Property

        Public Property Value As Object Implements IControlEx.Value
            Get
                Return Text
            End Get
            Set(value As Object)
                ' Convert.ToString turns Nothing into "", so ClearControlsValue can restore a
                ' label to empty text.
                Text = Convert.ToString(value)
            End Set
        End Property

        Private Function FocusControl() As Boolean Implements IControlEx.Focus
            ' A Label is not selectable, so Focus returns False. CheckGroup ignores the result and
            ' still stops at the label.
            Return Focus()
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
