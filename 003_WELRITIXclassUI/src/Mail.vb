Imports System.Net
Imports System.Net.Mail

Public Class Mail

    ''' <summary>
    ''' Sends the HTML body from user to the department address Setor, copying recp1 and recp2
    ''' where set. Returns False on any failure.
    ''' </summary>
    Public Shared Function sendMail(ByVal smtp As String, ByVal port As String, ByVal pwd As String, ByVal user As String, ByVal Setor As String, ByVal recp1 As String, ByVal recp2 As String, ByVal subject As String, ByVal body As String) As Boolean
        Try
            Using msg As New MailMessage(user, Setor, subject, body)
                msg.IsBodyHtml = True
                If recp1 <> "" Then msg.CC.Add(recp1)
                If recp2 <> "" Then msg.CC.Add(recp2)
                Using cliente As New SmtpClient(smtp, CInt(port))
                    If pwd <> "" Then cliente.Credentials = New NetworkCredential(user, pwd)
                    cliente.Send(msg)
                End Using
            End Using
            Return True
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "UserInterface", "Mail", 1045, "sendMail", Setor, ex.Message.Replace(";", ","))
            Return False
        End Try
    End Function

End Class
