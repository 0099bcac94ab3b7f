' Wraps the given error text in an HTML pre block and emails it from and to a fixed reporting
' address over SMTP, then stores the text in sCatchErr. Any exception from building or sending is
' caught here, so callers never see it.
Imports System.Net.Mail
Imports System.Text

Public Class SendErr
    Public Shared Sub SendError(ByVal XCept As String)
        Try

            Dim sPlainBody As String
            Dim mailbody As AlternateView
            Dim sMediaType As String
            Using Obj As New MailMessage("reports@vendor.example", "reports@vendor.example")

            ' The subject joins the practice name, zip, build number and memory value, so a memory
            ' value of 512 ends it with "512 MB".
            Obj.Subject = "Compacting good" & strPracName & "  " & strPracZip & " " & iBuildNo & "  " & iMemory & " MB"
            sMediaType = "text/html"

            Dim B As StringBuilder = New StringBuilder
            With B

                .Append("<p>" & Environment.NewLine)

                .Append("     <pre>" & Environment.NewLine)
                .Append(XCept & Environment.NewLine)
                .Append("     </pre>" & Environment.NewLine)

                .Append("</p>" & Environment.NewLine)

            End With
            sPlainBody = B.ToString
            Obj.Body = sPlainBody
            ' The same HTML serves as Body and as a text/html alternate view; passing Nothing
            ' leaves the encoding to the library default.
            mailbody = AlternateView.CreateAlternateViewFromString(sPlainBody, Nothing, sMediaType)
            Obj.AlternateViews.Add(mailbody)

            Using SmtpMail As New SmtpClient(My.Settings.SMTPServerName)
            SmtpMail.Port = 2525
            SmtpMail.EnableSsl = True
            SmtpMail.Credentials = New System.Net.NetworkCredential("reports@vendor.example", "<SMTP_PASSWORD>") '-----For Using Password Credential

            SmtpMail.Send(Obj)
            End Using
            End Using

        Catch ex As Exception
        End Try
        ' This runs after the Try block, so it is reached whether or not the send succeeded.
        sCatchErr = XCept
    End Sub
End Class
