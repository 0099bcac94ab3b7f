' Captures one signature and passes the result to other software through files in
' C:\ACERemind\Sig. Loading the form pins the window on top and starts capture, and Button1
' restarts it after a failure. On completion, a nonzero status saves the image as Sample.jpg and
' the sign data as SignData.txt, while a zero status writes an empty Stop.txt. The application
' then exits either way.
Imports AxeSign3.AxesCapture
Imports eSign3
Imports System.IO
Public Class Form1

    Private ImgBytes As Byte()
    Dim strSignData As String

    Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer,
    ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer,
    ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    Declare Sub Sleep Lib "KERNEL32" (ByVal dwMilliseconds As Integer)

    Public Const HWND_TOPMOST As Short = -1
    Public Const HWND_NOTOPMOST As Short = -2
    Public Const SWP_NOMOVE As Integer = &H2
    Public Const SWP_NOSIZE As Integer = &H1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' SWP_NOMOVE and SWP_NOSIZE make the zero position and size arguments ignored, so only
            ' the z-order changes to topmost.
            SetWindowPos(Me.Handle.ToInt32, HWND_TOPMOST, 0, 0, 0, 0,
            SWP_NOMOVE Or SWP_NOSIZE)
            esCapture1.StartSign()
        Catch ex As Exception
            MsgBox("StartSignLoad " & ex.ToString)
            ' Shell returns without waiting for regsvr32, so capture is not restarted here and the
            ' user retries with Button1.
            Shell("regsvr32 """ & My.Application.Info.DirectoryPath & "\esW25com.ocx""", vbMinimizedFocus)
            MsgBox("Retry the Start Sign")
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            esCapture1.StartSign()
        Catch ex As Exception
            MsgBox("StartSign " & ex.ToString)
        End Try
    End Sub

    Private Sub esCapture1_SignCompleteStatus(eventSender As Object, eventArgs As AxeSign3._ICaptureEvents_SignCompleteStatusEvent) Handles esCapture1.SignCompleteStatus


        If Not System.IO.Directory.Exists("C:\ACERemind\Sig") Then
            System.IO.Directory.CreateDirectory("C:\ACERemind\Sig")
        End If

        ' Earlier outputs are deleted first so that a zero status leaves no image or data from a
        ' previous run.
        If System.IO.File.Exists("c:\ACERemind\Sig\Sample.jpg") Then
            System.IO.File.Delete("c:\ACERemind\Sig\Sample.jpg")
        End If

        If System.IO.File.Exists("c:\ACERemind\Sig\SignData.txt") Then
            System.IO.File.Delete("c:\ACERemind\Sig\SignData.txt")
        End If


        If Not eventArgs.bSignStatus = 0 Then
            ImgBytes = esCapture1.GetImageBytes(213, 83,
                                    eSign3.FILETYPE.FMT_JPG, 100)

            My.Computer.FileSystem.WriteAllBytes("c:\ACERemind\Sig\Sample.jpg", ImgBytes, False)

            strSignData = esCapture1.GetSignData()

            ' OpenOrCreate does not truncate an existing file, so the delete above keeps leftover
            ' text from a longer earlier file out.
            Using writer As StreamWriter = New StreamWriter(File.Open("c:\ACERemind\Sig\SignData.txt", FileMode.OpenOrCreate))
                writer.WriteLine(strSignData)
            End Using
        Else

            Dim TW As StreamWriter
            TW = New StreamWriter("c:\ACERemind\Sig\Stop.txt", False)
            TW.Close()


        End If

        ' Exit runs for both outcomes, so each launch handles one signature.
        Application.Exit()
    End Sub
End Class
