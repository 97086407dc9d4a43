' Stand-in for the Gmail library and its service (Johnvey.GmailAgent): it checks the credentials
' against, and reads the unread threads from, the mailbox file named by the GMAIL_MAILBOX
' environment variable, e.g.
' <mailbox username="someone@gmail.com" password="secret">
'   <thread unread="true" subject="..." from="..." date="..." snippet="..." />
' </mailbox>
Imports System.Xml

Namespace Johnvey.GmailAgent

    Public Class GmailThread
        Public Subject As String
        Public Sender As String
        Public [Date] As String
        Public Snippet As String
    End Class

    Public Class GmailSession
        Public Username As String
        Public Password As String
        Public UnreadThreads As New List(Of GmailThread)
    End Class

    Public Class GmailAdapter

        Public Enum RequestResponseType
            Success
            LoginFailed
        End Enum

        Public Function Refresh(ByVal Session As GmailSession) As RequestResponseType
            Dim Mailbox As New XmlDocument
            Mailbox.Load(Environment.GetEnvironmentVariable("GMAIL_MAILBOX"))
            Dim Account As XmlElement = Mailbox.DocumentElement
            Session.UnreadThreads.Clear()
            If Session.Username <> Account.GetAttribute("username") OrElse Session.Password <> Account.GetAttribute("password") Then
                Return RequestResponseType.LoginFailed
            End If
            For Each Thread As XmlElement In Account.SelectNodes("thread[@unread='true']")
                Session.UnreadThreads.Add(New GmailThread With {.Subject = Thread.GetAttribute("subject"), .Sender = Thread.GetAttribute("from"), .Date = Thread.GetAttribute("date"), .Snippet = Thread.GetAttribute("snippet")})
            Next
            Return RequestResponseType.Success
        End Function

    End Class

    Public Class Utilities
    End Class

End Namespace
