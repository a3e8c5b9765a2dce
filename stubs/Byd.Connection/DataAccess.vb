' Stand-in for the outside database library Byd.Connection: a small working replacement written for this
' project, handing the real work on to Npgsql (PostgreSQL). Only the members the client calls.
Imports System.Configuration
Imports Npgsql

''' <summary>
''' データベース接続。GetInstance が返す一つの接続を画面全体で使い、BeginTransaction から Commit/Rollback
''' までに作られたクエリはそのトランザクションの中で動く。
''' </summary>
Public Class DataAccess

    Private Shared s_instance As DataAccess

    Private ReadOnly m_connection As NpgsqlConnection
    Private m_transaction As NpgsqlTransaction

    Private Sub New(ByVal connectionString As String)
        m_connection = New NpgsqlConnection(connectionString)
    End Sub

    ''' <summary>アプリケーション構成ファイルの接続文字列 "DataAccess" で作った共有インスタンス</summary>
    Public Shared Function GetInstance() As DataAccess
        If s_instance Is Nothing Then
            s_instance = New DataAccess(ConfigurationManager.ConnectionStrings("DataAccess").ConnectionString)
        End If
        Return s_instance
    End Function

    Public Function CreatePreparedQuery(ByVal sql As String) As PreparedQuery
        If m_connection.State <> ConnectionState.Open Then
            m_connection.Open()
        End If
        Return New PreparedQuery(New NpgsqlCommand(sql, m_connection, m_transaction))
    End Function

    Public Sub BeginTransaction()
        If m_connection.State <> ConnectionState.Open Then
            m_connection.Open()
        End If
        m_transaction = m_connection.BeginTransaction()
    End Sub

    Public Sub Commit()
        m_transaction.Commit()
        m_transaction = Nothing
    End Sub

    Public Sub Rollback()
        If m_transaction IsNot Nothing Then
            m_transaction.Rollback()
            m_transaction = Nothing
        End If
    End Sub

End Class
