' Stand-in for the outside database library Byd.Connection: a small working replacement written for this
' project, handing the real work on to Npgsql (PostgreSQL). Only the members the client calls.
Imports Npgsql

''' <summary>一つの SQL 文。値は AddParameter で渡す。</summary>
Public Class PreparedQuery
    Implements IDisposable

    Private ReadOnly m_command As NpgsqlCommand

    Friend Sub New(ByVal command As NpgsqlCommand)
        m_command = command
    End Sub

    ''' <summary>SQL 中の @name に値を結び付ける（Nothing は NULL）</summary>
    Public Sub AddParameter(ByVal name As String, ByVal value As Object)
        m_command.Parameters.AddWithValue(name, If(value, DBNull.Value))
    End Sub

    Public Function Fill(ByVal dt As DataTable) As Integer
        Using adapter As New NpgsqlDataAdapter(m_command)
            Return adapter.Fill(dt)
        End Using
    End Function

    Public Function ExecuteNoQuery() As Integer
        Return m_command.ExecuteNonQuery()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_command.Dispose()
    End Sub

End Class
