Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports SelvoNix
Imports Xunit

' Tests of SelvoNix (010) through frmBackup and modADO. The code names Windows paths
' (c:\ACERemind\...), which under Mono are file names in the working directory: each test works in
' a scratch folder, or where Compress has 7za work (Application.StartupPath, the test host's
' folder), and removes what it left there. Settings go through Mono's registry emulation and are
' put back afterwards.
<Collection("VB forms in a scratch directory")>
Public MustInherit Class SelvoNixScratch
    Implements IDisposable

    Protected Const LogPrefix As String = "c:\ACERemind\Log\"
    Private ReadOnly m_Dir As String
    Private ReadOnly m_Scratch As String
    Private ReadOnly m_Before As HashSet(Of String)
    Private ReadOnly m_Settings As String(,)
    Private ReadOnly m_Context As Threading.SynchronizationContext = Threading.SynchronizationContext.Current

    Protected Sub New(Optional ByVal inStartupPath As Boolean = False)
        m_Dir = Environment.CurrentDirectory
        If inStartupPath Then
            Environment.CurrentDirectory = Application.StartupPath
        Else
            m_Scratch = Path.Combine(Path.GetTempPath(), "selvonix-" & Guid.NewGuid().ToString("N"))
            Environment.CurrentDirectory = Directory.CreateDirectory(m_Scratch).FullName
        End If
        m_Before = New HashSet(Of String)(Directory.GetFileSystemEntries("."))
        m_Settings = GetAllSettings("ACE Dental", "Settings")
        ' the SMTP server is a setting: the program's config names the local sink, the test host
        ' has no such config
        SelvoNix.My.MySettings.Default("SMTPServerName") = "localhost"
        modADO.bSQLSer = False
        ' as on the program's UI thread, background work reports back to this thread
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
    End Sub

    Friend Shared ReadOnly Property Form As frmBackup
        Get
            Return SelvoNix.My.MyProject.Forms.frmBackup
        End Get
    End Property

    Protected Shared Sub Touch(ByVal name As String, Optional ByVal text As String = "")
        File.WriteAllText(name, text)
    End Sub

    Protected Shared Function Invoke(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Try
            Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ' Clicks a handler that ends in a modal box (MsgBox, file dialog): the box is closed as a user
    ' would close it.
    Friend Shared Sub CloseDialogsDuring(ByVal action As Action)
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Modal Then f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
    End Sub

    ' A database made as the README makes it: the ace.sql that ships with the program, then the
    ' test's own tblPref row.
    Protected Shared Function MakeDatabase(ByVal name As String, ByVal row As String) As Byte()
        Dim schema As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ace.sql")
        Using p As Process = Process.Start(New ProcessStartInfo("sqlite3", """" & name & """") With {.UseShellExecute = False, .RedirectStandardInput = True})
            p.StandardInput.Write(File.ReadAllText(schema) & "INSERT INTO tblPref " & row & ";")
            p.StandardInput.Close()
            p.WaitForExit()
        End Using
        Return File.ReadAllBytes(name)
    End Function

    Protected Shared Function TodayLog() As String
        Dim f As String = LogPrefix & Month(Today) & DateAndTime.Day(Today) & Year(Today) & "_Log.txt"
        Return If(File.Exists(f), File.ReadAllText(f), "")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        SelvoNix.My.MyProject.Forms.frmBackup = Nothing
        Try
            DeleteSetting("ACE Dental", "Settings")
        Catch
        End Try
        If m_Settings IsNot Nothing Then
            For i As Integer = 0 To m_Settings.GetUpperBound(0)
                SaveSetting("ACE Dental", "Settings", m_Settings(i, 0), m_Settings(i, 1))
            Next
        End If
        For Each e As String In Directory.GetFileSystemEntries(".")
            If Not m_Before.Contains(e) Then
                If Directory.Exists(e) Then Directory.Delete(e, True) Else File.Delete(e)
            End If
        Next
        Environment.CurrentDirectory = m_Dir
        If m_Scratch IsNot Nothing Then Directory.Delete(m_Scratch, True)
        Threading.SynchronizationContext.SetSynchronizationContext(m_Context)
    End Sub
End Class

<Collection("VB forms in a scratch directory")>
Public Class SelvoNixTests
    Inherits SelvoNixScratch

    Public Sub New()
        Touch("c:\ACERemind\server.txt")
        SaveSetting("ACE Dental", "Settings", "DBName", "C:\Data\ace.mdb")
    End Sub

    ' Hidden at start; Show.txt shows it on Timer2's tick, loading it (which makes the
    ' Startup shortcut); Hide deletes Show.txt and hides it again.
    <Fact>
    Public Sub StartsHiddenShowTxtShowsItAndHideHidesIt()
        Dim f As frmBackup = Form
        f.Show()
        Assert.False(f.Visible)
        Invoke(f, "Timer2_Tick", f.Timer2, EventArgs.Empty)
        Assert.False(f.Visible)
        Assert.False(f.Timer2.Enabled)

        Touch("C:\ACERemind\Show.txt")
        f.Timer2.Start()
        Invoke(f, "Timer2_Tick", f.Timer2, EventArgs.Empty)
        Application.DoEvents()
        Assert.True(f.Visible)
        Assert.Contains("Backup load.", TodayLog())
        Assert.Equal("From Path: C:\Data\ace.mdb", f.Label5.Text)
        Assert.Contains("TargetPath=" & Application.ExecutablePath, File.ReadAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), "SelvoNix.lnk")))

        Invoke(f, "cmdHide_Click", f.cmdHide, EventArgs.Empty)
        Assert.False(File.Exists("C:\ACERemind\Show.txt"))
        Assert.False(f.Visible)
    End Sub

    ' The first tick of the hidden form's timer loads the preferences from the database
    ' and logs it.
    <Fact>
    Public Sub FirstTimerTickRunsSubLoad()
        MakeDatabase("C:\Data\ace.mdb", "(ID, PracName, PracPhone) VALUES (1, 'Harbor Dental', '5550104321')")
        Dim f As frmBackup = Form
        Invoke(f, "Timer1_Tick", f.Timer1, EventArgs.Empty)
        Dim log As String = TodayLog()
        Assert.Contains("Timer start subLoad.", log)
        Assert.Contains("Backup sub load.", log)
        Assert.Equal("C:\Data\", modADO.sDBPath)
        Assert.Equal("Harbor Dental", modADO.strPracName)
        Assert.Equal("5550104321", modADO.strPracPhn)
    End Sub

    ' Save keeps the time; the next start shows it again.
    <Fact>
    Public Sub SavedBackupTimeComesBackOnNextStart()
        Dim f As frmBackup = Form
        f.ComboBox1.Text = "3"
        f.ComboBox2.Text = "15"
        f.RadioButton2.Checked = True
        Invoke(f, "cmdSave_Click", f.cmdSave, EventArgs.Empty)
        SelvoNix.My.MyProject.Forms.frmBackup = Nothing

        f = Form
        Invoke(f, "SetTime")
        Assert.Equal("3", f.ComboBox1.Text)
        Assert.Equal("15", f.ComboBox2.Text)
        Assert.True(f.RadioButton2.Checked)
        Assert.False(f.RadioButton1.Checked)
    End Sub

    <Fact>
    Public Sub ForceWritesStopTxtInDatabaseFolder()
        Dim f As frmBackup = Form
        modADO.sDBPath = "C:\Data\"
        CloseDialogsDuring(Sub() Invoke(f, "cmdForce_Click", f.cmdForce, EventArgs.Empty))
        Assert.True(File.Exists("C:\Data\stop.txt"))
    End Sub

    ' The preferences reload through Main from the picked file; the next Main (start, DOpen)
    ' goes back through ConnectString's setting.
    <Fact>
    Public Sub OpenFilePicksDatabaseAndReloadsPreferences()
        MakeDatabase("C:\Data\ace.mdb", "(ID, PracName) VALUES (1, 'Harbor Dental')")
        MakeDatabase("C:\Other\clinic.mdb", "(ID, PracName) VALUES (1, 'Other Clinic')")
        Dim f As frmBackup = Form
        f.dlgCommonDialogOpen.FileName = "C:\Other\clinic.mdb"
        CloseDialogsDuring(Sub() Invoke(f, "Button1_Click", f.Button1, EventArgs.Empty))
        Assert.Equal("Other Clinic", modADO.strPracName)
        Assert.Equal("From Path: C:\Other\clinic.mdb", f.Label5.Text)
        modADO.Main()
        Assert.Equal("Harbor Dental", modADO.strPracName)
    End Sub

    ' ConnectString: a secondary database named in DBName is mapped back to ace.mdb.
    <Fact>
    Public Sub ConnectStringMapsSecondaryDatabaseToAceMdb()
        SaveSetting("ACE Dental", "Settings", "DBName", "C:\Data\sigdoc.mdb")
        Dim cs As String = modADO.ConnectString()
        Assert.Equal("C:\users\public\ace.mdb", modADO.strDBName)
        Assert.Equal("PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=C:\users\public\ace.mdb;", cs)
        Assert.Equal("C:\users\public\", modADO.sDBPath)
        Assert.Equal("ace", modADO.sDBFile)
    End Sub

    ' ConnectString: sql.txt in the database folder selects SQL Server, named by its first line.
    <Fact>
    Public Sub ConnectStringSqlTxtSelectsSqlServer()
        Touch("C:\Data\sql.txt", " dbhost\SQLEXPRESS " & vbCrLf & "ignored")
        Dim cs As String = modADO.ConnectString()
        Assert.Null(cs)
        Assert.True(modADO.bSQLSer)
        Assert.StartsWith("Server=dbhost\SQLEXPRESS;Database=ace;", modADO.SqlConn.ConnectionString)
        Assert.Equal("", modADO.OleConn.ConnectionString)
    End Sub

    ' ConnectString: a drive it cannot classify counts as a client, unless server.txt is present.
    <Fact>
    Public Sub ConnectStringServerTxtForcesServer()
        File.Delete("c:\ACERemind\server.txt")
        modADO.ConnectString()
        Assert.Equal("Client", modADO.sServer)
        Touch("c:\ACERemind\server.txt")
        modADO.ConnectString()
        Assert.Equal("Server", modADO.sServer)
    End Sub

    ' StripNonNum, StripNonNum2: letters in either case go, as every other non-digit.
    <Fact>
    Public Sub StripNonNumDropsLowerCaseLetters()
        Dim results As String() = Nothing
        Assert.True(Threading.Tasks.Task.Run(Sub() results = {modADO.StripNonNum("555-0101 ext 12"), modADO.StripNonNum2("(555) 010-1234 x9")}).Wait(5000))
        Assert.Equal({"55010112", "55501012349"}, results)
    End Sub
End Class
