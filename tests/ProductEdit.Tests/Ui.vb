Imports System.Reflection
Imports Byd.Connection
Imports jp.pelrora.LabelPrintClient.ProductEdit
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Test helpers: a clean database, the screen opened as a calling program does, dialogs answered as a person would.</summary>
Public Module Ui

    ''' <summary>Empties the tables the screen writes and returns the screen opened in the given mode.</summary>
    Public Function OpenScreen(ByVal mode As Integer, Optional ByVal preset As Action(Of ProductDataEditForm) = Nothing) As ProductDataEditForm
        Reset()
        Return Show(mode, preset)
    End Function

    Public Sub Reset()
        Sql("DELETE FROM T070GrpPdtMst; DELETE FROM T070PdtMst; DELETE FROM T070WrkTblFwdDat; DELETE FROM T070WrkToggleState")
    End Sub

    ''' <summary>Opens the screen without touching the data.</summary>
    Public Function Show(ByVal mode As Integer, Optional ByVal preset As Action(Of ProductDataEditForm) = Nothing) As ProductDataEditForm
        Dim form As New ProductDataEditForm(mode)
        If preset IsNot Nothing Then preset(form)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Public Sub Sql(ByVal text As String)
        Using query As PreparedQuery = DataAccess.GetInstance.CreatePreparedQuery(text)
            query.ExecuteNoQuery()
        End Using
    End Sub

    Public Function Query(ByVal text As String) As DataTable
        Dim dt As New DataTable
        Using q As PreparedQuery = DataAccess.GetInstance.CreatePreparedQuery(text)
            q.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>Stores a single product of member 003 / ZCY / user 001 (CommonPdt 0: group is one space).</summary>
    Public Sub AddProduct(ByVal code As String, ByVal name As String, Optional ByVal suryo As Integer = 1, Optional ByVal tanka As Integer = 100,
                          Optional ByVal group As String = " ")
        Sql("INSERT INTO T070PdtMst (com_member_id, com_pc_id, login_group_id, login_user_id, shohin_cd, shohin_nm, shohin_kn," &
            " size_kbn, shohin_suryo, shohin_jyuryo, shohin_tanka, horei_sbt, waremono_kbn, shohin_biko01, tax_rate_kbn) VALUES" &
            " ('003', 'ZCY', '" & group & "', '001', '" & code & "', '" & name & "', 'カナ" & code & "', '02', " & suryo & ", 500, " & tanka & ", '1', '1', 'memo " & code & "', '2')")
    End Sub

    ''' <summary>
    ''' Runs the action; every dialog that opens meanwhile (a MessageBox, a pick dialog) is handed to answer, as a person
    ''' would deal with it. MessageBox texts are collected and returned.
    ''' </summary>
    Public Function WithDialogs(ByVal action As Action, ByVal answer As Action(Of Form)) As List(Of String)
        Dim texts As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.Modal AndAlso seen.Add(f) Then
                        Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If field IsNot Nothing Then texts.Add(CStr(field.GetValue(f)))
                        answer(f)
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Runs the action answering every MessageBox with the given button.</summary>
    Public Function WithMessages(ByVal action As Action, Optional ByVal result As DialogResult = DialogResult.OK) As List(Of String)
        Return WithDialogs(action, Sub(f) f.DialogResult = result)
    End Function

    ''' <summary>The text of a message id, with its arguments filled in (Z01I01V01 Messages.txt).</summary>
    Public Function Msg(ByVal id As String, ParamArray args() As String) As String
        Return jp.pelrora.LabelPrintClient.Z01I01V01.Utility.MessageManger.GetMessage(id, args)
    End Function

    ''' <summary>Types a value into a grid cell and commits it, as a person does (the blank new row is Rows.Count).</summary>
    Public Sub TypeCell(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal row As Integer, ByVal col As Integer, ByVal text As String)
        grid.StartEditing(row, col)
        grid.Editor.Text = text
        grid.FinishEditing()
        Application.DoEvents()
    End Sub

    ''' <summary>In a pick dialog, chooses the line whose first column is code and presses OK (Nothing: presses キャンセル).</summary>
    Public Sub Pick(ByVal dialog As Form, ByVal code As String)
        If code IsNot Nothing Then
            dialog.Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)().First(Function(i) i.Text = code).Selected = True
        End If
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = If(code Is Nothing, "キャンセル", "OK")).PerformClick()
    End Sub

End Module
