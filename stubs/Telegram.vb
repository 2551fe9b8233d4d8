' Stand-in for the Telegram bot object (namespace Telegram, type bot) of frmTelegram, which talks to
' Telegram's servers and can't be had here. No network: nothing is received unless from_username,
' message_text and chat_id are set from outside (as a message that arrived), and what the bot is told
' to send, automatic answers included, is kept in sent_messages (chat id, text).
Namespace Telegram

    Public NotInheritable Class bot
        Public Shared Property token As String = ""
        Public Shared Property update As Boolean
        Public Shared Property from_username As String = ""
        Public Shared Property message_text As String = ""
        Public Shared Property chat_id As String = ""
        Public Shared ReadOnly Property sent_messages As New List(Of KeyValuePair(Of String, String))
        Public Shared ReadOnly Property Automatic_answer As New AutomaticAnswer
        Public Shared ReadOnly Property send_inline_keyboard As New InlineKeyboard

        Public Class AutomaticAnswer
            ''' <summary>Answers the message that arrived when it is this question (case ignored).</summary>
            Public Sub textMessage(question As String, answer As String)
                If String.Equals(message_text.Trim, question, StringComparison.OrdinalIgnoreCase) Then
                    sent_messages.Add(New KeyValuePair(Of String, String)(chat_id, answer))
                End If
            End Sub
        End Class

        Public Class InlineKeyboard
            Public Sub send(chatId As String, text As String)
                sent_messages.Add(New KeyValuePair(Of String, String)(chatId, text))
            End Sub
        End Class
    End Class

End Namespace
