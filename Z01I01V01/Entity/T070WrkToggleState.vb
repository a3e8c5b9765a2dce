Imports Byd.Connection
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration

Namespace Entity

    ''' <summary>画面の折りたたみ枠の開閉状態（T070WrkToggleState、端末・画面・枠ごと）</summary>
    Public Class T070WrkToggleState

        ''' <summary>開いていれば True。保存が無ければ True</summary>
        Public Shared Function GetToggleState(ByVal formId As String, ByVal boxName As String) As Boolean
            Dim dt As New DataTable
            Using query As PreparedQuery = DataAccess.GetInstance.CreatePreparedQuery(
                    "SELECT toggle_kbn FROM T070WrkToggleState WHERE machine_id = @machine_id AND form_id = @form_id AND box_name = @box_name")
                ' AddKey supplies the same three key values for both reading and saving, so a
                ' saved state is found again.
                AddKey(query, formId, boxName)
                query.Fill(dt)
            End Using
            ' With no row the box is open. Otherwise only "1" means open, and any other stored
            ' value means closed.
            Return dt.Rows.Count = 0 OrElse dt.Rows(0).Item("toggle_kbn").ToString() = "1"
        End Function

        Public Shared Sub SaveToggleState(ByVal formId As String, ByVal boxName As String, ByVal isOpen As Boolean)
            Using query As PreparedQuery = DataAccess.GetInstance.CreatePreparedQuery(
                    "INSERT INTO T070WrkToggleState (machine_id, form_id, box_name, toggle_kbn) VALUES (@machine_id, @form_id, @box_name, @toggle_kbn)" _
                    & " ON CONFLICT (machine_id, form_id, box_name) DO UPDATE SET toggle_kbn = EXCLUDED.toggle_kbn")
                AddKey(query, formId, boxName)
                query.AddParameter("@toggle_kbn", If(isOpen, "1", "0"))
                query.ExecuteNoQuery()
            End Using
        End Sub

        Private Shared Sub AddKey(ByVal query As PreparedQuery, ByVal formId As String, ByVal boxName As String)
            ' The key uses MachineId, so saved open or closed states belong to the terminal, not
            ' to the login user.
            query.AddParameter("@machine_id", SystemContext.MachineId)
            query.AddParameter("@form_id", formId)
            query.AddParameter("@box_name", boxName)
        End Sub

    End Class

End Namespace
