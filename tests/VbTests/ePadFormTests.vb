' Tests ePadForm.Form1 in its own temporary working directory, since the form writes relative
' Windows paths. StartedForm shows a form and draws one stroke through the capture control's
' protected handlers; Enter or Escape then decides which files appear under c:\ACERemind\Sig.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' Form1 writes relative (Windows) paths, so these tests run alone in a scratch working directory.
<CollectionDefinition("VB forms in a scratch directory", DisableParallelization:=True)>
Public Class VbFormsCollection
End Class

''' <summary>
''' Membership in this collection runs these tests one at a time with the SelvoNix tests, since all
''' of them change the process-wide current directory.
''' </summary>
<Collection("VB forms in a scratch directory")>
Public Class ePadFormTests
    Implements IDisposable

    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Leave the directory before deleting it, so the tree removed is not the current one.
        Environment.CurrentDirectory = oldDir
        Directory.Delete(dir, True)
    End Sub

    ' The signer's input on the pad stand-in goes through the control's own input handlers.
    Private Shared Sub Pad(ctl As Control, handler As String, e As EventArgs)
        ' The handlers are protected members of Control, so they are found with NonPublic binding;
        ' being virtual, the capture control's own override runs.
        GetType(Control).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, {e})
    End Sub

    Private Shared Function StartedForm() As ePadForm.Form1
        Dim f As New ePadForm.Form1()
        f.Show()
        Dim ctl As Control = f.esCapture1
        ' Left button down at (20, 30), then a move to (120, 60), leaves one stroke on the
        ' control.
        Pad(ctl, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, 30, 0))
        Pad(ctl, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 120, 60, 0))
        Return f
    End Function

    <Fact>
    Public Sub FinishedCaptureWritesImageAndData()
        Dim f = StartedForm()
        ' Expected image and data are taken before Enter, while the stroke is still held.
        Dim image = f.esCapture1.GetImageBytes(213, 83, eSign3.FILETYPE.FMT_JPG, 100)
        Dim data = f.esCapture1.GetSignData()

        Pad(f.esCapture1, "OnKeyDown", New KeyEventArgs(Keys.Enter))

        Assert.Equal(image, File.ReadAllBytes("c:\ACERemind\Sig\Sample.jpg"))
        Assert.Equal(data & Environment.NewLine, File.ReadAllText("c:\ACERemind\Sig\SignData.txt"))
        Assert.False(File.Exists("c:\ACERemind\Sig\Stop.txt"))
    End Sub

    <Fact>
    Public Sub CancelledCaptureWritesOnlyStopAndRemovesEarlierOutput()
        Directory.CreateDirectory("C:\ACERemind\Sig")
        ' Stale outputs placed beforehand show that Escape deletes them.
        File.WriteAllText("c:\ACERemind\Sig\Sample.jpg", "old")
        File.WriteAllText("c:\ACERemind\Sig\SignData.txt", "old")
        Dim f = StartedForm()

        Pad(f.esCapture1, "OnKeyDown", New KeyEventArgs(Keys.Escape))

        Assert.True(File.Exists("c:\ACERemind\Sig\Stop.txt"))
        Assert.False(File.Exists("c:\ACERemind\Sig\Sample.jpg"))
        Assert.False(File.Exists("c:\ACERemind\Sig\SignData.txt"))
    End Sub

    <Fact>
    Public Sub ButtonStartsTheCaptureAgain()
        Dim f = StartedForm()

        f.Button1.PerformClick()
        Pad(f.esCapture1, "OnKeyDown", New KeyEventArgs(Keys.Enter))

        ' After the button restarts the capture, no stroke remains, so only the written line break
        ' is left.
        Assert.Equal(Environment.NewLine, File.ReadAllText("c:\ACERemind\Sig\SignData.txt"))
    End Sub
End Class
