''' <summary>
''' Gathers drawing, transfer and text helpers: two flood fills that paint through a device context
''' with GDI pixel calls, FTP uploads, a color dialog whose custom colors persist in tblPref, and
''' background transfers to Amazon S3 through the SprightlySoftAWS library. An S3 upload runs as a
''' two-stage chain. UploadS3 stores the file name in sFile and starts a worker that hashes the
''' file; that worker's completion handler signs a PUT request and starts a second worker, whose
''' completion handler reports the outcome. Downloads follow the same pattern with one worker. The
''' transfer objects and workers are module-level WithEvents fields recreated on each call, and they
''' read program-wide values such as strPracName and LeBackup.
''' </summary>
Module modFiller
    ''' <summary>
    ''' Name of the file the current S3 upload chain works on; set by UploadS3 and read by both
    ''' completion handlers, so a second UploadS3 before the first chain finishes changes the name
    ''' the first chain uses for its key, path and messages.
    ''' </summary>
    Dim sFile As String
    ''' <summary>
    ''' Field order and 32-bit Integer fields give this the layout of the Win32 RECT that
    ''' GetWindowRect fills by reference.
    ''' </summary>
    Public Structure RECT
        Dim Left_Renamed As Integer
        Dim Top As Integer
        Dim Right_Renamed As Integer
        Dim Bottom As Integer
    End Structure

    ''' <summary>
    ''' Fields follow the Win32 BITMAP layout in order, with the two Short fields matching its WORD
    ''' members.
    ''' </summary>
    Public Structure sBITMAP
        Dim bmType As Integer
        Dim bmWidth As Integer
        Dim bmHeight As Integer
        Dim bmWidthBytes As Integer
        Dim bmPlanes As Short
        Dim bmBitsPixel As Short
        Dim bmBits As Integer
    End Structure

    ''' <summary>
    ''' GDI raster operation for a straight copy of source pixels to the destination, passed as
    ''' dwRop to BitBlt or StretchBlt.
    ''' </summary>
    Public Const SRCCOPY As Integer = &HCC0020

    ''' <summary>
    ''' Handles and device contexts travel as 32-bit Integer values in these gdi32 and user32
    ''' declarations.
    ''' </summary>
    Public Declare Function StretchBlt Lib "gdi32" (ByVal hdc As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As Integer, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal nSrcWidth As Integer, ByVal nSrcHeight As Integer, ByVal dwRop As Integer) As Integer
    Public Declare Function GetPixel Lib "gdi32" (ByVal hdc As Integer, ByVal X As Integer, ByVal Y As Integer) As Integer
    Public Declare Function SetPixel Lib "gdi32" (ByVal hdc As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal color As Integer) As Integer
    Public Declare Function GetWindowRect Lib "user32" (ByVal hwnd As Integer, ByRef lpRect As RECT) As Integer
    Public Declare Function CreateCompatibleBitmap Lib "gdi32" (ByVal hdc As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer) As Integer
    Public Declare Function CreateCompatibleDC Lib "gdi32" (ByVal hdc As Integer) As Integer
    Public Declare Function SelectObject Lib "gdi32" (ByVal hdc As Integer, ByVal hObject As Integer) As Integer
    Public Declare Function BitBlt Lib "gdi32" (ByVal hDestDC As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As Integer, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Integer

    ''' <summary>
    ''' Flood-fills the connected OColor area containing (X, Y) with FColor, moving only left,
    ''' right, up and down. A neighbor is queued only while it lies inside 0..width and 0..height
    ''' inclusive: X &gt; 0 allows X - 1, and X &lt; width allows X + 1. With On Error Resume Next,
    ''' a failing call just skips that step.
    ''' </summary>
    Public Sub FillPoint(ByVal hdc As Integer, ByVal X As Short, ByVal Y As Short, ByVal width As Short, ByVal height As Short, ByVal FColor As Integer, ByVal OColor As Integer)
        On Error Resume Next
        ' This check lets the loop end: if the colors matched, painted pixels would still read as
        ' OColor and be queued again forever.
        If OColor = FColor Then Exit Sub
        ' the points still to fill wait on a stack, so a large region takes no deep recursion
        Dim points As New Stack(Of Point)
        points.Push(New Point(X, Y))
        Do While points.Count > 0
            Dim pt As Point = points.Pop()
            X = pt.X : Y = pt.Y
            SetPixel(hdc, X, Y, FColor)
            ' A pixel may be queued twice before it is painted, and the second pop just paints it
            ' again; once painted, it no longer reads as OColor, so neighbors stop pushing it.
            If GetPixel(hdc, X - 1, Y) = OColor And X > 0 Then points.Push(New Point(X - 1, Y))
            If GetPixel(hdc, X + 1, Y) = OColor And X < width Then points.Push(New Point(X + 1, Y))
            If GetPixel(hdc, X, Y - 1) = OColor And Y > 0 Then points.Push(New Point(X, Y - 1))
            If GetPixel(hdc, X, Y + 1) = OColor And Y < height Then points.Push(New Point(X, Y + 1))
        Loop
    End Sub

    ' fill a map by start filling a point using the corresponding point pattern found in the other map
    Public Sub FillMap(ByVal hdc As Integer, ByVal X As Short, ByVal Y As Short, ByVal width As Short, ByVal height As Short, ByVal hdc2 As Integer, ByVal width2 As Short, ByVal height2 As Short, ByVal OColor As Integer)
        ' Flood-fills the OColor area around (X, Y) in hdc, taking each pixel's color from hdc2
        ' tiled as a pattern, so the fill repeats every width2 by height2 pixels. Bounds are
        ' inclusive, as in FillPoint.
        On Error Resume Next
        ' the points still to fill wait on a stack, so a large region takes no deep recursion
        Dim points As New Stack(Of Point)
        points.Push(New Point(X, Y))
        Do While points.Count > 0
            Dim pt As Point = points.Pop()
            X = pt.X : Y = pt.Y

            ' Repeated subtraction wraps the target position into the pattern, acting as a modulo
            ' for non-negative values: with width2 = 50, X = 130 gives 80 and then 30, so pattern
            ' column 30 is read.
            Dim X_ As Short = X
            Dim Y_ As Short = Y

            While (X_ >= width2)
                X_ = X_ - width2
            End While

            While (Y_ >= height2)
                Y_ = Y_ - height2
            End While

            ' get the color that we'll be using to fill the point
            Dim FColor = GetPixel(hdc2, X_, Y_)


            ' exit condition for this point... in this case, condition match
            If FColor = OColor Then Continue Do

            ' fill the current point
            SetPixel(hdc, X, Y, FColor)

            ' for each direction, try to fill that point
            If GetPixel(hdc, X - 1, Y) = OColor And X > 0 Then points.Push(New Point(X - 1, Y))
            ' A painted pixel differs from OColor, so it is never queued again; a pattern pixel
            ' equal to OColor is skipped by the check above, which leaves that point unpainted and
            ' unexplored.
            If GetPixel(hdc, X + 1, Y) = OColor And X < width Then points.Push(New Point(X + 1, Y))
            If GetPixel(hdc, X, Y - 1) = OColor And Y > 0 Then points.Push(New Point(X, Y - 1))
            If GetPixel(hdc, X, Y + 1) = OColor And Y < height Then points.Push(New Point(X, Y + 1))
        Loop
    End Sub


    ''' <summary>
    ''' Uploads local_file over FTP to remote_path plus the file's name, so remote_path must end
    ''' with "/". The whole file is read into memory and written in one request, and the Catch only
    ''' rethrows, so any error reaches the caller.
    ''' </summary>
    Public Sub UploadFile(ByVal local_file As String, ByVal remote_path As String, ByVal user_name As String, ByVal password As String)
        Try
            Dim fi As New IO.FileInfo(local_file)
            Dim send_bytes() As Byte
            Dim fullPath = remote_path + fi.Name
            Dim ftp_req As Net.FtpWebRequest = Net.WebRequest.Create(fullPath)
            Dim send_stream As IO.Stream
            Dim ActiveFTP As Int16
            ' The stored setting is a string converted to Int16; its default "0" keeps passive
            ' mode unless the setting is 1.
            ActiveFTP = GetSetting("SyneNix", "Settings", "ActiveFTP", "0")

            ' Active mode is forced for the listed strPracZip values or when the ActiveFTP setting
            ' is 1; otherwise the request keeps FtpWebRequest's default passive mode.
            If strPracZip = "10019" OrElse strPracZip = "65804" OrElse strPracZip = "73110" OrElse strPracZip = "10007" OrElse ActiveFTP = 1 Then
                ftp_req.UsePassive = False
            End If

            ftp_req.Method = Net.WebRequestMethods.Ftp.UploadFile
            ftp_req.Credentials = New Net.NetworkCredential(user_name, password)

            send_bytes = IO.File.ReadAllBytes(local_file)

            ' ContentLength equals the number of bytes written below.
            ftp_req.ContentLength = send_bytes.Length
            send_stream = ftp_req.GetRequestStream
            send_stream.Write(send_bytes, 0, send_bytes.Length)
            send_stream.Close()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Performs the same upload as UploadFile, but on a fresh connection (KeepAlive off) and with
    ''' long timeouts; it has no handler, so exceptions go straight to the caller.
    ''' </summary>
    Public Sub UploadFile2(ByVal local_file As String, ByVal remote_path As String, ByVal user_name As String, ByVal password As String)
        Dim fi As New IO.FileInfo(local_file)
        Dim fullPath = remote_path + fi.Name
        Dim ftp_req As Net.FtpWebRequest = Net.WebRequest.Create(fullPath)
        ftp_req.Credentials = New Net.NetworkCredential(user_name, password)
        ftp_req.KeepAlive = False
        ' Both timeouts are in milliseconds: 10,000,000 ms is 10,000 seconds, about 2 hours 47
        ' minutes.
        ftp_req.Timeout = 10000000
        ftp_req.ReadWriteTimeout = 10000000

        Dim ActiveFTP As Int16
        ActiveFTP = GetSetting("SyneNix", "Settings", "ActiveFTP", "0")

        If strPracZip = "10019" OrElse strPracZip = "65804" OrElse strPracZip = "73110" OrElse strPracZip = "10007" OrElse ActiveFTP = 1 Then
            ftp_req.UsePassive = False
        End If

        ftp_req.Method = Net.WebRequestMethods.Ftp.UploadFile
        Dim send_bytes() As Byte = System.IO.File.ReadAllBytes(local_file)

        Dim send_stream As IO.Stream
        send_stream = ftp_req.GetRequestStream
        ' The Using block disposes the stream when it ends, including when Write throws.
        Using send_stream
            send_stream.Write(send_bytes, 0, send_bytes.Length)
            send_stream.Close()
        End Using

        send_stream.Dispose()

    End Sub

    ''' <summary>
    ''' Shows cC with custom colors loaded from tblPref.Memo22 in row ID 1. It saves the custom
    ''' colors back when the user presses OK, and it returns cC.Color whether or not OK was pressed.
    ''' </summary>
    Public Function CusColShowDiag(ByVal cC As ColorDialog) As Color
        Try
            Dim cCodes() As Integer = Nothing
            Dim s As String
            Using cnct = New OleDb.OleDbConnection(OleConn.ConnectionString)
                cnct.Open()
                Using cmd = New OleDb.OleDbCommand("Select Memo22 FROM tblPref WHERE ID = 1", cnct)
                    ' ExecuteScalar returns Nothing when row 1 is missing; ToString then throws,
                    ' and control goes to the Catch below, which clears the stored list.
                    s = cmd.ExecuteScalar().ToString & ""
                End Using
                cnct.Close()
            End Using
            ' Text without a comma is treated like empty text, which leaves cCodes as Nothing when
            ' it is handed to the dialog.
            If String.IsNullOrEmpty(s) OrElse Not s.Contains(",") Then
            Else
                ' Each comma-separated entry becomes an Integer: empty entries are dropped and
                ' unparsable ones become &HFFFFFF, so "255,,x" gives {255, &HFFFFFF}.
                cCodes = Array.ConvertAll(s.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries), New Converter(Of String, Integer)(AddressOf StringToInteger))
            End If
            cC.CustomColors = cCodes
            If cC.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim savedColors() As Integer = cC.CustomColors
                ' The colors are stored as comma-joined decimal values, the same form read above,
                ' so {255, 65280} becomes "255,65280".
                Dim strColors As String = String.Join(",", Array.ConvertAll(savedColors, New Converter(Of Integer, String)(Function(i) i.ToString())))
                Using cnct = New OleDb.OleDbConnection(OleConn.ConnectionString)
                    cnct.Open()
                    Try
                        Dim cmd As New OleDb.OleDbCommand("UPDATE tblPref SET Memo22 = ? WHERE ID = 1", cnct)
                        ' OleDb binds ? placeholders by position, so the parameter name here
                        ' serves only as a label.
                        cmd.Parameters.AddWithValue("@Memo22", strColors)
                        cmd.ExecuteNonQuery()
                    Catch
                    End Try
                    cnct.Close()
                End Using
            End If
            Return cC.Color
        Catch ex As Exception
            ' Any failure while loading or showing the dialog clears Memo22, so the next call
            ' starts with no stored colors. The function then ends without a Return and yields the
            ' default Color value, Color.Empty.
            Using cnct = New OleDb.OleDbConnection(OleConn.ConnectionString)
                cnct.Open()
                Try
                    Dim cmd As New OleDb.OleDbCommand("UPDATE tblPref SET Memo22 = '' WHERE ID = 1", cnct)
                    cmd.ExecuteNonQuery()
                Catch
                End Try
                cnct.Close()
            End Using
        End Try
    End Function

    ''' <summary>
    ''' Serves as the converter for CusColShowDiag: it returns the parsed value, or &amp;HFFFFFF
    ''' when S is not a valid Integer.
    ''' </summary>
    Private Function StringToInteger(ByVal S As String) As Integer
        Dim result As Integer = 0
        If Integer.TryParse(S, result) Then
            Return CInt(S)
        Else
            Return &HFFFFFF
        End If
    End Function
    ''' <summary>
    ''' These fields are WithEvents, so assigning new instances in UploadS3 detaches the handlers
    ''' below from the old ones; an earlier chain still running then raises no events here.
    ''' </summary>
    Private WithEvents MyCalculateHash As SprightlySoftAWS.S3.CalculateHash
    Private WithEvents MyUpload As SprightlySoftAWS.S3.Upload
    Private WithEvents UploadBackgroundWorker As System.ComponentModel.BackgroundWorker
    Private WithEvents CalculateHashBackgroundWorker As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Starts the first stage by hashing c:\ACERemind\ssFile on a worker; the upload stage begins
    ''' in CalculateHashBackgroundWorker_RunWorkerCompleted. This method returns at once, before any
    ''' transfer has happened.
    ''' </summary>
    Public Sub UploadS3(ByVal ssFile As String)

        MyCalculateHash = New SprightlySoftAWS.S3.CalculateHash()
        MyUpload = New SprightlySoftAWS.S3.Upload()
        CalculateHashBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        UploadBackgroundWorker = New System.ComponentModel.BackgroundWorker()

        Application.DoEvents()

        Dim parameters As Hashtable = New Hashtable()
        parameters.Add("LocalFileName", "c:\ACERemind\" & ssFile)
        sFile = ssFile
        CalculateHashBackgroundWorker.RunWorkerAsync(parameters)

    End Sub

    Private Sub CalculateHashBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles CalculateHashBackgroundWorker.DoWork
        ' Runs on the worker thread; the MD5 result goes to e.Result, and any failure is reported
        ' through MyCalculateHash.ErrorNumber, which is checked on completion.
        e.Result = MyCalculateHash.CalculateMD5FromFile(e.Argument("LocalFileName"))

    End Sub
    Private Sub CalculateHashBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CalculateHashBackgroundWorker.RunWorkerCompleted


        ' A non-zero ErrorNumber ends the chain with a SendError message and no upload.
        If MyCalculateHash.ErrorNumber = 0 Then

            ' Builds the backup folder name from the first 18 characters of strPracName, trimmed,
            ' with spaces removed and "z" prefixed: "North Side Family Practice" gives "North Side
            ' Family " and then "zNorthSideFamily".
            Dim removeMe As String = Microsoft.VisualBasic.Left(strPracName, 18).Trim
            removeMe = Replace(removeMe, " ", "")
            removeMe = "z" & removeMe

            Application.DoEvents()

            Dim extraRequestHeaders As Dictionary(Of String, String) = _
            New Dictionary(Of String, String)()
            extraRequestHeaders.Add("Content-MD5", e.Result)
            Dim signature As String


            Dim requestURL As String

            ' The object key depends on the file type. Names ending in "txt" go under eRin\. Other
            ' files go under bku\ plus removeMe and the last four characters of strPracPhn when
            ' LeBackup is 0, or under bkupd\LeBackup otherwise. Substring needs sFile to have at
            ' least three characters.
            If sFile.Substring(sFile.Length - 3) = "txt" Then
                requestURL = MyUpload.BuildS3RequestURL(True, "s3.amazonaws.com", "ValroDex", "eRin\" & sFile, "")

            Else
                If LeBackup = 0 Then
                    requestURL = MyUpload.BuildS3RequestURL(True, "s3.amazonaws.com", "ValroDex", "bku\" & removeMe & Microsoft.VisualBasic.Right(strPracPhn, 4) & "\" & sFile, "")
                Else
                    requestURL = MyUpload.BuildS3RequestURL(True, "s3.amazonaws.com", "ValroDex", "bkupd\" & CStr(LeBackup) & "\" & sFile, "")
                End If
            End If


            Dim requestMethod As String = "PUT"

            ' The date is added before GetS3AuthorizationValue so that it is part of what is
            ' signed; "r" formats it in RFC 1123 form.
            extraRequestHeaders.Add("x-amz-date", DateTime.UtcNow.ToString("r"))

            signature = MyUpload.GetS3AuthorizationValue(requestURL, requestMethod, _
            extraRequestHeaders, "YOUR_AWS_ACCESS_KEY_ID", "YOUR_AWS_SECRET_ACCESS_KEY")

            ' Authorization is added last because its value is computed from the URL, the method
            ' and the headers already present.
            extraRequestHeaders.Add("Authorization", signature)

            Dim parameters As Hashtable = New Hashtable()
            parameters.Add("RequestURL", requestURL)
            parameters.Add("RequestMethod", requestMethod)
            parameters.Add("ExtraRequestHeaders", extraRequestHeaders)
            parameters.Add("LocalFileName", "c:\ACERemind\" & sFile)


            Dim Upload As System.IO.FileInfo
            Upload = My.Computer.FileSystem.GetFileInfo("c:\ACERemind\" & sFile)

            ' The second stage runs the upload on its own worker with the same local path; its
            ' completion handler reports the outcome.
            UploadBackgroundWorker.RunWorkerAsync(parameters)

        Else
            SendError(strPracName & " - S3 upload not started, hash error " & MyCalculateHash.ErrorNumber & ". " & sFile)
        End If

    End Sub

    Private Sub UploadBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles UploadBackgroundWorker.DoWork

        ' e.Result receives the upload's Boolean outcome, which is tested on completion.
        e.Result = MyUpload.UploadFile( _
           e.Argument("RequestURL"), _
           e.Argument("RequestMethod"), _
           e.Argument("ExtraRequestHeaders"), _
           e.Argument("LocalFileName"))
    End Sub

    Private Sub UploadBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles UploadBackgroundWorker.RunWorkerCompleted
        ' e.Error is tested first because reading e.Result after the worker threw raises an
        ' exception, and AndAlso keeps e.Result unread in that case.
        If e.Error Is Nothing AndAlso e.Result Then
            ' Records the completion time on frmBackup; this handler runs on the thread that
            ' started the worker.
            frmBackup.Label9.Text = "S3 done " & Month(Today) & DateAndTime.Day(Today) & Year(Today) & " " & Now.TimeOfDay.ToString
        Else
            SendError(strPracName & " - S3 upload failed. " & sFile & " " & If(e.Error Is Nothing, "", e.Error.ToString()))
        End If


        ' Restores the default cursor after either outcome.
        Cursor.Current = Cursors.Default
    End Sub
    Private WithEvents MyDownload As SprightlySoftAWS.S3.Download
    Private WithEvents DownloadBackgroundWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Downloads the S3 object under bku\ to c:\QuaneRo\sFile, deleting any existing local copy
    ''' first. The parameter sFile hides the module field, so the upload chain's file name is
    ''' untouched.
    ''' </summary>
    Public Sub DownloadS3sql(ByVal sFile As String)
        Dim removeMe As String = Microsoft.VisualBasic.Left(strPracName, 18).Trim
        removeMe = Replace(removeMe, " ", "")
        If System.IO.File.Exists("c:\QuaneRo\" & sFile) Then
            System.IO.File.Delete("c:\QuaneRo\" & sFile)
        End If

        ' Shares MyDownload and DownloadBackgroundWorker with DownloadS3, so a new call detaches
        ' the handlers from the previous worker.
        MyDownload = New SprightlySoftAWS.S3.Download()
        DownloadBackgroundWorker = New System.ComponentModel.BackgroundWorker()

        Dim requestURL As String = _
       MyDownload.BuildS3RequestURL(True, "s3.amazonaws.com", "ValroDex", "bku\" & sFile, "")
        Dim requestMethod As String = "GET"
        Dim extraRequestHeaders As Dictionary(Of String, String) = _
            New Dictionary(Of String, String)()
        extraRequestHeaders.Add("x-amz-date", DateTime.UtcNow.ToString("r"))
        Dim signature As String = MyDownload.GetS3AuthorizationValue(requestURL, requestMethod, _
            extraRequestHeaders, "YOUR_AWS_ACCESS_KEY_ID", "YOUR_AWS_SECRET_ACCESS_KEY")
        extraRequestHeaders.Add("Authorization", signature)
        Dim parameters As Hashtable = New Hashtable()
        parameters.Add("RequestURL", requestURL)
        parameters.Add("RequestMethod", requestMethod)
        parameters.Add("ExtraRequestHeaders", extraRequestHeaders)
        parameters.Add("LocalFileName", "c:\QuaneRo\" & sFile)
        DownloadBackgroundWorker.RunWorkerAsync(parameters)

    End Sub

    ''' <summary>
    ''' Fetches eRout\ plus LeReminder plus ".xml" into sDBPath plus LeReminder plus "2.xml",
    ''' deleting an earlier local copy first; for example, LeReminder "AB" saves the object AB.xml
    ''' as AB2.xml.
    ''' </summary>
    Public Sub DownloadS3()
        If System.IO.File.Exists(sDBPath & LeReminder & "2.xml") Then
            Kill(sDBPath & LeReminder & "2.xml")
        End If

        MyDownload = New SprightlySoftAWS.S3.Download()
        DownloadBackgroundWorker = New System.ComponentModel.BackgroundWorker()

        Dim requestURL As String = _
       MyDownload.BuildS3RequestURL(True, "s3.amazonaws.com", "ValroDex", "eRout\" & LeReminder & ".xml", "")
        Dim requestMethod As String = "GET"
        Dim extraRequestHeaders As Dictionary(Of String, String) = _
            New Dictionary(Of String, String)()
        extraRequestHeaders.Add("x-amz-date", DateTime.UtcNow.ToString("r"))
        Dim signature As String = MyDownload.GetS3AuthorizationValue(requestURL, requestMethod, _
            extraRequestHeaders, "YOUR_AWS_ACCESS_KEY_ID", "YOUR_AWS_SECRET_ACCESS_KEY")
        extraRequestHeaders.Add("Authorization", signature)
        Dim parameters As Hashtable = New Hashtable()
        parameters.Add("RequestURL", requestURL)
        parameters.Add("RequestMethod", requestMethod)
        parameters.Add("ExtraRequestHeaders", extraRequestHeaders)
        parameters.Add("LocalFileName", sDBPath & LeReminder & "2.xml")
        DownloadBackgroundWorker.RunWorkerAsync(parameters)

    End Sub
    Private Sub DownloadBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles DownloadBackgroundWorker.DoWork

        ' Runs on the worker thread, and the download's outcome goes to e.Result.
        e.Result = MyDownload.DownloadFile( _
            e.Argument("RequestURL"), _
            e.Argument("RequestMethod"), _
            e.Argument("ExtraRequestHeaders"), _
            e.Argument("LocalFileName"), _
            False)

    End Sub



    ''' <summary>
    ''' Nothing happens after a download; its result and any error are left unread.
    ''' </summary>
    Private Sub DownloadBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles DownloadBackgroundWorker.RunWorkerCompleted
    End Sub
    ''' <summary>
    ''' Removes each listed character from StringToCheck; the comma cannot be listed because it
    ''' separates the list. Backslash, colon and period are not listed, so "C:\a*b?.txt" becomes
    ''' "C:\ab.txt".
    ''' </summary>
    Public Function CleanPath(ByVal StringToCheck As String) As String
        Dim FindChars As String
        Dim arrFindChars() As String
        Dim intCharPosition As Integer
        'Add characters here to find as needed
        FindChars = "/,*,?,"",<,>,|,+,[,]"
        'Turns the string into an array
        arrFindChars = Split(FindChars, ",")
        CleanPath = StringToCheck
        'Finds every character in the array and removes it from the string
        For intCharPosition = 0 To UBound(arrFindChars)
            CleanPath = Replace(CleanPath, arrFindChars(intCharPosition), "")
        Next
    End Function
    ''' <summary>
    ''' Adds 128 to character codes below 128 and subtracts 128 from codes above it, so a second
    ''' call restores the text: "A" (65) becomes Chr(193) and then "A" again. Asc and Chr use the
    ''' system's ANSI code page.
    ''' </summary>
    Public Function Kryptonite(ByVal text As String)

        Dim TotalLen As Integer
        Dim CharacIncrement As Integer
        Dim CurChar As String
        TotalLen = Len(text)
        'this one does the encription magic
        For CharacIncrement = 1 To TotalLen
            If Asc(Mid(text, CharacIncrement, 1)) < 128 Then
                CurChar = Asc(Mid(text, CharacIncrement, 1)) + 128
            ElseIf Asc(Mid(text, CharacIncrement, 1)) > 128 Then
                CurChar = Asc(Mid(text, CharacIncrement, 1)) - 128
            End If
            ' The Mid statement replaces the character in place in the ByVal copy, leaving the
            ' caller's string unchanged.
            Mid(text, CharacIncrement, 1) = Chr(CurChar)
        Next
        Return text
    End Function
End Module
