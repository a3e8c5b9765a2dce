Imports System.IO

Namespace Utility

    ''' <summary>メッセージID の文言（Messages.txt: ID とタブと文言、{0} に引数が入る）</summary>
    Public Class MessageManger

        ''' <summary>
        ''' Filled on the first GetMessage call and then shared by every later call.
        ''' </summary>
        Private Shared s_messages As Dictionary(Of String, String)

        Public Shared Function GetMessage(ByVal id As String, ByVal args() As String) As String
            If s_messages Is Nothing Then
                s_messages = New Dictionary(Of String, String)
                Using reader As New StreamReader(GetType(MessageManger).Assembly.GetManifestResourceStream("Messages.txt"))
                    Do While reader.Peek() >= 0
                        Dim parts() As String = reader.ReadLine().Split(ControlChars.Tab)
                        ' A line without exactly one tab is skipped, as is a blank line. A
                        ' repeated ID keeps the text of its last line.
                        If parts.Length = 2 Then s_messages(parts(0)) = parts(1)
                    Loop
                End Using
            End If
            ' An unknown ID throws KeyNotFoundException. The args fill {0}, {1} and so on in
            ' order.
            Return String.Format(s_messages(id), args)
        End Function

    End Class

End Namespace
