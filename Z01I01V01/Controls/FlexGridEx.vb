Namespace Controls

    ''' <summary>入力チェックの対象になるグリッド (C1FlexGrid + IControlEx)。</summary>
    Public Class FlexGridEx
        Inherits C1.Win.C1FlexGrid.C1FlexGrid
        Implements IControlEx

        Public Property AllCheckBox As CheckBox
        Public Property Group As GroupKey
        Public Property GuideText As String
        Public Property IsRequired As Boolean Implements IControlEx.IsRequired
        ''' <summary>
        ''' A stored property that is not tied to cell contents. CheckItem reads it for IsRequired,
        ''' while cells are checked separately through CheckGridItem.
        ''' </summary>
        Public Property Value As Object Implements IControlEx.Value

        Public ReadOnly Property Id As String Implements IControlEx.Id
            Get
                Return Name
            End Get
        End Property

        ''' <summary>
        ''' Forwards the interface Focus to Control.Focus under a private name.
        ''' </summary>
        Private Function FocusControl() As Boolean Implements IControlEx.Focus
            Return Focus()
        End Function

    End Class

End Namespace
