Imports System.IO
Imports System.Net
Imports System.Windows.Forms
Imports SelvoNix
Imports Xunit

' Backup, compress, S3 upload and e-mail reports of SelvoNix (010), on the two servers .ci/run
' starts: moto_server with the ValroDex bucket (S3_ENDPOINT, default http://127.0.0.1:4566) and the
' SMTP sink on 127.0.0.1:2525, whose output is the file SELVONIX_SMTP_LOG names.
<Collection("VB forms in a scratch directory")>
Public Class SelvoNixBackupTests
    Inherits SelvoNixScratch

    Private ReadOnly m_Archive As String = "zarc2.00" & Weekday(Today)

    Public Sub New()
        MyBase.New(True)
        If Environment.GetEnvironmentVariable("S3_ENDPOINT") Is Nothing Then Environment.SetEnvironmentVariable("S3_ENDPOINT", "http://127.0.0.1:4566")
        Touch("c:\ACERemind\server.txt")
        modADO.strPracName = "Clinic " & Guid.NewGuid().ToString("N").Substring(0, 10)
        modADO.strPracPhn = "5550001234"
        modADO.LeBackup = 0
        modADO.iDtDiff = 0
    End Sub

    Private Shared Function SinkLog() As String
        Dim f As String = Environment.GetEnvironmentVariable("SELVONIX_SMTP_LOG")
        Assert.False(String.IsNullOrEmpty(f), "SELVONIX_SMTP_LOG names the SMTP sink's output")
        Using r As New StreamReader(New FileStream(f, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return r.ReadToEnd()
        End Using
    End Function

    Private Shared Function WaitFor(ByVal cond As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until cond()
            If Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Loop
        Return True
    End Function

    ' The object the upload put under bku\z<practice><last 4 of phone>\ in the S3 stand-in.
    Private Function S3Object(ByVal practice As String, ByVal phone As String) As Byte()
        Dim key As String = "bku\z" & Replace(practice, " ", "") & Right(phone, 4) & "\" & m_Archive
        Using c As New WebClient()
            c.Headers.Add("Authorization", "AWS YOUR_AWS_ACCESS_KEY_ID:x")
            Return c.DownloadData(Environment.GetEnvironmentVariable("S3_ENDPOINT") & "/ValroDex/" & Uri.EscapeDataString(key))
        End Using
    End Function

    ' What the archive holds, opened with the password.
    Private Shared Function Unpacked(ByVal archive As String) As Byte()
        Using p As Process = Process.Start(New ProcessStartInfo("7za", "e -so -p9999 """ & archive & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim data As New MemoryStream()
            p.StandardOutput.BaseStream.CopyTo(data)
            p.WaitForExit()
            Return If(p.ExitCode = 0, data.ToArray(), Nothing)
        End Using
    End Function

    ' Backup now, Access branch, with the code's own waits (about 2.5 minutes), on
    ' the preferences that loading the form read from the database; its name's extension is in
    ' capitals, as Windows may keep it.
    <Fact>
    Public Sub BackupNowCopiesCompactsCompressesUploadsAndReports()
        Dim practice As String = "Dental " & Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim db As Byte() = MakeDatabase("C:\Data\ACE.MDB", "(ID, PracName, PracPhone) VALUES (1, '" & practice & "', '5550109876')")
        SaveSetting("ACE Dental", "Settings", "DBName", "C:\Data\ACE.MDB")
        Dim f As frmBackup = Form
        Invoke(f, "frmBackup_Load", f, EventArgs.Empty)

        Invoke(f, "cmdOK_Click", f.cmdOK, EventArgs.Empty)

        Assert.Equal(db, File.ReadAllBytes("c:\ACERemind\ACE.bku"))
        Assert.Equal(db, File.ReadAllBytes("ace.00" & Weekday(Today)))
        Assert.Equal(db, File.ReadAllBytes("C:\Data\ACE.MDB"))
        Assert.False(File.Exists("C:\Data\ACE.cpt"))
        Assert.False(File.Exists("C:\Data\stop.txt"))
        Assert.Equal(db, Unpacked("c:\ACERemind\" & m_Archive))
        Assert.StartsWith("Compressed.", f.Label8.Text)
        Assert.True(WaitFor(Function() f.Label9.Text.StartsWith("S3 done"), 60), f.Label9.Text)
        Assert.Equal(File.ReadAllBytes("c:\ACERemind\" & m_Archive), S3Object(practice, "5550109876"))
        Dim log As String = TodayLog()
        For Each s As String In {"Backup start.", "Backup Primary key problem. 4 iC = 1, tbl = tblCLMS", "Backup compress called.", "Start compress", "Compressed.", "Send to UploadS3."}
            Assert.Contains(s, log)
        Next
        ' SQLite has no ALTER TABLE ... ADD PRIMARY KEY: the key check reports it, and the report
        ' reaches the sink
        Assert.True(WaitFor(Function() SinkLog().Contains(practice & " - Primary key problem. 4"), 10))
    End Sub

    ' Once the maintenance date (Text3) has passed, Backup now copies the database and stops:
    ' no compaction, no archive, no upload; the clients may come back.
    <Fact>
    Public Sub BackupNowStopsAfterTheCopyOnceMaintenanceHasExpired()
        Dim db As Byte() = MakeDatabase("C:\Data\ace.mdb", "(ID, AskProv, PracName, Long7, Text3) VALUES (1, 0, 'Expired Dental', 0, '2020-01-01')")
        SaveSetting("ACE Dental", "Settings", "DBName", "C:\Data\ace.mdb")
        Dim f As frmBackup = Form
        Invoke(f, "frmBackup_Load", f, EventArgs.Empty)

        Invoke(f, "cmdOK_Click", f.cmdOK, EventArgs.Empty)

        Assert.Equal(db, File.ReadAllBytes("c:\ACERemind\ace.bku"))
        Assert.False(File.Exists("ace.00" & Weekday(Today)))
        Assert.False(File.Exists("c:\ACERemind\" & m_Archive))
        Assert.DoesNotContain("Backup compress called.", TodayLog())
        Assert.False(File.Exists("C:\Data\stop.txt"))
    End Sub

    ' Compress and Upload archives the file with the password and uploads the archive.
    <Fact>
    Public Sub CompressAndUploadArchivesAndUploads()
        Dim content As String = "backup " & Now.Ticks
        Touch("C:\aceremind\ace.bku", content)
        Dim f As frmBackup = Form

        Invoke(f, "cmdCancel_Click", f.cmdCancel, EventArgs.Empty)

        Assert.Equal(content, Text.Encoding.ASCII.GetString(Unpacked("c:\ACERemind\" & m_Archive)))
        Assert.StartsWith("Compressed.", f.Label8.Text)
        Assert.True(WaitFor(Function() f.Label9.Text.StartsWith("S3 done"), 60), f.Label9.Text)
        Assert.Equal(File.ReadAllBytes("c:\ACERemind\" & m_Archive), S3Object(modADO.strPracName, modADO.strPracPhn))
    End Sub

    ' An upload that fails (no S3 server there) is reported, not shown as done.
    <Fact>
    Public Sub FailedUploadIsReportedNotShownAsDone()
        Touch("C:\aceremind\ace.bku", "backup")
        Dim closed As New Net.Sockets.TcpListener(IPAddress.Loopback, 0)
        closed.Start()
        closed.Stop()
        Dim endpoint As String = Environment.GetEnvironmentVariable("S3_ENDPOINT")
        Environment.SetEnvironmentVariable("S3_ENDPOINT", "http://127.0.0.1:" & CType(closed.LocalEndpoint, IPEndPoint).Port)
        Try
            Dim f As frmBackup = Form
            Invoke(f, "cmdCancel_Click", f.cmdCancel, EventArgs.Empty)

            Assert.True(WaitFor(Function() SinkLog().Contains(modADO.strPracName & " - S3 upload failed. " & m_Archive), 30))
            Assert.False(f.Label9.Text.StartsWith("S3 done"), f.Label9.Text)
        Finally
            Environment.SetEnvironmentVariable("S3_ENDPOINT", endpoint)
        End Try
    End Sub

    ' UploadFile sends the file's bytes as they are to the FTP server .ci/services starts
    ' (FTP_ROOT), and a failed upload reaches the caller.
    <Fact>
    Public Sub FtpUploadSendsTheBytesAndFailsAloud()
        Dim bytes As Byte() = Enumerable.Range(0, 256).Select(Function(i) CByte(i)).ToArray()
        File.WriteAllBytes("upload.bin", bytes)
        modFiller.UploadFile("upload.bin", "ftp://127.0.0.1:2121/", "selvonix", "selvonix")
        Assert.Equal(bytes, File.ReadAllBytes(Path.Combine(Environment.GetEnvironmentVariable("FTP_ROOT"), "upload.bin")))
        Assert.ThrowsAny(Of Exception)(Sub() modFiller.UploadFile("upload.bin", "ftp://127.0.0.1:2121/", "selvonix", "wrong"))
    End Sub

    <Fact>
    Public Sub SendErrorDeliversToSink()
        Dim body As String = "report " & Guid.NewGuid().ToString("N")
        SendErr.SendError(body)
        Assert.Equal(body, modADO.sCatchErr)
        Assert.True(WaitFor(Function() SinkLog().Contains("Subject: Compacting good" & modADO.strPracName), 10))
        Assert.Contains(body, SinkLog())
    End Sub
End Class
