' Stand-in for the outside grid library C1.Win.C1FlexGrid (its event args and enums), a working
' replacement written for this project.

''' <summary>行・列を渡すイベント引数 (AfterAddRow, AfterEdit, CellButtonClick)</summary>
Public Class RowColEventArgs
    Inherits EventArgs

    Public ReadOnly Property Row As Integer
    Public ReadOnly Property Col As Integer

    Public Sub New(row As Integer, col As Integer)
        Me.Row = row
        Me.Col = col
    End Sub
End Class

''' <summary>ドラッグ (保持のみ)</summary>
Public Enum AllowDraggingEnum
    None
End Enum

''' <summary>Enter キーの動き。MoveAcrossOut: 右のセルへ、最後のセルからはグリッドの外へ。</summary>
Public Enum KeyActionEnum
    None
    MoveAcrossOut
End Enum

''' <summary>スクロール方法 (保持のみ)</summary>
Public Enum ScrollFlags
    None
    DelayedScroll
End Enum

''' <summary>"..." ボタンの表示。WhenEditing: ComboList "|..." の列のカレントセルに出す。</summary>
Public Enum ShowButtonsEnum
    None
    WhenEditing
End Enum
