Imports System.Net.Mail
Imports System.Drawing.Imaging

Namespace My
Partial Class MyApplication

    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        ' All Unhandled Exceptions are caught here and
        ' An Email is built with some information
        ' about the error
        ' This email is sent to me for evaluation and barraging
        ' Can be turned off if this is done on purpose

        Dim mail As New MailMessage(My.Settings.FromEmailAddress, My.Settings.SendToEmailAddress)
        mail.Priority = MailPriority.High
        mail.Subject = "Unhandled Application Error " + frmChatCl.TextBox1.Text

        Dim alt_view As AlternateView
        Dim content_type As String = "text/html"

        ' Create the alternate view.
        Dim tech_error_text As String = CreateExceptionText(e.Exception)
        alt_view = _
            AlternateView.CreateAlternateViewFromString( _
                tech_error_text, _
                Nothing, _
                content_type)

        ' Add the picture.
        TakeScreenShot()
        ' The screenshot must be saved before this line, since error.jpg is read from the working
        ' directory. The ContentId has to match the cid reference written in CreateExceptionText,
        ' or the image is not shown inline.
        Dim image As New LinkedResource("error.jpg")
        image.ContentId = "SCREENSHOT"
        alt_view.LinkedResources.Add(image)

        ' A Body that is not Nothing keeps Mono's SmtpClient from dropping the linked screenshot.
        mail.Body = ""

        ' Add the alternate views.
        mail.AlternateViews.Add(alt_view)
       
        ' Send it.
        Dim smtp As New SmtpClient(My.Settings.SMTPServerName)
        smtp.Credentials = New System.Net.NetworkCredential(My.Settings.SMTPUserName, My.Settings.SMTPPassword)

        ' A failed send only shows a message box, so the user is still asked whether to abort or
        ' continue.
        Try
            smtp.Send(mail)
        Catch ex As Exception
            MsgBox("Unable to send email message. Check the Application Settings." + vbCrLf + vbCrLf + ex.ToString())
        End Try
        ' The linked screenshot holds error.jpg open until its view is disposed; the next error
        ' writes it again.
        alt_view.Dispose()
        mail.Dispose()

        Dim errtext As String = "An unexpected error has occurred and is being sent to tech support." + _
        " You can continue working by clicking Retry or Ignore. Or, to be safe, click Abort and restart Ace." + _
        " If you retry and the error occurs again, definitely click Abort and restart Ace."

        Dim msgboxstyle As MsgBoxStyle = MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Critical
        Dim head As String = "An Error Occurred!"

        Dim result As MsgBoxResult = MsgBox(errtext, msgboxstyle, head)

        ' Setting ExitApplication to False is what keeps the application running after the error.
        If result = MsgBoxResult.Abort Then
            e.ExitApplication = True
        ElseIf result = MsgBoxResult.Ignore Or result = MsgBoxResult.Retry Then
            e.ExitApplication = False
        End If

    End Sub

    ''' <summary>
    ''' Only the main form's area of the screen is copied, so any window covering it appears in the
    ''' image. Each call overwrites error.jpg.
    ''' </summary>
    Private Sub TakeScreenShot()

        ' First, get the details of the MainForm, including the size of the screenshot.
        Dim rect As Rectangle = Application.MainForm.Bounds

        ' Create a new Bitmap of the correct size.
        Using bm As New Bitmap(rect.Width, rect.Height)

            ' Now create a Graphics object from the image.
            Using gr As Graphics = Graphics.FromImage(bm)

                ' Copy the main form to a new Bitmap.
                gr.CopyFromScreen( _
                    Application.MainForm.Location, _
                    Point.Empty, _
                    rect.Size)
            End Using

            ' Now save the Bitmap to a file.
            bm.Save("error.jpg", ImageFormat.Jpeg)
        End Using
    End Sub

    ''' <summary>
    ''' The exception text sits inside pre so its line breaks and stack trace layout survive in the
    ''' HTML body.
    ''' </summary>
    Private Function CreateExceptionText(ByVal ex As Exception) As String
        Dim text As New Text.StringBuilder()

        With text
            .Append("<p>" + Environment.NewLine)
            .Append("     <pre>" + Environment.NewLine)
            .Append("An Error has occurred in " + Application.Info.AssemblyName + Environment.NewLine)
            .Append(ex.ToString() + Environment.NewLine)
            .Append("     </pre>" + Environment.NewLine)
            .Append("<img src='cid:SCREENSHOT'/>" + Environment.NewLine)
            .Append("</p>" + Environment.NewLine)
        End With

        Return text.ToString
    End Function

End Class
End Namespace
