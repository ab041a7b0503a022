' Stands in for the hand-off to the system mail client (MAPI), which is not available here.
' Each message is written as a plain text file to the "Outbox" folder under
' App.PathApplicationData, one file per message, named by its time (yyyyMMdd-HHmmss-fff.txt).
Namespace SendFileTo
    Public Class MAPI
        Private mRecipients As New List(Of String)
        Private mAttachments As New List(Of String)

        Public Sub AddAttachment(ByVal strAttachFileName As String)
            mAttachments.Add(strAttachFileName)
        End Sub

        Public Sub AddRecipientTo(ByVal email As String)
            mRecipients.Add(email)
        End Sub

        ''' <summary>
        ''' Writes the message to the outbox; returns 0 when the file is written, 1 otherwise.
        ''' </summary>
        Public Function SendMailPopup(ByVal strSubject As String, ByVal strBody As String) As Integer
            Try
                Dim mFolder As String = Main.App.PathApplicationData & "\Outbox"
                IO.Directory.CreateDirectory(mFolder)
                Dim mText As New System.Text.StringBuilder
                mText.AppendLine("To: " & String.Join("; ", mRecipients))
                mText.AppendLine("Subject: " & strSubject)
                For Each mFile As String In mAttachments
                    mText.AppendLine("Attachment: " & mFile)
                Next
                mText.AppendLine()
                mText.AppendLine(strBody)
                IO.File.WriteAllText(mFolder & "\" & Format(Now, "yyyyMMdd-HHmmss-fff") & ".txt", mText.ToString, System.Text.Encoding.UTF8)
                Return 0
            Catch ex As Exception
                Return 1
            End Try
        End Function
    End Class
End Namespace
