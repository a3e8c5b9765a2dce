Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls

Namespace Forms

    ''' <summary>
    ''' 入力画面の基底フォーム。読み込み時に Initialize → SetToggleStatus → InitializeForm の順で初期化し、
    ''' m_Controls の入力チェック（CheckGroup）と初期値への戻し（ClearControlsValue）を受け持つ。
    ''' </summary>
    Public Class BaseSubForm
        Inherits Form

        ''' <summary>入力チェック・初期化の対象コントロール（チェックはこの順）</summary>
        Protected m_Controls As New List(Of IControlEx)

        ' Initialize 直後の m_Controls の Value（m_Controls と同じ並び）
        Private _initialValues As New List(Of Object)

        ''' <summary>画面の初期化（m_Controls の登録など）</summary>
        Protected Overridable Sub Initialize()
        End Sub

        ''' <summary>画面内コントロールの個別初期化</summary>
        Protected Overridable Sub InitializeForm()
        End Sub

        ''' <summary>折りたたみ状態の復元</summary>
        Public Overridable Sub SetToggleStatus()
        End Sub

        ''' <summary>折りたたみ状態の保存（画面を閉じたとき）</summary>
        Public Overridable Sub SaveToggleStatus()
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            Initialize()
            ' Values are captured after Initialize has registered m_Controls but before
            ' InitializeForm changes them. Adding to m_Controls later breaks the index match and
            ' ClearControlsValue runs past the end of this list.
            _initialValues = m_Controls.Select(Function(c) c.Value).ToList()
            SetToggleStatus()
            InitializeForm()
            ' グリッドの編集確定でもそのセルをチェックする
            For Each grid As FlexGridEx In m_Controls.OfType(Of FlexGridEx)()
                AddHandler grid.AfterEdit, AddressOf Grid_AfterEdit
            Next
            ' The base OnLoad runs last, so Load event handlers see a fully initialized form.
            MyBase.OnLoad(e)
        End Sub

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            ' The state is saved before the base method raises FormClosed to other handlers.
            SaveToggleStatus()
            MyBase.OnFormClosed(e)
        End Sub

        Private Sub Grid_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs)
            ' The check result is ignored here, so an edit is never rejected.
            CheckGridItem(sender, e.Row, e.Col)
        End Sub

        ''' <summary>1 項目の入力チェック。基底は必須項目が空ならエラー。</summary>
        Protected Overridable Function CheckItem(argControl As IControlEx) As Boolean
            ' Example: Nothing or "  " trims to "" and fails when IsRequired is set. A
            ' RadioButtonEx gives "False" and passes.
            Return Not (argControl.IsRequired AndAlso Convert.ToString(argControl.Value).Trim() = "")
        End Function

        ''' <summary>グリッドの 1 セルの入力チェック。基底は常に True。</summary>
        Protected Overridable Function CheckGridItem(argGrid As Object, argRow As Integer, argCol As Integer) As Boolean
            Return True
        End Function

        ''' <summary>
        ''' m_Controls を順に CheckItem し、グリッドは全データセル（行・列とも 1 から）を CheckGridItem する。
        ''' 最初にエラーになったコントロールにフォーカスして False を返す。
        ''' </summary>
        Protected Function CheckGroup() As Boolean
            For Each ctl As IControlEx In m_Controls
                If Not CheckItem(ctl) Then
                    ctl.Focus()
                    Return False
                End If
                ' A grid is first checked as a whole by CheckItem and then cell by cell.
                Dim grid As FlexGridEx = TryCast(ctl, FlexGridEx)
                If grid Is Nothing Then Continue For
                ' Starting at 1 skips row 0 and column 0.
                For row As Integer = 1 To grid.Rows.Count - 1
                    For col As Integer = 1 To grid.Cols.Count - 1
                        If Not CheckGridItem(grid, row, col) Then
                            ' Focus goes to the grid, not to the failing cell.
                            ctl.Focus()
                            Return False
                        End If
                    Next
                Next
            Next
            Return True
        End Function

        ''' <summary>m_Controls の Value を Initialize 直後（デザイナの値）に戻す。</summary>
        Protected Sub ClearControlsValue()
            For i As Integer = 0 To m_Controls.Count - 1
                ' m_Controls and _initialValues are matched by index.
                m_Controls(i).Value = _initialValues(i)
            Next
        End Sub

    End Class

End Namespace
