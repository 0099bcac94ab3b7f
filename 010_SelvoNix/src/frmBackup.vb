''' <summary>
''' Runs a hidden, timer-driven backup of the database on the server machine. Timer1 calls subLoad
''' once, then on each tick compares the time of day with the hour, minute and AM/PM stored in the
''' registry, and calls BackUpDB once per window, guarded by bRan. For SQL Server, BackUpDB has the
''' server write a .BAK file. For a Jet .mdb, it writes stop.txt beside the database, waits for the
''' lock file to clear, copies and compacts the file, adds primary keys and reconnects. Both paths
''' end in Compress, which packs the copy into a weekday-numbered 7z archive with 7za and passes it
''' to UploadS3, while NL logs each step and SendError reports failures.
''' </summary>
Friend Class frmBackup
    Inherits System.Windows.Forms.Form
    Dim boolPerform As Boolean
    ''' <summary>
    ''' sBUNm holds the path of the .bku copy that BackUpDB makes and later hands to Compress.
    ''' </summary>
    Private sBUNm As String, sSqlServ As String
    Dim Chk As Short
    Dim Dest As String
    ''' <summary>
    ''' iC, sTabl and sID record which primary-key step TestPriKey is running, so its error handler
    ''' can name the failing table.
    ''' </summary>
    Dim iC As Integer, iR As Integer, iR2 As Integer
    Dim sTabl As String
    Dim sID As String
    Dim bBU As Boolean, bRan As Boolean
    ''' <summary>
    ''' Starts True so the window stays hidden from the first show; only Timer2 clears it, and
    ''' cmdHide sets it again.
    ''' </summary>
    Dim keepInvisible As Boolean = True
    ''' <summary>
    ''' Makes sure subLoad runs only on the first Timer1 tick.
    ''' </summary>
    Private bLoad As Boolean
    Private bShown As Boolean
    ''' <summary>
    ''' Does the same ADO setup and startup-shortcut check as subLoad. When the machine is not
    ''' marked as the server, it warns in a message box instead of returning.
    ''' </summary>
    Private Sub frmBackup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        NL("Backup load.")
        bShown = True
        Call modADO.Main()
        If sServer <> "Server" Then
            MsgBox("This program should only be run on the server.")
        End If
        Timer1.Enabled = True
        bBU = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' server.txt marks this machine as the server even when modADO.Main has not. The check
        ' comes after the warning, so it affects only the force button and the shortcut below.
        If IO.File.Exists("c:\ACERemind\server.txt") Then sServer = "Server"

        ' The force button, which writes stop.txt, is offered only on the server or when cServer
        ' is "cs".
        If cServer = "cs" OrElse sServer = "Server" Then cmdForce.Visible = True
        Label5.Text = "From Path: " & strDBName

        Me.ShowInTaskbar = False
        ' Under a debugger the startup shortcut is never created, so test runs do not register the
        ' program to start at logon.
        If sServer = "Server" AndAlso Not System.Diagnostics.Debugger.IsAttached Then
            If Not IO.File.Exists(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), _
                                                      "SelvoNix.lnk")) Then
                CreateShortCut(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), _
                                                      "SelvoNix.lnk"), "SelvoNix")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Called once, from the first Timer1 tick. Runs CkPort, then reads the database path from the
    ''' registry. A sql.txt file in that folder switches the whole form to the SQL Server path
    ''' through bSQLSer.
    ''' </summary>
    Private Sub subLoad()
        NL("Backup sub load.")
        CkPort()
        strDBName = GetSetting("ACE Dental", "Settings", "DBName", "")
        If strDBName & "" <> "" Then
            ' sDBPath keeps the trailing backslash: "C:\Data\ace.mdb" gives "C:\Data\". Later code
            ' therefore appends names such as "stop.txt" directly.
            sDBPath = Strings.Left(strDBName, InStrRev(strDBName, "\"))
            If IO.File.Exists(sDBPath & "sql.txt") Then
                bSQLSer = True
                Dim objReader As New System.IO.StreamReader(sDBPath & "sql.txt")
                sSqlServ = objReader.ReadLine.Trim
                objReader.Close()
                ' Only a first line starting with "azure" lets subLoad go past this point. Any
                ' other sql.txt content returns before the ADO setup and shortcut handling below.
                If Not Strings.Left(sSqlServ, 5) = "azure" Then Exit Sub
            End If
        End If

        Call modADO.Main()
        ' On a machine not marked as the server, nothing below runs, including the shortcut step.
        If sServer <> "Server" Then
            Exit Sub
        End If
        Timer1.Enabled = True
        bBU = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Me.ShowInTaskbar = False
        If IO.File.Exists("c:\ACERemind\server.txt") Then sServer = "Server"

        If sServer = "Server" AndAlso Not System.Diagnostics.Debugger.IsAttached Then
            If Not IO.File.Exists(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), _
                                                      "SelvoNix.lnk")) Then
                CreateShortCut(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), _
                                                      "SelvoNix.lnk"), "SelvoNix")
            End If
        ElseIf sServer <> "Server" Then
            If IO.File.Exists(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), _
                                                  "SelvoNix.lnk")) Then _
                IO.File.Delete(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), _
                                                  "SelvoNix.lnk"))
        End If
    End Sub
    ''' <summary>
    ''' This checks acenet.exe through the COM firewall manager. If it is not allowed, the SelvoNix
    ''' rules are rebuilt. Any COM failure is swallowed, and then no rules change.
    ''' </summary>
    Private Sub CkPort()
        Try
            Dim fwProgId As Object
            fwProgId = "HnetCfg.FwMgr"

            ' The manager is created late-bound from its ProgID and then cast to the interop
            ' interface. A missing COM class therefore ends in the Catch below.
            Dim Fw As NetFwTypeLib.INetFwMgr
            'create the object
            Dim ObjectType As Type = Type.GetTypeFromProgID(fwProgId)
            Dim FirewallObject As Object = Activator.CreateInstance(ObjectType)
            Fw = DirectCast(FirewallObject, NetFwTypeLib.INetFwMgr)

            ' Both results come back by reference as variants, hence Object. The check below
            ' rebuilds the rules when the program is not allowed or is restricted.
            Dim portAllowed As Object = False
            Dim restricted As Object = True

            Fw.IsPortAllowed("C:\ACEvx\acenet.exe", NetFwTypeLib.NET_FW_IP_PROTOCOL_.NET_FW_IP_PROTOCOL_TCP, 0, vbNullString, NetFwTypeLib.NET_FW_IP_VERSION_.NET_FW_IP_VERSION_V4, portAllowed, restricted)
            If portAllowed = False OrElse restricted = True Then
                ' The delete is waited for, so it cannot remove the rules the two adds make.
                DelNetshAceBU()
                RunNetshINBU()
                RunNetshOUTBU()
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' While keepInvisible is True, every request to show the form becomes a hide. The window stays
    ''' hidden until Timer2 finds Show.txt and clears the flag.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        If keepInvisible Then
            MyBase.SetVisibleCore(False)
        Else
            MyBase.SetVisibleCore(value)
        End If
    End Sub
    ''' <summary>
    ''' Writes a Windows Script Host shortcut that starts this executable from its own folder. Any
    ''' COM or file error is swallowed, so a failed shortcut never stops loading.
    ''' </summary>
    Private Sub CreateShortCut(ByVal FileName As String, ByVal Title As String)
        Try
            Dim MyShortcut As IWshRuntimeLibrary.IWshShortcut
            Dim MyShell As New IWshRuntimeLibrary.WshShell
            With MyShell
                MyShortcut = CType(.CreateShortcut(FileName), IWshRuntimeLibrary.IWshShortcut)
            End With
            With MyShortcut
                .TargetPath = Application.ExecutablePath
                .WindowStyle = 1 'if 1 = NORMAL, 3 = MAXIMIZED, 7 = MINIMIZED
                .Description = Title
                .WorkingDirectory = Application.StartupPath
                ' ", 0" picks the first icon stored in the executable.
                .IconLocation = Application.ExecutablePath & ", 0"
                .Arguments = String.Empty
                .Save()
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deleting stop.txt on close releases waiting clients even when the form closes partway
    ''' through a backup.
    ''' </summary>
    Private Sub frmBackup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        NL("Backup close.")
        If IO.File.Exists(sDBPath & "stop.txt") Then IO.File.Delete(sDBPath & "stop.txt")
    End Sub
    ''' <summary>
    ''' Repeats the stop.txt delete. If that throws, one more try follows after 10 seconds. The
    ''' chosen backup time is then saved for the next start.
    ''' </summary>
    Private Sub frmBackup_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try
            If IO.File.Exists(sDBPath & "stop.txt") Then IO.File.Delete(sDBPath & "stop.txt")
        Catch
            If IO.File.Exists(sDBPath & "stop.txt") Then
                Call Sleep(10000)
                IO.File.Delete(sDBPath & "stop.txt")
            End If
        End Try

        ' Resets the current directory, which the drive list can move through ChDrive, before the
        ' settings are saved.
        ChDir(My.Application.Info.DirectoryPath)
        SaveSetting("ACE Dental", "Settings", "BUHour", ComboBox1.Text)
        SaveSetting("ACE Dental", "Settings", "BUMin", ComboBox2.Text)
        ' The two radio states are stored separately. Timer1_Tick reads only BUAM, so BUPM matters
        ' only to SetTime.
        SaveSetting("ACE Dental", "Settings", "BUAM", RadioButton1.Checked)
        SaveSetting("ACE Dental", "Settings", "BUPM", RadioButton2.Checked)
        Me.Dispose()
    End Sub

    Private Sub Dir1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dir1.Change
        SaveSetting("ACE Dental", "Settings", "BUPath", Dir1.Path)
    End Sub

    ''' <summary>
    ''' Moves the folder list to the chosen drive and saves it. Any error, such as from ChDrive,
    ''' lands in the handler, which shows the error text.
    ''' </summary>
    Private Sub Drive1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Drive1.SelectedIndexChanged
        On Error GoTo ErrorHandler
        ChDrive(Drive1.Drive)
        Dir1.Path = Drive1.Drive
        SaveSetting("ACE Dental", "Settings", "BUDrive", Drive1.Drive)
        Exit Sub
ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "ACE Dental 12.0 130")

    End Sub

    ''' <summary>
    ''' Runs the archive-and-upload step on the ace.bku copy left by an earlier Jet backup, without
    ''' taking a new copy.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Compress("C:\aceremind\ace.bku")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        NL("Backup OKclick.")
        BackUpDB()
    End Sub
    ''' <summary>
    ''' Re-reads the database path, so a change in the registry is used. The Jet path keeps a fixed
    ''' order: signal clients, wait for the lock file, copy, check size, compact, swap files, add
    ''' keys, reconnect, compress. Failures go to SendError and are not rethrown to the timer.
    ''' </summary>
    Private Sub BackUpDB()

        Dim ServerSize As Decimal
        NL("Backup start.")
        Try
            strDBName = GetSetting("ACE Dental", "Settings", "DBName", "")
            If strDBName & "" <> "" Then
                sDBPath = Strings.Left(strDBName, InStrRev(strDBName, "\"))
                If IO.File.Exists(sDBPath & "sql.txt") Then bSQLSer = True
            End If
            If bSQLSer Then

                NL("Start SQL BU")
                ' The old BAK is deleted first, because BACKUP DATABASE TO DISK appends to an
                ' existing file by default.
                If IO.File.Exists("C:\ACERemind\ACE.BAK") Then IO.File.Delete("C:\ACERemind\ACE.BAK")
                Using ConServer As New SqlClient.SqlConnection(SqlConn.ConnectionString)
                    NL(ConServer.DataSource)
                    ConServer.Open()
                    Dim myCommand As New SqlClient.SqlCommand("BACKUP DATABASE ACE TO DISK='C:\ACERemind\ACE.BAK'", ConServer)

                    ' Set to 300 seconds, since a backup can run well past the default 30-second
                    ' command timeout.
                    myCommand.CommandTimeout = 300
                    myCommand.ExecuteNonQuery()
                    ConServer.Close()
                    NL("Sql BAK done.")
                End Using
                NL("Start SQL Compress")
                Compress("C:\ACERemind\ACE.BAK")
                NL("Finished SQL Compress")
                ' SendError carries the success notice too, so the report channel sees both
                ' outcomes.
                SendError(strPracName & " " & iBuildNo & " - SQLCompacting success")
            Else
                Try
                    ' An empty stop.txt beside the database is the signal to clients. The 2-minute
                    ' sleep covers the one to two minutes that the force button's message allows
                    ' for clients to shut down.
                    Dim objWriter As New System.IO.StreamWriter(sDBPath & "stop.txt", True)
                    objWriter.Close()
                    Sleep(120000)
                    Label3.Visible = True
                    Label4.Visible = True
                    Application.DoEvents()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    ' Two collections around WaitForPendingFinalizers release objects still
                    ' waiting on finalizers, such as unclosed connections, before the lock check.
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                    GC.Collect()

                    Try
                        ' ServerSize stays 0 if the length cannot be read. Any copy larger than
                        ' 1,000,000 bytes then fails the size check below unless CheckBox1 is
                        ' ticked.
                        Dim FileInf As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(strDBName)
                        ServerSize = FileInf.Length
                    Catch
                    End Try
                    Dim iWait As Integer
                    ' The Jet lock file has the database's name with .ldb, replaced
                    ' case-insensitively: "C:\Data\ACE.MDB" gives "C:\Data\ACE.ldb".
                    Dest = Replace(strDBName, ".mdb", ".ldb", Compare:=CompareMethod.Text)
                    ' First pass: up to 60 one-second tries to delete the lock file. Once it is
                    ' gone, the copy starts at DBClosed.
                    For iWait = 1 To 60
                        Try
                            If System.IO.File.Exists(Dest) Then System.IO.File.Delete(Dest)
                        Catch ex As Exception
                        End Try
                        Sleep(1000)
                        If Not System.IO.File.Exists(Dest) Then GoTo DBClosed
                    Next iWait
                    bFOpen = True
                    ' Second pass, with bFOpen set: up to 59 more checks two seconds apart. On the
                    ' 60th the run is reported and abandoned, and the Finally below removes
                    ' stop.txt.
                    For iWait = 1 To 60
                        Try
                            If System.IO.File.Exists(Dest) Then System.IO.File.Delete(Dest)
                        Catch ex As Exception
                        End Try
                        If iWait = 60 Then
                            NL("Backup - error closing database.")
                            SendError(strPracName & " - There is a problem closing the database connection. 1")
                            Exit Sub
                        End If
                        If Not System.IO.File.Exists(Dest) Then Exit For
                        Sleep(2000)
                    Next iWait
DBClosed:
                    'Copy the file to a backup file, make sure an old backup has been removed.
                    Dest = Dir$(strDBName)
                    Dest = Replace(Dest, ".mdb", ".bku", Compare:=CompareMethod.Text)
                    sBUNm = "c:\ACERemind\" & Dest
                    Dim sigdir, docdir As String
                    sigdir = "c:\ACERemind\sigdoc.bku"
                    docdir = "c:\ACERemind\cnotes.bku"
                    If System.IO.File.Exists(sBUNm) Then Kill(sBUNm)
                    My.Computer.FileSystem.CopyFile(strDBName, sBUNm)

                    ' sigdoc.mdb and cnotes.mdb beside the database are copied only if present,
                    ' each replacing its previous .bku. Compress below archives only the main
                    ' copy.
                    If IO.File.Exists(sDBPath & "sigdoc.mdb") Then
                        If System.IO.File.Exists(sigdir) Then Kill(sigdir)
                        My.Computer.FileSystem.CopyFile(sDBPath & "sigdoc.mdb", sigdir)
                    End If
                    If IO.File.Exists(sDBPath & "cnotes.mdb") Then
                        If System.IO.File.Exists(docdir) Then Kill(docdir)
                        My.Computer.FileSystem.CopyFile(sDBPath & "cnotes.mdb", docdir)
                    End If
                    If Not System.IO.File.Exists(sBUNm) Then
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        NL("Backup -should but does not exist. 2")
                        SendError(strPracName & " - There was a problem with the backup. 2")
                        Exit Sub
                    Else
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        Dim FileInf As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(sBUNm)
                        Dim BackupSize As Decimal
                        BackupSize = FileInf.Length
                        ' A gap of more than 1,000,000 bytes between copy and source stops the run
                        ' before compaction. Example: a 50,000,000-byte database copied as
                        ' 48,500,000 bytes differs by 1,500,000 and is reported. Ticking CheckBox1
                        ' skips this check.
                        If Math.Abs(BackupSize - ServerSize) > 1000000 AndAlso CheckBox1.CheckState = CheckState.Unchecked Then
                            SendError(strPracName & " - There is a size discrepancy with the backup. 3")
                            Exit Sub
                        End If
                    End If
                    Sleep(10000)
                    ' A negative iDtDiff ends the run here, after the copy but before compaction,
                    ' the file swap and Compress.
                    If iDtDiff < 0 Then Exit Sub


                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


                    Dim jroEngine As New JRO.JetEngine
                    ' The default, sDataPath & "\ace.mdb", applies only when the setting is
                    ' missing.
                    strDBName = GetSetting("ACE Dental", "Settings", "DBName", sDataPath & "\ace.mdb")
                    Dest = Replace(strDBName, ".mdb", ".cpt", Compare:=CompareMethod.Text)
                    If System.IO.File.Exists(Dest) Then System.IO.File.Delete(Dest)

                    ' Compacts into a new .cpt file in Jet 4.0 format (Engine Type 5). The live
                    ' file is untouched until the renames below.
                    jroEngine.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDBName & "", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Dest & ";Jet OLEDB:Engine Type=5")

                    Dim dDate As Date
                    dDate = Today
                    Dim iDayCnt As Integer
                    ' Weekday gives 1 for Sunday through 7 for Saturday. The pre-compaction file
                    ' is kept as ace.001 to ace.007, and each is reused a week later. Example: on
                    ' a Wednesday it is ace.004.
                    iDayCnt = Weekday(dDate.Date)
                    If System.IO.File.Exists("ace.00" & iDayCnt.ToString) Then System.IO.File.Delete("ace.00" & iDayCnt.ToString)
                    Call Sleep(5000)
                    'OK now that it is compacted, change the original file name and then change the new compacted name to original name.
                    Rename(strDBName, "ace.00" & iDayCnt.ToString)
                    Rename(Dest, strDBName)
                    ' After the swap, primary keys are added, DOpen reconnects, and then the .bku
                    ' copy taken before compaction is archived.
                    TestPriKey()
                    DOpen()
                    NL("Backup compress called.")
                    Compress(sBUNm)
                    Timer1.Enabled = True
                    If IO.File.Exists(sDBPath & "stop.txt") Then IO.File.Delete(sDBPath & "stop.txt")
                Catch ex As Exception
                    SendError(strDBName & "   " & ex.ToString())
                Finally
                    ' Clients may come back however the run ended.
                    If IO.File.Exists(sDBPath & "stop.txt") Then IO.File.Delete(sDBPath & "stop.txt")
                End Try
            End If
        Catch ex As Exception
            SendError(strDBName & "   " & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Adds a primary key to each of twelve tables, each on its own connection. iC, sTabl and sID
    ''' are set first so the handler can name the failing step. The iC numbers label tables in
    ''' reports and do not follow the run order.
    ''' </summary>
    Private Sub TestPriKey()
        On Error GoTo ErrorHandler
        Using oConnect11 As New System.Data.OleDb.OleDbConnection(OleConn.ConnectionString())
            oConnect11.Open()
            iC = 1
            sTabl = "tblCLMS"
            sID = "ID"
            Dim sPri As String
            sPri = "ALTER TABLE tblCLMS ADD PRIMARY KEY (ID)"
            Dim cmd11 As New System.Data.OleDb.OleDbCommand(sPri, oConnect11)
            cmd11.ExecuteNonQuery()
            oConnect11.Close()
        End Using
        Using oConnect12 As New System.Data.OleDb.OleDbConnection(OleConn.ConnectionString())
            oConnect12.Open()
            iC = 2
            sTabl = "tblTRANS"
            sID = "ID"
            Dim sPri As String
            sPri = "ALTER TABLE tblTRANS ADD PRIMARY KEY (ID)"
            Dim cmd12 As New System.Data.OleDb.OleDbCommand(sPri, oConnect12)
            cmd12.ExecuteNonQuery()
            oConnect12.Close()
        End Using
        Using oConnect13 As New System.Data.OleDb.OleDbConnection(OleConn.ConnectionString())
            oConnect13.Open()
            iC = 10
            sTabl = "tblTempT"
            sID = "ID"
            Dim sPri As String
            sPri = "ALTER TABLE tblTempT ADD PRIMARY KEY (ID)"
            Dim cmd13 As New System.Data.OleDb.OleDbCommand(sPri, oConnect13)
            cmd13.ExecuteNonQuery()
            oConnect13.Close()
        End Using
        Using oConnect14 As New System.Data.OleDb.OleDbConnection(OleConn.ConnectionString())
            oConnect14.Open()
            iC = 11
            sTabl = "tblProc"
            sID = "ID"
            Dim sPri As String
            sPri = "ALTER TABLE tblProc ADD PRIMARY KEY (ID)"
            Dim cmd14 As New System.Data.OleDb.OleDbCommand(sPri, oConnect14)
            cmd14.ExecuteNonQuery()
            oConnect14.Close()
        End Using

        Using oConnect0 As New System.Data.OleDb.OleDbConnection(OleConn.ConnectionString())
            oConnect0.Open()
            iC = 3
            sTabl = "tblPRE"
            sID = "ID"
            Dim sPri As String
            sPri = "ALTER TABLE tblPRE ADD PRIMARY KEY (ID)"
            Dim cmd0 As New System.Data.OleDb.OleDbCommand(sPri, oConnect0)
            cmd0.ExecuteNonQuery()
            oConnect0.Close()
        End Using
        Using oConnect1 As New System.Data.OleDb.OleDbConnection(OleConn.ConnectionString())
            oConnect1.Open()
            iC = 4
            sTabl = "tblAPPT"
            sID = "ID"
            Dim sPri As String
            sPri = "ALTER TABLE tblAPPT ADD PRIMARY KEY (ID)"
            Dim cmd1 As New System.Data.OleDb.OleDbCommand(sPri, oConnect1)
            cmd1.ExecuteNonQuery()
            oConnect1.Close()
        End Using
        Using oConnect2 As New System.Data.OleDb.OleDbConnection(OleConn.ConnectionString())
            oConnect2.Open()
            iC = 5
            sTabl = "tblApptSU"
            sID = "ID"
            Dim sPri As String
            sPri = "ALTER TABLE tblApptSU ADD PRIMARY KEY (ID)"
            Dim cmd2 As New System.Data.OleDb.OleDbCommand(sPri, oConnect2)
            cmd2.ExecuteNonQuery()
            oConnect2.Close()
        End Using

        Using oConnect4 As New System.Data.OleDb.OleDbConnection(OleConn.ConnectionString())
            oConnect4.Open()
            iC = 6
            sTabl = "tblINSUR"
            sID = "ICode"
            Dim sPri As String
            sPri = "ALTER TABLE tblINSUR ADD PRIMARY KEY (ICode)"
            Dim cmd4 As New System.Data.OleDb.OleDbCommand(sPri, oConnect4)
            cmd4.ExecuteNonQuery()
            oConnect4.Close()
        End Using
        Using oConnect5 As New System.Data.OleDb.OleDbConnection(OleConn.ConnectionString())
            oConnect5.Open()
            iC = 7
            sTabl = "tblPAT"
            sID = "PPatientNo"
            Dim sPri As String
            sPri = "ALTER TABLE tblPAT ADD PRIMARY KEY (PPatientNo)"
            Dim cmd5 As New System.Data.OleDb.OleDbCommand(sPri, oConnect5)
            cmd5.ExecuteNonQuery()
            oConnect5.Close()
        End Using
        Using oConnect7 As New System.Data.OleDb.OleDbConnection(OleConn.ConnectionString())
            oConnect7.Open()
            iC = 8
            sTabl = "tblCNotes"
            sID = "cID"
            Dim sPri As String
            sPri = "ALTER TABLE tblCNotes ADD PRIMARY KEY (cID)"
            Dim cmd7 As New System.Data.OleDb.OleDbCommand(sPri, oConnect7)
            cmd7.ExecuteNonQuery()
            oConnect7.Close()
        End Using
        Using oConnect8 As New System.Data.OleDb.OleDbConnection(OleConn.ConnectionString())
            oConnect8.Open()
            iC = 9
            sTabl = "tblButtonsR"
            sID = "brID"
            Dim sPri As String
            sPri = "ALTER TABLE tblButtonsR ADD PRIMARY KEY (brID)"
            Dim cmd8 As New System.Data.OleDb.OleDbCommand(sPri, oConnect8)
            cmd8.ExecuteNonQuery()
            oConnect8.Close()
        End Using
        Using oConnect9 As New System.Data.OleDb.OleDbConnection(OleConn.ConnectionString())
            oConnect9.Open()
            iC = 12
            sTabl = "tblRx2"
            sID = "rID"
            Dim sPri As String
            sPri = "ALTER TABLE tblRx2 ADD PRIMARY KEY (rID)"
            Dim cmd9 As New System.Data.OleDb.OleDbCommand(sPri, oConnect9)
            cmd9.ExecuteNonQuery()
            oConnect9.Close()
        End Using
        Exit Sub
ErrorHandler:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' An error whose text contains "already" means the key exists. Resume Next continues after
        ' the failed statement, so that connection is closed and the next table runs.
        If InStr(Err.Description, "already") Then Resume Next
        ' Other errors are reported with the step number and table. stop.txt is then removed so
        ' clients are not left waiting, and the remaining tables are skipped.
        If iC Then
            NL("Backup Primary key problem. 4 iC = " & iC & ", tbl = " & sTabl)
            SendError(strPracName & " - Primary key problem. 4 iC = " & iC & ", tbl = " & sTabl)
            Timer1.Enabled = True
        Else
            NL("Backup error other than primary key. " & Err.Description)
            SendError(strPracName & " - There is a problem with your backup. 5 " & Err.Description)
            Timer1.Enabled = True
        End If
        If IO.File.Exists(sDBPath & "stop.txt") Then Kill(sDBPath & "stop.txt")
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Waits 5 seconds after the file swap, then reruns modADO.Main. Errors are ignored.
    ''' </summary>
    Private Sub DOpen()
        On Error Resume Next
        Application.DoEvents()
        Sleep(5000)
        Call modADO.Main()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.CheckState = CheckState.Checked Then
            MsgBox("You should only check this when instructed to do so by ACE.")
        End If
    End Sub

    Private Sub CheckBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox1.MouseUp
        ' Dividing ModifierKeys by &H10000 leaves the modifier bits: Shift 1, Control 2, Alt 4.
        ' Only Alt alone gives 4; Alt with Shift gives 5. So an Alt-click reveals CheckBox2.
        Dim Shift As Short = CShort((System.Windows.Forms.Control.ModifierKeys \ &H10000))
        If Shift = 4 Then
            CheckBox2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the same stop.txt that BackUpDB uses, without starting a backup. The file stays until
    ''' the form closes or a Jet backup ends.
    ''' </summary>
    Private Sub cmdForce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForce.Click
        On Error Resume Next
        Dim objWriter As New System.IO.StreamWriter(sDBPath & "stop.txt", True)
        objWriter.Close()
        MsgBox("This may take one to two minutes to shutdown all clients.")
    End Sub
    ''' <summary>
    ''' Lets the user pick another .mdb. The path is kept in memory and in Label5 only, not saved to
    ''' the registry, and BackUpDB reads the registry again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        bMDIClose = True
        bFOpen = True

        With dlgCommonDialogOpen
            .InitialDirectory = sDBPath

            .Title = "Open"
            .Filter = "Database Files (*.mdb)|*.mdb|All Files (*.*)|*.*"
            .ShowDialog()
            If Len(.FileName) = 0 Then Exit Sub
            strDBName = .FileName
        End With
        sDBPath = Strings.Left(strDBName, InStrRev(strDBName, "\"))
        ' sDBFile is the name without its folder or four-character extension. In "C:\Data\ace.mdb"
        ' the last backslash is at 8 and the length is 15, so Mid takes 15-8-4 = 3 characters from
        ' 9, giving "ace".
        sDBFile = Mid(strDBName, InStrRev(strDBName, "\") + 1, Len(strDBName) - InStrRev(strDBName, "\") - 4)
        Call Main()
        Label5.Text = "From Path: " & strDBName
    End Sub

    ''' <summary>
    ''' Forms timer ticks run on the UI thread, so while BackUpDB runs, often for minutes, no other
    ''' tick starts.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            If Not bLoad Then
                NL("Timer start subLoad.")
                bLoad = True
                subLoad()
            End If
            Dim bAM As Boolean
            ' The settings are read on every tick, so a time saved through cmdSave takes effect on
            ' the next tick. AM/PM comes from BUAM alone.
            bAM = CBool(GetSetting("ACE Dental", "Settings", "BUAM", "True"))
            Dim sAMPM As String
            If bAM Then sAMPM = "AM" Else sAMPM = "PM"
            Dim sBUHour As String
            Dim sBUMin As String
            sBUHour = GetSetting("ACE Dental", "Settings", "BUHour", "12")
            sBUMin = GetSetting("ACE Dental", "Settings", "BUMin", "05")
            Dim DtCheck As String
            ' Example: hour "9", minute "30" and BUAM False build "9:30:00 PM".
            DtCheck = sBUHour & ":" & sBUMin & ":00 " & sAMPM
            Dim DtBUTime As Date
            DtBUTime = CDate(DtCheck)
            ' Timer1 ticks every 240000 ms (4 minutes), so this 4-minute window catches roughly
            ' one tick; bRan stops a second run if two ticks land inside it. Example: 12:05 AM
            ' runs on a tick between 00:05:00 and 00:08:59. A time of day before the set time
            ' counts as the next day, so a window may run past midnight: 11:58 PM runs on a tick
            ' between 23:58:00 and 00:01:59.
            Dim dtNow As Date = If(TimeOfDay < DtBUTime, DateAdd(DateInterval.Day, 1, TimeOfDay), TimeOfDay)
            If dtNow >= DtBUTime AndAlso dtNow < DateAdd(DateInterval.Minute, 4, DtBUTime) AndAlso Not bRan Then
                NL("Timer start Backup.")
                BackUpDB()
                bRan = True
                ' After each run, GetSQLSetup fetches the installer file if it is not yet in
                ' C:\ACERemind.
                GetSQLSetup()
            End If
            ' bRan is cleared 25 to 29 minutes after the set time, which allows the next day's
            ' run. Example: 12:05 AM clears between 00:30 and 00:33:59, 11:50 PM between 00:15
            ' and 00:18:59.
            dtNow = If(TimeOfDay < DtBUTime, DateAdd(DateInterval.Day, 1, TimeOfDay), TimeOfDay)
            If dtNow >= DateAdd(DateInterval.Minute, 25, DtBUTime) AndAlso dtNow < DateAdd(DateInterval.Minute, 29, DtBUTime) Then
                bRan = False
                NL("Timer finished Backup.")
            End If
        Catch ex As Exception
            NL(strPracName & ex.ToString())
            SendError(strPracName & ex.ToString())
        End Try

    End Sub
    ''' <summary>
    ''' Takes a Program Files (x86) folder as a sign of 64-bit Windows when choosing the installer
    ''' name. It asks DownloadS3sql for the file only when it is absent.
    ''' </summary>
    Private Sub GetSQLSetup()
        Dim sFlNm As String
        If IO.Directory.Exists("C:\Program Files (x86)") Then
            sFlNm = "SQLEXPRWT_x64_ENU.exe"
        Else
            sFlNm = "SQLEXPRWT_x86_ENU.exe"
        End If
        If Not IO.File.Exists("C:\ACERemind\" & sFlNm) Then
            DownloadS3sql(sFlNm)
        End If
    End Sub
    ''' <summary>
    ''' Loads the stored backup time into the controls; called from Shown before its direct tick.
    ''' </summary>
    Private Sub SetTime()
        ComboBox1.Text = GetSetting("ACE Dental", "Settings", "BUHour", "12")
        ComboBox2.Text = GetSetting("ACE Dental", "Settings", "BUMin", "00")
        RadioButton1.Checked = CBool(GetSetting("ACE Dental", "Settings", "BUAM", "True"))
        RadioButton2.Checked = CBool(GetSetting("ACE Dental", "Settings", "BUPM", "False"))
    End Sub
    ''' <summary>
    ''' Calls the tick handler directly, so the first time check and subLoad happen without waiting
    ''' a full timer interval.
    ''' </summary>
    Private Sub frmBackup_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        SetTime()
        Timer1_Tick(Timer1, System.EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Packs sDestFile into a 7z archive named by weekday: zsql2.00N for SQL backups or zarc2.00N
    ''' for Jet, so seven archives rotate. On a Wednesday the Jet archive is zarc2.004. The name
    ''' goes to UploadS3 without its folder, and errors are reported, not thrown.
    ''' </summary>
    Private Sub Compress(sDestFile As String)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim pProcess As Process
        Dim psi As ProcessStartInfo
        Dim sZipName As String
        Try
            Dim dDate As Date
            dDate = Today
            Dim iWkCnt As Integer
            iWkCnt = Weekday(dDate.Date)
            If bSQLSer Then
                ' The name ends in a space, which Trim removes when it is placed in the 7za
                ' arguments.
                sZipName = "c:\ACERemind\zsql2.00" & iWkCnt.ToString & " "
            Else
                sZipName = "c:\ACERemind\zarc2.00" & iWkCnt.ToString & " "
            End If
            If IO.File.Exists(sZipName) Then IO.File.Delete(sZipName)
            Sleep(2000)
            NL("Start compress")
            Application.DoEvents()

            psi = New ProcessStartInfo()

            With psi
                .UseShellExecute = True
                .FileName = "7za"
                ' Both paths are quoted: Mono splits the arguments as a shell does, where an
                ' unquoted backslash escapes the next character. -mhe also encrypts the
                ' archive headers.
                .Arguments = "a" & " " & "-t7z" & " -p9999" & " -mhe """ & Trim(sZipName) & """ """ & sDestFile & """"
                .WorkingDirectory = Application.StartupPath()
                .WindowStyle = ProcessWindowStyle.Hidden
            End With
            pProcess = New Process()
            pProcess.StartInfo = psi
            pProcess.Start()
            ' Waits at most 600,000 ms (10 minutes). The upload is requested after that even if
            ' 7za is still running.
            pProcess.WaitForExit(600000)
            Sleep(2000)
            NL("Compressed. " & Month(Today) & DateAndTime.Day(Today) & Year(Today) & " " & Now.TimeOfDay.ToString)
            Label8.Text = "Compressed. " & Month(Today) & DateAndTime.Day(Today) & Year(Today) & " " & Now.TimeOfDay.ToString
            NL("Send to UploadS3.")
            If bSQLSer Then
                UploadS3("zsql2.00" & iWkCnt.ToString)
            Else
                UploadS3("zarc2.00" & iWkCnt.ToString)
            End If

            Sleep(3000)
        Catch ex As Exception
            SendError(ex.ToString())
        End Try
    End Sub


    ''' <summary>
    ''' Appends a timestamped line to a log file named from today's month, day and year with no
    ''' separators. Every error is swallowed, so logging never interrupts the caller.
    ''' </summary>
    Private Sub NL(s As String)
        Try
            If Not IO.Directory.Exists("c:\ACERemind\Log") Then
                IO.Directory.CreateDirectory("c:\ACERemind\Log")
            End If
            Dim f As String
            f = "c:\ACERemind\Log\" & Month(Today) & DateAndTime.Day(Today) & Year(Today) & "_Log.txt"
            Dim w As New System.IO.StreamWriter(f, True)
            w.WriteLine(Now.TimeOfDay.ToString & " " & s)
            w.Close()
            w.Dispose()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Checks for Show.txt once, then stops either way. If the file exists, clearing keepInvisible
    ''' lets SetVisibleCore show the form.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If IO.File.Exists("C:\ACERemind\Show.txt") Then
            keepInvisible = False
            Me.Visible = True
            Timer2.Stop()
        Else
            Timer2.Stop()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Saves the same four settings that FormClosed saves. Timer1_Tick reads them on its next tick.
    ''' </summary>
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        SaveSetting("ACE Dental", "Settings", "BUHour", ComboBox1.Text)
        SaveSetting("ACE Dental", "Settings", "BUMin", ComboBox2.Text)
        SaveSetting("ACE Dental", "Settings", "BUAM", RadioButton1.Checked)
        SaveSetting("ACE Dental", "Settings", "BUPM", RadioButton2.Checked)
    End Sub

    ''' <summary>
    ''' Hides the form only when Show.txt exists. Deleting the file means a later check finds
    ''' nothing to show.
    ''' </summary>
    Private Sub cmdHide_Click(sender As System.Object, e As System.EventArgs) Handles cmdHide.Click
        If IO.File.Exists("C:\ACERemind\Show.txt") Then
            IO.File.Delete("C:\ACERemind\Show.txt")
            keepInvisible = True
            Me.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Deletes every firewall rule whose program is the executable path, whatever its name.
    ''' </summary>
    Private Sub DelNetshAceBU()
        Dim p As System.Diagnostics.Process = Nothing
        Dim psi As New System.Diagnostics.ProcessStartInfo
        psi.FileName = "cmd.exe"
        ' With UseShellExecute, "runas" asks for elevation. /c closes each hidden cmd window after
        ' netsh.
        psi.Verb = "runas"
        psi.Arguments = "/c netsh advfirewall firewall delete rule name=all program=""C:\ACEvx\SelvoNix.exe"""
        psi.WindowStyle = ProcessWindowStyle.Hidden
        psi.CreateNoWindow = True
        psi.UseShellExecute = True
        Try
            p = System.Diagnostics.Process.Start(psi)
            If p IsNot Nothing Then p.WaitForExit()
        Catch ex As Exception
        Finally
            If p IsNot Nothing Then
                p.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Adds an inbound allow rule and returns without waiting. RunNetshOUTBU adds the outbound rule
    ''' under the same name.
    ''' </summary>
    Private Sub RunNetshINBU()
        Dim p As System.Diagnostics.Process = Nothing

        Dim psi As New System.Diagnostics.ProcessStartInfo
        psi.FileName = "cmd.exe"
        psi.Verb = "runas"
        psi.Arguments = "/c netsh advfirewall firewall add rule name=""SelvoNix"" dir=in action=allow program=""C:\ACEvx\SelvoNix.exe"" enable=yes"""
        psi.WindowStyle = ProcessWindowStyle.Hidden
        psi.CreateNoWindow = True
        psi.UseShellExecute = True
        Try
            p = System.Diagnostics.Process.Start(psi)
        Catch ex As Exception
        Finally
            If p IsNot Nothing Then
                p.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Outbound counterpart of RunNetshINBU, also started elevated and not waited for. A failed
    ''' start, such as a declined elevation prompt, is swallowed.
    ''' </summary>
    Private Sub RunNetshOUTBU()
        Dim p As System.Diagnostics.Process = Nothing

        Dim psi As New System.Diagnostics.ProcessStartInfo
        psi.FileName = "cmd.exe"
        psi.Verb = "runas"
        psi.Arguments = "/c netsh advfirewall firewall add rule name=""SelvoNix"" dir=out action=allow program=""C:\ACEvx\SelvoNix.exe"" enable=yes"""
        psi.WindowStyle = ProcessWindowStyle.Hidden
        psi.CreateNoWindow = True
        psi.UseShellExecute = True
        Try
            p = System.Diagnostics.Process.Start(psi)
        Catch ex As Exception
        Finally
            If p IsNot Nothing Then
                p.Dispose()
            End If
        End Try
    End Sub
End Class
