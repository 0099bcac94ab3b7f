' Checks how DataPacket parses commands, plain text and blank input, then tests the chat form and
' the application's error handler. Form tests press Enter through Control's protected OnKeyDown by
' reflection, so the form's own KeyDown handler runs and its exceptions arrive wrapped in
' TargetInvocationException. The handler test shares the application object, its settings and
' error.jpg in the working directory.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Chatter_Client
Imports Xunit

Public Class DataPacketTests
    <Fact>
    Public Sub CommandLineSplitsIntoCommandAndRest()
        Dim p As New DataPacket("/msg bob hi there")

        Assert.Equal("msg", p.Command)
        ' The argument caps how many pieces the rest is cut into: 1 keeps "bob hi there" whole,
        ' while 2 cuts only at the first space.
        Assert.Equal({"bob hi there"}, p(1))
        Assert.Equal({"bob", "hi there"}, p(2))
    End Sub

    <Fact>
    Public Sub BareSlashLeavesCommandAndRestEmpty()
        Dim p As New DataPacket("/")

        Assert.Equal("", p.Command)
        Assert.Equal({""}, p(2))
    End Sub

    <Fact>
    Public Sub PlainTextIsChatWithTheTrimmedLine()
        Dim p As New DataPacket("  hello there ")

        Assert.Equal("chat", p.Command)
        Assert.Equal({"hello there"}, p(1))
    End Sub

    <Fact>
    Public Sub NothingAndBlankLinesThrow()
        ' A line of only spaces counts as missing: it throws ArgumentNullException, the same as
        ' Nothing.
        Assert.Throws(Of ArgumentNullException)(Function() New DataPacket(Nothing))
        Assert.Throws(Of ArgumentNullException)(Function() New DataPacket("   "))
    End Sub
End Class

''' <summary>
''' xUnit runs the classes of one named collection one at a time, never in parallel.
''' </summary>
<Collection("VB forms in a scratch directory")>
Public Class ChatWindowTests
    ' The user's Enter goes through the box's own key handler.
    Private Shared Sub Enter(f As frmChatCl)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.TextBox1, {New KeyEventArgs(Keys.Enter)})
    End Sub

    <Fact>
    Public Sub EnteredLineIsShownAsPacketAndBoxCleared()
        Using f As New frmChatCl()
            f.Show()
            f.TextBox1.Text = "/msg bob hi there"

            Enter(f)

            Assert.Equal({"msg: bob | hi there"}, f.ListBox1.Items.Cast(Of String)())
            Assert.Equal("", f.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BlankLineErrorIsLeftForTheApplicationHandler()
        Using f As New frmChatCl()
            f.Show()
            f.TextBox1.Text = " "

            Dim ex = Assert.Throws(Of TargetInvocationException)(Sub() Enter(f))

            Assert.IsType(Of ArgumentNullException)(ex.InnerException)
            Assert.Empty(f.ListBox1.Items)
        End Using
    End Sub

    ' The application's handler mails the screenshot (here no server takes it) and asks
    ' Abort/Retry/Ignore; then it lets go of error.jpg, which the next error writes again.
    <Fact>
    Public Sub UnhandledErrorHandlerLetsGoOfTheScreenshot()
        Dim app = Chatter_Client.My.MyProject.Application
        Chatter_Client.My.MySettings.Default("SMTPServerName") = "localhost"
        Using f As New frmChatCl()
            f.Show()
            ' MainForm has no public setter, so reflection makes the shown test form the
            ' application's main form for the handler.
            GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(app, f)
            Dim e As New ApplicationServices.UnhandledExceptionEventArgs(True, New ArgumentNullException())
            Try
                SelvoNixScratch.CloseDialogsDuring(Sub() app.GetType().GetMethod("MyApplication_UnhandledException", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, {app, e}))

                ' Opening with FileShare.None fails if any handle on error.jpg is still open, and
                ' FileMode.Open fails if the handler didn't write the file.
                Using New FileStream("error.jpg", FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                End Using
            Finally
                File.Delete("error.jpg")
            End Try
        End Using
    End Sub
End Class
