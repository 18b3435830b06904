' Plain stand-in for Outlook (Microsoft.Office.Interop.Outlook), which is not on this machine: only
' the members that clsOutlook calls. Sending writes the message as a text file into the folder
' outbox in the current directory.
Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Class Application
        Public Function CreateItem(ByVal ItemType As OlItemType) As MailItem
            Return New MailItem
        End Function
    End Class

    Public Class MailItem
        Public [To] As String
        Public Subject As String
        Public Body As String

        Public Sub Send()
            Directory.CreateDirectory("outbox")
            File.WriteAllText(Path.Combine("outbox", "mail-" & DateTime.Now.Ticks & ".txt"), _
                "To: " & [To] & vbLf & "Subject: " & Subject & vbLf & vbLf & Body)
        End Sub
    End Class

End Namespace
