' Holds the application's shared state and database plumbing: public fields, Win32 declarations
' and helper routines in one module. ConnectString reads the saved database path, derives sDBPath,
' sDBDrive and sDBFile from it, and chooses between Jet files and a SQL Server named in sql.txt.
' DataOpen calls ConnectString, and Main then loads the first preference row into the practice
' name, address and option fields, so those fields hold meaningful values only after Main has run.
' The other helpers convert between database fields and strings, load and save combo box lists as
' text files, tidy typed text, and query the screen, network drives and network interfaces.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module modADO

    ''' <summary>
    ''' Shared Jet connection. ConnectString or DataOpen sets its ConnectionString, and the routines
    ''' here copy that string into short-lived connections rather than opening this object. In SQL
    ''' Server mode ConnectString clears it.
    ''' </summary>
    Friend WithEvents OleConn As New OleDbConnection
    ''' <summary>
    ''' Holds the SQL Server connection string built from the server named in sql.txt. Main copies
    ''' that string into its own SqlConnection when bSQLSer is set.
    ''' </summary>
    Friend WithEvents SqlConn As New SqlConnection

    ''' <summary>
    ''' Points at sigdoc.mdb in the database folder when that file exists, otherwise at the main
    ''' database. Only the Jet path of ConnectString sets it.
    ''' </summary>
    Friend WithEvents SigConn As New OleDbConnection
    Friend WithEvents NProcConn As New OleDbConnection
    ''' <summary>
    ''' Points at cnotes.mdb in the database folder when that file exists, otherwise at the main
    ''' database. Only the Jet path of ConnectString sets it.
    ''' </summary>
    Friend WithEvents CnConn As New OleDbConnection
    Public strIString As String
    Public strI2String As String
    Public ChartYes As String
    Public RestoreYes As String
    Public PCodeX As String
    Public TID As Integer
    Public TP As Integer
    Public LP As Integer
    Public HP As Integer
    Public WP As Integer
    Public bMaximize As Boolean
    ''' <summary>
    ''' Main sets this to 0 unless bAceRem is already True when it runs.
    ''' </summary>
    Public PPatNum As Integer
    Public AcctNum As Integer
    Public AP As Boolean
    Public boolIns2 As Boolean
    Public boolIns2Y As Boolean
    Public boolIns1 As Boolean
    Public boolPlan As Boolean
    Public bXChg As Boolean
    Public PR1Date As Date
    Public PR2Date As Date
    Public LTitle As String
    Public dtAppt As Date
    Public bTPCO As Boolean
    Public booAskProvSt As Boolean
    Public booAskEverySt As Boolean
    Public bAskProvClmSt As Boolean
    Public bAskProvARSt As Boolean
    Public bAskProvStmtSt As Boolean
    Public bAskProvPCSt As Boolean
    Public intIndex As Short
    ''' <summary>
    ''' Main fills these practice details from the first tblPref row. The fields with B in their
    ''' names hold the part after a "/" in the stored value, or the same value when there is no
    ''' slash.
    ''' </summary>
    Public strPracName As String
    Public strPrac2Name As String
    Public strPracAddr As String
    Public strPracCity As String
    Public strPracST As String
    Public strPracZip As String
    Public strPracBAddr As String
    Public strPracBCity As String
    Public strPracBST As String
    Public strPracBZip As String
    Public strPracBPhn As String
    Public strPracPhn As String
    Public strPracTID As String
    Public strPracLic As String
    Public strPracID As String
    Public strtRptDate As Date
    Public endRptDate As Date
    Public strPracFullAddr As String
    Public strStmtFullAddr As String
    Public dtaStmtDate As Date
    Public dtaPayBy As Date
    Public intAct As Integer
    Public intsort As Integer
    Public strFTxt As String
    ''' <summary>
    ''' Full path of the main database. ConnectString sets it from the saved setting and DBOpen from
    ''' the file dialog, while ConnectString2 and ConnectString3 overwrite it with their own file,
    ''' so read it again after calling any of them.
    ''' </summary>
    Public strDBName As String
    Public strMsg0 As String
    Public strMsg1 As String
    Public strMsg2 As String
    Public strMsg3 As String
    Public strMsg4 As String
    Public strMsg5 As String
    ''' <summary>
    ''' CboAdd offers to add typed text only while this is True, and clears it once it finds the
    ''' text is new.
    ''' </summary>
    Public bCboChg As Boolean
    Public iLap As Integer
    Public iTap As Integer
    Public addICode As String
    Public LstFrm As Form
    Public bPre As Boolean
    Public RSlip1 As String
    Public RSlip2 As String
    Public bDemo As Boolean
    Public bTrial As Boolean
    Public bVer6 As Boolean
    Public ClmOnly As Boolean
    Public bAceRem As Boolean
    Public bOnline As Boolean
    Public bMovie As Boolean
    Public bApptPat As Boolean
    Public bKey As Boolean
    Public bFirst As Boolean
    Public sAcctAddr As String
    Public PatName As String
    Public bClm As Boolean
    Public sTPlan As String
    Public sNewPatF As String
    Public sNewPatL As String
    Public sNewPatP As String
    Public sNewPatE As String
    Public sNewPatT As String
    Public sNewPatD As String
    Public sNewPatH As String
    Public bSecClm As Boolean
    Public bLWList As Boolean
    Public bLWAcct As Boolean
    Public strSQLQuery As String
    Public strLWQuery As String
    Public bUpdPat As Boolean
    Public sMo As String
    Public sDefPMax As Decimal
    Public sDefPDed As Decimal
    Public sDefADed As Decimal
    Public sDefPrev As Short
    Public sDefBasic As Short
    Public sDefCast As Short
    Public sDefPros As Short
    Public sDefOrtho As Short
    Public sDefPerio As Short
    Public sDefXray As Short
    Public sDefEndo As Short
    Public sDefOther As Short
    Public bApptCol As Boolean
    Public bDefCol As Boolean
    Public bgnBal As Decimal
    Public StmtMsg As String
    Public ClmFldr As String
    Public bLoadDemo As Boolean
    Public ClmProv As String
    Public bCreClm As Boolean
    ''' <summary>
    ''' IsSmallFont sets both to 96 divided by the screen's horizontal logical pixels per inch.
    ''' </summary>
    Public sFont As Single
    Public sTab As Single
    Private fso As Object
    Private fsf As Object
    Dim dtDM As Date
    ''' <summary>
    ''' Main formats this value into sVerDate.
    ''' </summary>
    Public dtDH As Date
    ''' <summary>
    ''' Derived from strDBName. sDBPath is the folder with its trailing backslash, sDBDrive is the
    ''' text up to the first backslash, and sDBFile is the file name without its last four
    ''' characters.
    ''' </summary>
    Public sDBPath As String
    Public sDBDrive As String
    Public sDBFile As String
    Public iClose As Short
    Public bSFind As Boolean
    ''' <summary>
    ''' An upper bound of 3 gives four entries, indexed 0 to 3.
    ''' </summary>
    Public sPD(3) As String
    Public sBld(3) As String
    Public sSup(3) As String
    Public sPlq(3) As String
    Public sGM(3) As String
    Public sCAL(3) As String
    Public sMGJ(3) As String
    Public sFG(3) As String
    Public sMob(3) As String
    Public sMissTth As String
    Public sMissI As String
    Public bStmtPrt As Boolean
    ''' <summary>
    ''' Main reads this from the saved Shade setting, which defaults to "1".
    ''' </summary>
    Public bShade As Boolean

    Public bDelTran As Boolean
    Public bChgFee As Boolean
    Private pStop As Integer
    Public bLog As Boolean
    Public sClmNm As String
    ''' <summary>
    ''' Holds "Server" when the database drive is local or server.txt exists. Holds "Client" when
    ''' IsNetworkDrive reports a network drive.
    ''' </summary>
    Public sServer As String
    Public cServer As String
    Public InacCt As Integer
    ''' <summary>
    ''' Main parses this from tblPref Text3 and stores in iDtDiff the number of days from today to
    ''' it; the count is negative once the date has passed.
    ''' </summary>
    Public dtMaintExp As Date
    Public iDtDiff As Integer
    Public RSDate As Date
    Public strTSO As String
    Public bDaySht As Boolean
    Public bWhatsNew As Boolean
    ''' <summary>
    ''' Counts DBOpen calls. From the sixth call on, DBOpen no longer shows its dialog.
    ''' </summary>
    Private iStart As Short
    Public bAutoRefresh As Boolean
    ''' <summary>
    ''' An upper bound of 23 gives 24 flags, indexed 0 to 23.
    ''' </summary>
    Public bPerm(23) As Boolean
    Public ptList As Boolean
    Public bIStmt As Boolean
    Public bPPlnColl As Boolean
    Public lFntNum As String
    Public sPtLast As String
    Public sPtFirst As String
    Public bPatPlanCol As Boolean
    Public bIRecalc As Boolean
    Public lPtCount As Integer
    Public bStayOpen As Boolean
    Private sOpnStr As String
    Public bPerio As Boolean
    Public iPerio As Short
    Public bADA2 As Boolean
    Public lPtCt As Integer

    ''' <summary>
    ''' An upper bound of 31 gives 32 flags, indexed 0 to 31.
    ''' </summary>
    Public bTth(31) As Boolean
    Public bRestSurf As Boolean

    Public sSurf As String
    Public iQuickRow As Integer
    Public bQuick As Boolean
    Public bExplo As Boolean
    Public bQuick2 As Boolean
    Public sCodeRng As String
    Public sMulti As String
    Public lngClmID As Integer
    Public sSigDoc As String
    Public sUser As String
    ''' <summary>
    ''' The line that UserLog appends to the daily log file.
    ''' </summary>
    Public sUserLog As String
    Public bMainOpen As Boolean
    Public bSurfQuad As Boolean
    Public bCNoteSC As Boolean
    Public bCNoteSC2 As Boolean
    Public bCNoteSC3 As Boolean
    Public bLabSC As Boolean
    Public sSFirst As String
    Public sSLast As String
    Public intWin As Short

    Public bPlanAgree As Boolean
    Public strTroPass As String
    Public strEmailQry As String
    Public strEmailLbl As String
    Public bEmailAppt As Boolean
    Public bEmailStmt As Boolean
    Public sMoviePath As String
    Public boolMA As Boolean
    Public bTCClk As Boolean
    Public arSQL As String
    Public bBrokenH As Boolean
    Public sTheme As String
    Public bAlm As Boolean
    Public iAlmRow As Integer
    ''' <summary>
    ''' Main sets this to 204 on every run.
    ''' </summary>
    Public iBuildNo As Integer
    Public bIPymt As Boolean
    ''' <summary>
    ''' GetMACAddress sets this to the physical address of the last network interface that reports a
    ''' non-empty one.
    ''' </summary>
    Private sMac As String
    Public bNoClose As Boolean

    Public bNewPat As Boolean
    Public bCOAskRe As Boolean
    Public bTxt7 As Boolean
    Public iTRowG As Integer
    Public iTRow3 As Integer
    Public iTRow As Integer
    Public sError As String
    Public sCatchErr As String

    Public bFOpen As Boolean
    Public bNewPtx As Boolean
    Public iLUMin As Integer
    ''' <summary>
    ''' ConnectString sets this to the public users folder and uses it for the default database
    ''' path.
    ''' </summary>
    Public sDataPath As String
    ''' <summary>
    ''' Main builds this from dtDH in the form "(MM/DD/YY)".
    ''' </summary>
    Public sVerDate As String
    Public sPracNPI As String
    Public sPreMemo As String
    Public sEStmt As String
    Public sAGE As String
    Public sEmail As String
    Public LeReminder As Long
    Public LeBackup As Long
    Public sEstmtUPW As String
    Public sMedNote As String
    Public iApptId As Integer
    Public sLstAppt As String

    Dim daPref As OleDbDataAdapter
    Dim dsPref As DataSet
    ''' <summary>
    ''' The preference row that Main reads every practice setting from.
    ''' </summary>
    Dim drPref As DataRow
    Dim bDBMods As Boolean

    ''' <summary>
    ''' Win32 window lookups. GetWindow with GW_HWNDPREV returns the window just before a given
    ''' handle in z-order.
    ''' </summary>
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Public Declare Function GetWindow Lib "user32" (ByVal hwnd As Integer, ByVal wCmd As Integer) As Integer

    ''' <summary>
    ''' OpenIcon restores a minimized window, and SetForegroundWindow brings the window to the front
    ''' and activates it.
    ''' </summary>
    Public Declare Function OpenIcon Lib "user32" (ByVal hwnd As Integer) As Integer
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As Integer) As Integer

    ''' <summary>
    ''' GetComputerName uses this. The ANSI entry point writes the machine name into lpBuffer and
    ''' its length into nSize.
    ''' </summary>
    Private Declare Function ComputerName Lib "kernel32.dll" Alias "GetComputerNameA" (ByVal lpBuffer As String,
                                                       ByRef nSize As Integer) As Integer
    ''' <summary>
    ''' GetUNCPath2 uses this to turn a mapped drive name such as "Z:" into its remote network path.
    ''' </summary>
    Public Declare Function WNetGetConnection Lib "mpr.dll" Alias "WNetGetConnectionA" (ByVal lpszLocalName As String, _
                                                            ByVal lpszRemoteName As String, ByRef cbRemoteName As Integer) As Integer
    Public Declare Function GetLogicalDriveStrings Lib "KERNEL32" Alias "GetLogicalDriveStringsA" (ByVal nBufferLength As Integer, _
                              ByVal lpBuffer As String) As Integer

    Public Declare Function GetDriveType Lib "KERNEL32" Alias "GetDriveTypeA" (ByVal nDrive As String) As Integer
    Public Declare Sub Sleep Lib "KERNEL32" (ByVal dwMilliseconds As Integer)
    ''' <summary>
    ''' Fills a TEXTMETRIC with the metrics of the font currently selected into hdc.
    ''' </summary>
    Public Declare Function GetTextMetrics Lib "gdi32" Alias "GetTextMetricsA" (ByVal hdc As Integer, ByRef lpMetrics As TEXTMETRIC) As Integer
    Public Declare Function GetDesktopWindow Lib "user32" Alias "GetDesktopWindow" () As Integer
    Public Declare Function GetWindowDC Lib "user32" (ByVal hwnd As Integer) As Integer
    Public Declare Function ReleaseDC Lib "user32" (ByVal hwnd As Integer, ByVal hdc As Integer) As Integer

    ''' <summary>
    ''' Receives what GetTextMetrics reports. The one-element Char arrays stand for the
    ''' single-character fields of the native structure.
    ''' </summary>
    Public Structure TEXTMETRIC
        Dim tmHeight As Short
        Dim tmAscent As Short
        Dim tmDescent As Short
        Dim tmInternalLeading As Short
        Dim tmExternalLeading As Short
        Dim tmAveCharWidth As Short
        Dim tmMaxCharWidth As Short
        Dim tmWeight As Short
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=1)> <VBFixedString(1)> Dim tmItalic() As Char
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=1)> <VBFixedString(1)> Dim tmUnderlined() As Char
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=1)> <VBFixedString(1)> Dim tmStruckOut() As Char
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=1)> <VBFixedString(1)> Dim tmFirstChar() As Char
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=1)> <VBFixedString(1)> Dim tmLastChar() As Char
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=1)> <VBFixedString(1)> Dim tmDefaultChar() As Char
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=1)> <VBFixedString(1)> Dim tmBreakChar() As Char
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=1)> <VBFixedString(1)> Dim tmPitchAndFamily() As Char
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=1)> <VBFixedString(1)> Dim tmCharSet() As Char
        Dim tmOverhang As Short
        Dim tmDigitizedAspectX As Short
        Dim tmDigitizedAspectY As Short
    End Structure

    ''' <summary>
    ''' Mapping mode for SetMapMode in which one logical unit equals one device pixel.
    ''' </summary>
    Public Const MM_TEXT As Short = 1
    ' Miscellaneous Constants
    Private Const KEY_WRITE As Integer = &H20006
    ' Datatypes
    Private Const REG_SZ As Short = 1 ' Unicode nul terminated string
    Private Const REG_BINARY As Short = 3 ' Free form binary
    Private Const REG_DWORD As Short = 4 ' 32-bit number
    Public Declare Function SetMapMode Lib "gdi32" (ByVal hdc As Integer, ByVal nMapMode As Integer) As Integer

    'api declares
    Private Declare Function RegOpenKeyEx Lib "advapi32.dll" Alias "RegOpenKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
    Private Declare Function RegCloseKey Lib "advapi32.dll" (ByVal hKey As Integer) As Integer

    Private Declare Function LoadLibraryA Lib "KERNEL32" (ByVal lLibFileName As String) As Integer
    Private Declare Function WaitForSingleObject Lib "KERNEL32" (ByVal hHandle As Integer, ByVal lMilliseconds As Integer) As Integer
    Private Declare Function GetProcAddress Lib "KERNEL32" (ByVal hModule As Integer, ByVal lProcName As String) As Integer
    Private Declare Function FreeLibrary Lib "KERNEL32" (ByVal hLibModule As Integer) As Integer
    Private Declare Function CloseHandle Lib "KERNEL32" (ByVal hObject As Integer) As Integer
    Private Declare Function GetExitCodeThread Lib "KERNEL32" (ByVal hThread As Integer, ByRef lExitCode As Integer) As Integer
    Private Declare Sub ExitThread Lib "KERNEL32" (ByVal lExitCode As Integer)
    Private Declare Function GetDeviceCaps Lib "gdi32" (ByVal hdc As Integer, ByVal nIndex As Integer) As Integer
    Private Declare Function GetDC Lib "user32" (ByVal hwnd As Integer) As Integer
    Private iLng As Short

    Public Declare Function sndPlaySound Lib "winmm.dll" Alias "sndPlaySoundA" (ByVal FileName As String, ByVal Flags As Integer) As Integer

    ''' <summary>
    ''' Buffer for GlobalMemoryStatus. The API expects dwLength to be set to the structure size
    ''' before the call.
    ''' </summary>
    Private Structure MEMORYSTATUS
        Dim dwLength As Integer
        Dim dwMemoryLoad As Integer
        Dim dwTotalPhys As Integer
        Dim dwAvailPhys As Integer
        Dim dwTotalPageFile As Integer
        Dim dwAvailPageFile As Integer
        Dim dwTotalVirtual As Integer
        Dim dwAvailVirtual As Integer
    End Structure

    Private Declare Sub GlobalMemoryStatus Lib "KERNEL32" (ByRef lpBuffer As MEMORYSTATUS)
    ''' <summary>
    ''' Auto selects the character set at run time. App_Path passes a StringBuilder whose capacity
    ''' gives the buffer size in characters.
    ''' </summary>
    Public Declare Auto Function GetShortPathName Lib "kernel32" (ByVal lpszLongPath As String, ByVal lpszShortPath As StringBuilder, ByVal cchBuffer As Integer) As Integer
    Public iMemory As Integer
    Public bStopTip As Boolean
    Public seRem As String

    Public bMDIClose As Boolean

    Public bOI As Boolean

    Public bImmed As Boolean
    Public bOLap As Boolean
    Public ScanYes As String
    Public sIOC As String
    Public bPDF As Boolean
    Public bWin8No As Boolean
    Private lDBName As String
    Public bNickTitl As Boolean
    Public bARemDirty As Boolean
    Public bPtPic As Boolean
    Public sCul As String
    Public PPPtRS As Integer
    Public iLastPN As Integer
    Public bProcSearch As Boolean

    Public bInsList As Boolean
    Public Const WM_USER As Integer = 1024
    ''' <summary>
    ''' Combo box message number WM_USER + 15, which is 1039, used to open or close the drop-down
    ''' list.
    ''' </summary>
    Public Const CB_SHOWDROPDOWN As Decimal = WM_USER + 15
    ''' <summary>
    ''' True when sql.txt exists in the database folder. Main and DataOpen use it to choose SqlConn
    ''' over OleConn.
    ''' </summary>
    Public bSQLSer As Boolean

    ''' <summary>
    ''' Index for GetWindow that selects the previous window in z-order.
    ''' </summary>
    Public Const GW_HWNDPREV As Short = 3

    Private Const HORZRES As Short = 8
    Private Const VERTRES As Short = 10
    Private Const TWIPSPERINCH As Short = 1440
    ''' <summary>
    ''' GetDeviceCaps indexes used by usbGetFormSize. 88 and 90 return the logical pixels per inch
    ''' across and down, and 8 and 10 return the screen size in pixels.
    ''' </summary>
    Private Const LOGPIXELSX As Short = 88
    Private Const LOGPIXELSY As Short = 90

    ''' <summary>
    ''' Tells CkDBNull which empty value to substitute for DBNull.
    ''' </summary>
    Public Enum enumObjectType
        StrType
        IntType
        DblType
    End Enum

    ''' <summary>
    ''' Converts a field value to T and returns the default of T (Nothing, 0 or False) for Nothing
    ''' or DBNull. Any other value goes through CType, so text that cannot convert to T throws to
    ''' the caller.
    ''' </summary>
    Public Function GetValue(Of T)(ByVal value As Object) As T
        If (value Is Nothing OrElse value Is DBNull.Value) Then
            Return Nothing
        End If
        Return CType(value, T)
    End Function

    ''' <summary>
    ''' Warns, in January only, when more than 50 patients are marked as having met their insurance
    ''' maximum and have a primary insurer whose IMoNumber is 1. It counts through a new connection
    ''' built from OleConn's string, so it uses the Jet settings from ConnectString. Any error,
    ''' including an empty OleConn string in SQL Server mode, is swallowed and no message appears.
    ''' </summary>
    Public Sub ResetDeduc()
        Try
            Dim sSql As String
            Dim lRec As Integer
            Using NewConn As New OleDbConnection(OleConn.ConnectionString)
                NewConn.Open()
                ' The subquery keeps only patients whose PriInsCode matches an insurer code with
                ' IMoNumber = 1. The count is taken before the month check, so the query runs in
                ' every month.
                sSql = "SELECT COUNT(ID) FROM tblPAT WHERE PMaxInsMetButton = True AND PriInsCode IN (SELECT ICode FROM tblINSUR WHERE IMoNumber = 1)"
                Dim OleCmd As New OleDbCommand(sSql, NewConn)
                lRec = OleCmd.ExecuteScalar.ToString
                NewConn.Close()
            End Using
            If Month(Now) = 1 Then
                If lRec > 50 Then
                    MsgBox("On your Server computer, you should pull down the File Menu and click Reset Deductibles for Month 1 (January). After you do that, this message will no longer appear.")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Startup routine. It builds the connection strings through DataOpen, loads the first tblPref
    ''' row into drPref, and copies its values into the shared practice and option fields. DBOpen
    ''' calls it again after a database is chosen by hand. Several groups of assignments sit in
    ''' their own Try blocks, so a bad value there leaves only that group's later fields unset,
    ''' while lines outside those blocks throw to the caller.
    ''' </summary>
    Public Sub Main()
        Dim bTest As Boolean
        Dim bDir As Boolean
        ' Must run first, because the queries below copy the OleConn or SqlConn string that
        ' DataOpen fills.
        bTest = DataOpen()
        iBuildNo = 204
        bVer6 = True
        bDir = IsNetworkDrive(sDBDrive)

        If bAceRem = False Then PPatNum = 0

        Dim sql As String
        Dim dttbl As DataTable

        ' The Jet query reads the row with ID 1. The SQL Server branch replaces it with an
        ' unfiltered query and takes whichever row comes back first.
        sql = "select * from tblPref WHERE ID=1"
        dttbl = New DataTable

        If bSQLSer Then
            Using NewConnSQL As New SqlConnection(SqlConn.ConnectionString)
                NewConnSQL.Open()
                sql = "select * from tblPref"
                Dim cmdSQL As New SqlCommand(sql, NewConnSQL)
                Using rdSQL As SqlDataReader = cmdSQL.ExecuteReader
                    dttbl.Load(rdSQL)
                    ' Rows(0) needs at least one preference row. An empty table makes this throw,
                    ' and Main has no handler around it.
                    drPref = dttbl.Rows(0)
                End Using
                NewConnSQL.Close()
            End Using
        Else
            Using NewConnOL As New OleDbConnection(OleConn.ConnectionString)
                NewConnOL.Open()
                Dim cmd As New OleDbCommand(sql, NewConnOL)
                Using rd As OleDbDataReader = cmd.ExecuteReader
                    dttbl.Load(rd)
                    drPref = dttbl.Rows(0)
                End Using
                NewConnOL.Close()
            End Using
        End If
        ' The assignments run in order until one throws. For example, a Text3 value that is not a
        ' date stops the block there and leaves iDtDiff unchanged, while the fields above it are
        ' already set.
        Try
            ' AskProv arrives as text and is converted to Boolean implicitly, so "True" or "-1"
            ' gives True and "False" or "0" gives False.
            bOI = drPref.Item("AskProv").ToString
            sPracNPI = drPref.Item("Text14").ToString
            sPreMemo = drPref.Item("PreTreMemo").ToString
            sEStmt = drPref.Item("Long2").ToString
            sAGE = drPref.Item("Long3").ToString
            sEmail = drPref.Item("Text10").ToString
            sEstmtUPW = drPref.Item("Text15").ToString
            LeBackup = CInt(drPref.Item("Long7").ToString)
            dtMaintExp = CDate(drPref.Item("Text3"))
            ' Whole days from today to the expiry: 30 when it falls 30 days ahead, and a negative
            ' count once it has passed.
            iDtDiff = DateDiff(DateInterval.Day, Today, dtMaintExp)
        Catch ex As Exception
        End Try

        ' Reads the Shade setting saved for the current user. The default "1" converts to True.
        bShade = GetSetting("ACE Dental", "Settings", "Shade", "1")
        strPracName = drPref.Item("PracName").ToString
        Dim sPrac2Name As String
        sPrac2Name = (drPref.Item("Text4").ToString).Trim
        ' A second practice name that is empty or starts with "ADO" is treated as absent.
        If Left(sPrac2Name, 3) <> "ADO" Then
            If Trim(drPref.Item("Text4").ToString) & "" = "" Then
                strPrac2Name = ""
            Else
                strPrac2Name = Trim(drPref.Item("Text4").ToString)
            End If
        Else
            strPrac2Name = ""
        End If
        Try
            Dim q As Integer
            q = InStr(1, drPref.Item("PracAddr").ToString, "/")
            ' Text6 holds a separate billing street address. When it is empty or exactly "ADA2",
            ' the billing address falls back to the whole PracAddr value.
            If Trim(drPref.Item("Text6").ToString & "") = "" OrElse
        Trim(drPref.Item("Text6").ToString & "") = "ADA2" Then
                strPracAddr = Trim(drPref.Item("PracAddr").ToString & "")
                strPracBAddr = Trim(drPref.Item("PracAddr").ToString & "")
            Else
                strPracAddr = Trim(drPref.Item("PracAddr").ToString & "")
                strPracBAddr = Trim(drPref.Item("Text6").ToString & "")
            End If
            ' A "/" in PracAddr separates two addresses. The practice address keeps only the part
            ' before the slash, and strPracBAddr stays as it was set above.
            q = InStr(1, Trim(drPref.Item("PracAddr").ToString & ""), "/")
            If q <> 0 Then
                strPracAddr = Trim(Left(drPref.Item("PracAddr").ToString, q - 1))
            End If
            ' The same "/" rule splits city, state, zip and phone into practice and billing parts.
            ' "Springfield/Shelbyville" gives strPracCity "Springfield" and strPracBCity
            ' "Shelbyville". With no slash, both fields get the full value, untrimmed.
            q = InStr(1, drPref.Item("PracCity").ToString, "/")
            If q <> 0 Then
                strPracCity = Trim(Left(drPref.Item("PracCity").ToString, q - 1))
                strPracBCity = Trim(Right(drPref.Item("PracCity").ToString, Len(drPref.Item("PracCity").ToString) - q))
            Else
                strPracCity = drPref.Item("PracCity").ToString
                strPracBCity = drPref.Item("PracCity").ToString
            End If
            q = InStr(1, drPref.Item("PracST").ToString, "/")
            If q <> 0 Then
                strPracST = Trim(Left(drPref.Item("PracST").ToString, q - 1))
                strPracBST = Trim(Right(drPref.Item("PracST").ToString, Len(drPref.Item("PracST").ToString) - q))
            Else
                strPracST = drPref.Item("PracST").ToString
                strPracBST = drPref.Item("PracST").ToString
            End If
            q = InStr(1, drPref.Item("PracZip").ToString, "/")
            If q <> 0 Then
                strPracZip = Trim(Left(drPref.Item("PracZip").ToString, q - 1))
                strPracBZip = Trim(Right(drPref.Item("PracZip").ToString, Len(drPref.Item("PracZip").ToString) - q))
            Else
                strPracZip = drPref.Item("PracZip").ToString
                strPracBZip = drPref.Item("PracZip").ToString
            End If
            q = InStr(1, drPref.Item("PracPhone").ToString, "/")
            If q <> 0 Then
                strPracPhn = Trim(Left(drPref.Item("PracPhone").ToString, q - 1))
                strPracBPhn = Trim(Right(drPref.Item("PracPhone").ToString, Len(drPref.Item("PracPhone").ToString) - q))
            Else
                strPracPhn = drPref.Item("PracPhone").ToString
                strPracBPhn = drPref.Item("PracPhone").ToString
            End If

        Catch ex As Exception
            ' A failure while splitting is reported through SendErr, and the remaining fields of
            ' this block stay as they were.
            SendErr.SendError(ex.ToString)
        End Try
        Dim compInfo As New Microsoft.VisualBasic.Devices.ComputerInfo
        strPracTID = Trim(drPref.Item("PracTID").ToString)
        strPracLic = Trim(drPref.Item("PracLic").ToString)
        ChartYes = Trim(drPref.Item("Text2").ToString) & ""
        RestoreYes = Trim(drPref.Item("Text8").ToString) & ""
        ScanYes = Trim(drPref.Item("Text16").ToString) & ""
        sIOC = Trim(drPref.Item("Text18").ToString) & ""
        Try
            ' A failure here leaves strPracID unchanged and does not stop Main.
            strPracID = Trim(GetValue(Of String)(drPref.Item("Text9").ToString))
        Catch
        End Try
        bADA2 = True
        bADA2 = True
        Dim mo As String
        Dim dy As String
        Dim yr As String
        ' Pads the month and day of dtDH to two digits and cuts the year to its last two. Month 3
        ' and day 5 give "(03/05/" followed by the two year digits and ")".
        mo = Month(dtDH)
        dy = DateAndTime.Day(dtDH)
        yr = Year(dtDH)
        mo = IIf(Len(mo) < 2, "0" & mo, mo)
        dy = IIf(Len(dy) < 2, "0" & dy, dy)
        sVerDate = "(" & mo & "/" & dy & "/" & Right(yr, 2) & ")"
        bFOpen = False
    End Sub

    Private Sub SendEmDtDiff()
    End Sub

    Private Sub SendEmEagle()
    End Sub

    Private Sub RestoreFolder()
        On Error Resume Next
    End Sub

    Private Sub CheckVersion()
        Try
        Catch ex As Exception
            MsgBox("Someone else is using the Update file. Try again with the File/Unzip LiveUpdate menu.")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the astronomical day number of the date as a whole number. Int rounds down toward
    ''' minus infinity at each step. Only the date part is used, so the time of day has no effect.
    ''' </summary>
    Public Function JulianDate(ByVal datDate As Date) As Double
        Dim iMonth As Short
        Dim iDay As Short
        Dim iYear As Short
        Dim iX As Short
        Dim iC As Short
        Dim iA As Short
        Dim iB As Short
        Dim iJD As Double
        iMonth = Month(datDate)
        iDay = DateAndTime.Day(datDate)
        iYear = Year(datDate)
        iX = 1
        ' For years up to 1585, iX is 0. That drops both the Gregorian century correction iA and
        ' the +2 term below.
        If iYear <= 1585 Then iX = 0
        ' Int((iMonth + 9) / 12) is 0 for January and February and 1 for later months, so from
        ' March on the year term counts as year + 1. For year 2000 from March on, this gives
        ' -Int(7 * 2001 / 4) = -3501.
        iC = -1 * Int(7 * (Int((iMonth + 9) / 12) + iYear) / 4)
        iA = 1
        If (iMonth - 9) < 0 Then iA = -1
        iB = System.Math.Abs(iMonth - 9)
        ' Int(iB / 7) is 1 only for January and February (iB of 8 and 7) and 0 otherwise. So iA
        ' becomes year - 1 for those two months and the year itself for the rest.
        iA = Int(iYear + iA * Int(iB / 7))
        ' Century correction. An iA of 1999 gives -Int((19 + 1) * 3 / 4) = -15.
        iA = -1 * Int((Int(iA / 100) + 1) * 3 / 4)
        iJD = iC + Int(275 * iMonth / 9) + iDay + (iX * iA)
        ' Adds the fixed offset 1721027, the +2 that goes with the correction, and 367 days per
        ' year. 367 * iYear is computed as Integer, so the Short year does not overflow.
        iJD = iJD + 1721027 + 2 * iX + 367 * iYear
        If iDay = 0 And iMonth = 0 And iYear = 0 Then
            MsgBox("Please enter a meaningful date!", , "ACE Dental 12.0")
            Exit Function
        End If
        JulianDate = iJD
    End Function

    ''' <summary>
    ''' Builds the Jet connection string for NewProc.mdb in the application folder. It also
    ''' overwrites the shared strDBName with that path. Errors are swallowed, and the function then
    ''' returns Nothing.
    ''' </summary>
    Public Function ConnectString2() As String
        Try
            strDBName = My.Application.Info.DirectoryPath & "\NewProc.mdb"
            ConnectString2 = ("PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                strDBName & ";")
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Builds the Jet connection string for doc.mdb in the application folder and overwrites the
    ''' shared strDBName with that path. Errors go to SendErr, and the function then returns
    ''' Nothing.
    ''' </summary>
    Public Function ConnectString3() As String
        Try
            strDBName = My.Application.Info.DirectoryPath & "\doc.mdb"
            ConnectString3 = ("PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" &
            strDBName & ";")
        Catch ex As Exception
            SendErr.SendError(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Sets the current user's Explorer options to show hidden files and file extensions by writing
    ''' Hidden = 1 and HideFileExt = 0 under the Advanced key. Any error from the registry write is
    ''' ignored.
    ''' </summary>
    Public Sub ShowFolder()
        Try
            Dim RegistryPath = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced"

            ' Show hidden files.
            My.Computer.Registry.SetValue(RegistryPath, "Hidden", "1", _
                      Microsoft.Win32.RegistryValueKind.DWord)

            ' Show file extensions.
            My.Computer.Registry.SetValue(RegistryPath, "HideFileExt", "0", _
                      Microsoft.Win32.RegistryValueKind.DWord)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies ais2.exe from the application folder to the user's desktop, but only when the desktop
    ''' has no copy yet and the source exists. Copy errors are ignored.
    ''' </summary>
    Private Sub CopyAIStoDT()
        Try
            Dim DesktopFolder = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If Not File.Exists(DesktopFolder + "\ais2.exe") Then
                If File.Exists(My.Application.Info.DirectoryPath & "\ais2.exe") Then
                    System.IO.File.Copy(My.Application.Info.DirectoryPath & "\ais2.exe",
                    DesktopFolder & "\ais2.exe", True)
                End If
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Decides where the data lives and builds every connection string from that. The main database
    ''' path comes from the saved DBName setting, the folder parts are derived from it, and a
    ''' sql.txt file beside the database switches to SQL Server. It returns the Jet connection
    ''' string, and on the SQL Server path it returns Nothing because nothing is assigned. Errors
    ''' are shown in a message box instead of propagating.
    ''' </summary>
    Public Function ConnectString() As String
        Dim vers As String
        Dim sSqlServ As String = ""
        Dim OS As Integer
        vers = My.Computer.Info.OSVersion
        OS = CInt(Left(vers, 1))
        Dim bNetDrive As Boolean
        Dim srdTxt As System.IO.StreamReader
        Try
            sDataPath = "C:\users\public"

            ' Falls back to ace.mdb in the public users folder when no DBName has been saved for
            ' the current user.
            strDBName = GetSetting("ACE Dental", "Settings", _
            "DBName", sDataPath & "\ace.mdb")

            ' A saved name ending in NewProc.mdb, NewProc14.mdb, doc.mdb, sigdoc.mdb or cnotes.mdb
            ' is replaced with the default ace.mdb path. Right compares case-sensitively here.
            If Right(strDBName, 11) = "NewProc.mdb" Then
                strDBName = sDataPath & "\ace.mdb"
            End If
            If Right(strDBName, 13) = "NewProc14.mdb" Then
                strDBName = sDataPath & "\ace.mdb"
            End If
            If Right(strDBName, 7) = "doc.mdb" Then
                strDBName = sDataPath & "\ace.mdb"
            End If
            If Right(strDBName, 10) = "sigdoc.mdb" Then
                strDBName = sDataPath & "\ace.mdb"
            End If
            If Right(strDBName, 10) = "cnotes.mdb" Then
                strDBName = sDataPath & "\ace.mdb"
            End If
            sDBPath = Left(strDBName, InStrRev(strDBName, "\"))
            sDBDrive = Left(strDBName, InStr(strDBName, "\"))
            sDBFile = Mid(strDBName, InStrRev(strDBName, "\") + 1, Len(strDBName) - InStrRev(strDBName, "\") - 4)

            ' sql.txt names the SQL Server
            If System.IO.File.Exists(sDBPath & "sql.txt") Then
                ' Only the first line of sql.txt is used, trimmed, as the SQL Server name. An
                ' empty file makes ReadLine return Nothing, and the Trim call then throws into the
                ' Catch.
                bSQLSer = True
                srdTxt = New StreamReader(sDBPath & "sql.txt")
                sSqlServ = srdTxt.ReadLine.Trim
                srdTxt.Close()
            Else
                bSQLSer = False
            End If
            ' A local drive marks this machine as the Server. A network drive, a UNC path or a
            ' drive that cannot be queried marks it as a Client.
            bNetDrive = IsNetworkDrive(sDBDrive)
            If bNetDrive = False Then
                sServer = "Server"
            Else
                sServer = "Client"
            End If

            ' A server.txt file in the fixed c:\ACERemind folder forces Server, whatever the drive
            ' type.
            If System.IO.File.Exists("c:\ACERemind\server.txt") Then
                sServer = "Server"
            End If
            If bSQLSer = False Then
                ' OLE DB Services = -1 keeps all provider services, including pooling, turned on
                ' for OleConn. The returned string leaves this setting out.
                OleConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data source=" & strDBName & ";OLE DB Services = -1"
                ConnectString = ("PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                strDBName & ";")

                ' Signature documents use sigdoc.mdb when it sits in the database folder;
                ' otherwise they share the main database.
                If System.IO.File.Exists(sDBPath & "sigdoc.mdb") Then
                    SigConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data source=" & sDBPath & "sigdoc.mdb;OLE DB Services = -1"
                Else
                    SigConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data source=" & strDBName & ";OLE DB Services = -1"
                End If

                ' Notes use cnotes.mdb when it sits in the database folder; otherwise they share
                ' the main database.
                If System.IO.File.Exists(sDBPath & "cnotes.mdb") Then
                    CnConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data source=" & sDBPath & "cnotes.mdb;OLE DB Services = -1"
                Else
                    CnConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data source=" & strDBName & ";OLE DB Services = -1"
                End If
            Else
                SqlConn.ConnectionString = "Server=" & sSqlServ & ";Database=ace;MultipleActiveResultSets=True;Integrated Security=False;Persist Security Info=true;User ID=YOUR_USER_ID;Password=YOUR_PASSWORD;"
                ' In SQL Server mode the Jet string is cleared, and SigConn and CnConn keep
                ' whatever they held before.
                OleConn.ConnectionString = ""
            End If

        Catch ex As Exception
            ' The error is shown to the user and the function still returns, possibly with some
            ' connection strings unset.
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Builds the connection strings through ConnectString; True when one was set. Right after
    ''' Open File (Button1 sets bMDIClose), the Jet connection is built for the picked strDBName.
    ''' </summary>
    Private Function DataOpen() As Boolean
        ' After Open File, the chosen strDBName goes straight into OleConn and ConnectString is
        ' skipped. The saved DBName setting, sql.txt, SigConn and CnConn are therefore not
        ' revisited. Clearing the flag makes the next call take the normal path.
        If bMDIClose Then
            bMDIClose = False
            OleConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data source=" & strDBName & ";OLE DB Services = -1"
            Return True
        End If
        ConnectString()
        ' Success means the string for the active mode is non-empty: SqlConn when bSQLSer is set,
        ' OleConn otherwise.
        Return If(bSQLSer, SqlConn.ConnectionString, OleConn.ConnectionString) <> ""
    End Function

    Public Sub AppQuit()
    End Sub

    ''' <summary>
    ''' Turns an empty string into DBNull for storing. Any other text, including spaces, is stored
    ''' as given.
    ''' </summary>
    Function Str2Field(ByRef strValue As String) As Object
        If strValue = "" Then
            Str2Field = DBNull.Value
        Else
            Str2Field = strValue
        End If
    End Function

    ''' <summary>
    ''' Empty text and text that is not a date become DBNull. Text that IsDate accepts is converted
    ''' with CDate under the current culture.
    ''' </summary>
    Function Date2Field(ByRef strValue As String) As Object
        If strValue = "" Then
            Date2Field = DBNull.Value
        Else
            If IsDate(strValue) Then
                Date2Field = CDate(strValue)
            Else
                Date2Field = DBNull.Value
            End If
        End If
    End Function

    ''' <summary>
    ''' DBNull becomes an empty string. Other values are converted to string and trimmed.
    ''' </summary>
    Function Field2Str(ByRef vntField As Object) As String
        If IsDBNull(vntField) Then
            Field2Str = ""
        Else
            Field2Str = Trim(vntField)
        End If
    End Function
    ''' <summary>
    ''' DBNull maps to -1, so callers can tell a missing value from 0. Other values convert
    ''' implicitly to Integer.
    ''' </summary>
    Function Field2Long(ByRef vntField As Object) As Integer
        If IsDBNull(vntField) Then
            Field2Long = (-1)
        Else
            Field2Long = vntField
        End If
    End Function
    ''' <summary>
    ''' DBNull gives Unchecked. Otherwise the value is read as a Boolean, so True and any nonzero
    ''' number give Checked.
    ''' </summary>
    Function Field2CheckBox(ByRef vntField As Object) As Short
        If IsDBNull(vntField) Then
            Field2CheckBox = CheckState.Unchecked
        Else
            Field2CheckBox = IIf(vntField, CheckState.Checked, CheckState.Unchecked)
        End If
    End Function

    Function ListReposition(ByRef lstCtrl As Control, ByRef intIndex As Short) As Short
    End Function

    Sub ClsAll()
    End Sub

    ''' <summary>
    ''' Offers to add the text typed into a combo box as a new item. It acts only when no item is
    ''' selected, the text is non-empty and bCboChg is set. Errors are ignored.
    ''' </summary>
    Public Sub CboAdd(ByRef cBo As ComboBox)
        Try
            Dim intX As Short
            Dim lngReply As MsgBoxResult
            Dim strCurVal As String
            Dim strtxt As String
            Dim mystyle As MsgBoxStyle
            Dim myTitle As String
            strCurVal = cBo.Text        ' Save user's entry
            If cBo.SelectedIndex <> -1 OrElse _
            cBo.Text = "" OrElse (bCboChg = False) Then
                Exit Sub
            End If
            ' User changed the text in the combo box. Set
            ' up search loop to find out if the entry
            ' is already in the list.
            For intX = 0 To cBo.Items.Count - 1
                ' Searches by selecting each item in turn and comparing the resulting text. A
                ' match leaves that item selected and bCboChg still True. With no match, the
                ' selection ends on the last item, which is why the typed text is restored below.
                cBo.SelectedIndex = intX
                ' User's entry is already in the list.
                If cBo.Text = strCurVal Then Exit Sub
            Next intX
            bCboChg = False             ' Reset flag
            ' If we fall through to here, user's entry is
            ' new. Restore the search results, then check
            ' with the user as to whether to add it to
            ' the list.
            cBo.Text = strCurVal
            strtxt = "Do you want to add this item to the list?"
            mystyle = MsgBoxStyle.YesNo + MsgBoxStyle.Critical + _
            MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
            myTitle = "Add Item"
            lngReply = MsgBox(strtxt, mystyle, myTitle)
            ' If user says add it, then add it.
            If lngReply = MsgBoxResult.Yes Then
                cBo.Text = strCurVal
                ' The item lives only in the control until CboO writes the list to its file.
                cBo.Items.Add(cBo.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asks before removing the selected item. With nothing selected, RemoveAt(-1) throws and the
    ''' Catch ignores it, so nothing is removed.
    ''' </summary>
    Public Sub CboRem(ByRef cBo As ComboBox)
        Try
            ' User wants to remove an item from the list.
            ' Check whether that's what really is wanted.
            Dim strtxt As String
            Dim lngReply As MsgBoxResult  ' Holds the user's answer
            Dim mystyle As MsgBoxStyle
            Dim myTitle As String
            strtxt = "Do you want to remove this item from the list?"
            mystyle = MsgBoxStyle.YesNo + MsgBoxStyle.Critical + _
            MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
            myTitle = "Remove Item"
            lngReply = MsgBox(strtxt, mystyle, myTitle)
            ' Remove the item from the list.
            If lngReply = MsgBoxResult.Yes Then
                cBo.Items.RemoveAt(cBo.SelectedIndex)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads combo box items from a text file in the application folder, in the format CboO writes.
    ''' The first line, the count, is skipped, and every later line becomes an item with double
    ''' quotes removed. When fewer than two items load or the read fails, the file is copied from
    ''' the fixed install folder. The list is not reloaded in this call; the copied file is read on
    ''' the next call.
    ''' </summary>
    Public Sub CboI(ByRef cBo As ComboBox, ByRef strFName As String)
        ' fill combobox from a text file.
        Dim sr As System.IO.StreamReader
        Dim strData As String = ""
        Dim strData1 As String
        ' Clear out any data that may already be there.
        cBo.Items.Clear()
        Try
            sr = New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\" & strFName)
            ' Read the record count line, then read in each item.
            strData1 = sr.ReadLine
            While Not sr.EndOfStream
                strData = sr.ReadLine
                strData = strData.Replace(ControlChars.Quote, "")
                cBo.Items.Add(strData)
            End While
            sr.Close()
            sr.Dispose()
            If cBo.Items.Count < 2 Then
                System.IO.File.Copy("C:\Program Files\ACE\" & strFName, My.Application.Info.DirectoryPath & "\" & _
                    strFName, True)
            End If

        Catch ex As Exception
            ' A failed copy, for example when the install folder has no such file, is ignored and
            ' the list stays as loaded.
            Try
                System.IO.File.Copy("C:\Program Files\ACE\" & strFName, My.Application.Info.DirectoryPath & "\" & _
                    strFName, True)
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Saves the combo box items to a text file in the application folder for CboI: first a line
    ''' "count,-1", then one item per line. An empty list returns before the file is opened, so an
    ''' existing file keeps its contents.
    ''' </summary>
    Public Sub CboO(ByRef cBo As ComboBox, ByRef strFName As String)

        If cBo.Items.Count = 0 Then Exit Sub
        Try
            Dim sw As System.IO.StreamWriter
            ' An append argument of False replaces any existing file instead of adding to it.
            sw = New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\" & strFName, False)
            ' Write the record count first.
            sw.WriteLine((cBo.Items.Count).ToString & ",-1")
            ' Save each item that's in the combo box list
            Dim intX As Short
            For intX = 0 To cBo.Items.Count - 1
                ' Items are written as plain text. Because CboI strips double quotes on reading,
                ' an item containing a quote comes back without it.
                sw.WriteLine(VB6.GetItemString(cBo, intX))
            Next intX
            ' Close the file.
            sw.Close()
            sw.Dispose()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Lowercases the text and capitalizes each letter that follows a non-letter, so "mcDONALD's
    ''' 2nd ave" becomes "Mcdonald'S 2Nd Ave". Only a to z count as letters, so digits, apostrophes
    ''' and accented letters all restart capitalization. An error returns Nothing.
    ''' </summary>
    Function ProperText(ByVal txt As String) As String
        ' capitalize
        Try
            Dim ch As String
            Dim capitalize_next As Boolean
            Dim i As Short

            ' a leading "=" keeps the exact caps the user typed
            If Left(txt, 1) = "=" Then
                ' For "=dr. xYZ", the result is "dr. xYZ" exactly as typed.
                ProperText = Right(txt, Len(txt) - 1)
                Exit Function
            Else
                txt = LCase(txt)

                capitalize_next = True
                For i = 1 To Len(txt)
                    ch = Mid(txt, i, 1)
                    If ch >= "a" AndAlso ch <= "z" Then
                        ' This is a letter.
                        If capitalize_next Then
                            Mid(txt, i, 1) = UCase(ch)
                            capitalize_next = False
                        End If
                    Else
                        ' This is not a letter.
                        capitalize_next = True
                    End If
                Next i
                ProperText = txt
            End If

        Catch
        End Try
    End Function

    Function ProperText2(ByVal txt As String) As String
        Try
            ' StrConv in proper case capitalizes each word and lowercases the rest. Whole-word Sw,
            ' Nw, Se and Ne are then uppercased, so "123 sw main st" becomes "123 SW Main St". A
            ' word such as "Sewer" is left alone because \b requires a word boundary after the
            ' pair.
            ProperText2 = StrConv(txt, vbProperCase)
            ProperText2 = Regex.Replace(ProperText2, "\bSw\b", "SW")
            ProperText2 = Regex.Replace(ProperText2, "\bNw\b", "NW")
            ProperText2 = Regex.Replace(ProperText2, "\bSe\b", "SE")
            ProperText2 = Regex.Replace(ProperText2, "\bNe\b", "NE")
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Formats 10 characters as "(555) 123-4567" and 7 as "123-4567"; other lengths come back
    ''' unchanged. It checks only the length, not which characters are present, so it is meant for
    ''' digit strings such as those from PurgeNumericInputNoDot.
    ''' </summary>
    Function PhoneMsk(ByVal txt As String) As String
        Try
            If Len(txt) = 10 Then
                PhoneMsk = "(" & Left(txt, 3) & ") " & Mid(txt, 4, 3) & "-" & Right(txt, 4)
            ElseIf Len(txt) = 7 Then
                PhoneMsk = Left(txt, 3) & "-" & Right(txt, 4)
            Else
                PhoneMsk = txt
            End If
        Catch
        End Try
    End Function

    ' Returns only the digits and dots of the input.
    Function PurgeNumericInput(ByRef StringVal As String) As String
        ' Empty or all-blank input returns "", and "$1,234.50" returns "1234.50". Every dot is
        ' kept, so "1.2.3" stays as it is; the result is not checked to be a valid number.
        Try
            PurgeNumericInput = ""
            Dim strRt As String = ""
            Dim i As Short
            Dim ch As String
            ' Don't mess with empty strings.
            If Len(Trim(StringVal)) = 0 Then Exit Function
            ' Copy the new valid string.
            For i = 1 To Len(StringVal)
                ' see if it is valid.
                ch = Mid(StringVal, i, 1)
                If ((ch >= "0") AndAlso (ch <= "9")) _
                OrElse ((ch = ".")) Then
                    ' it is valid.
                    strRt = strRt & Mid(StringVal, i, 1)
                End If
            Next i
            PurgeNumericInput = strRt
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Keeps only the digits 0 to 9, so "(555) 123-4567" becomes "5551234567", the form PhoneMsk
    ''' expects. Empty or blank input returns "".
    ''' </summary>
    Function PurgeNumericInputNoDot(ByRef StringVal As String) As String
        Try
            PurgeNumericInputNoDot = ""
            Dim strRt As String = ""
            Dim i As Short
            Dim ch As String
            ' Don't mess with empty strings.
            If Len(Trim(StringVal)) = 0 Then Exit Function
            ' Copy the new valid string.
            For i = 1 To Len(StringVal)
                ' see if it is valid.
                ch = Mid(StringVal, i, 1)
                If ((ch >= "0") AndAlso (ch <= "9")) Then
                    ' it is valid.
                    strRt = strRt & Mid(StringVal, i, 1)
                End If
            Next i
            PurgeNumericInputNoDot = strRt
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Replaces every occurrence of from_str with to_str, scanning left to right. After each
    ''' replacement the scan resumes past the inserted text, so replacing "a" with "aa" in "aa"
    ''' gives "aaaa" instead of matching its own output again.
    ''' </summary>
    Public Function ReplaceText(ByVal txt As String, ByVal from_str As String, ByVal to_str As String) As String
        Try
            Dim pos As Short
            Dim from_len As Short
            Dim to_len As Short

            from_len = Len(from_str)
            to_len = Len(to_str)

            ' Search for the next occurrence of from_str.
            pos = 1
            Do
                pos = InStr(pos, txt, from_str)
                If pos = 0 Then Exit Do

                ' We found an occurrence of from_str at position.
                txt = Left$(txt, pos - 1) & to_str &
                        Mid$(txt, pos + from_len)
                ' Move past this occurrence of from_str.
                pos = pos + to_len
            Loop

            ReplaceText = txt
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Asks the user to locate the database when it could not be opened, then reruns Main with the
    ''' chosen file. iStart counts calls. The warning appears on every call unless bDemo is set, but
    ''' from the sixth call on the dialog is skipped.
    ''' </summary>
    Private Sub DBOpen()
        Dim Dlg As System.Windows.Forms.OpenFileDialog
        iStart = iStart + 1 ' Increment the variable
        If Not bDemo Then MsgBox("The program could not open the database. If the computer with the data (the Server) is not turned on, you should exit this program, turn on the Server, then restart this program. Otherwise, the next Open Dialog box will allow you to navigate to the location of the database (ace.mdb) to open it. If you cannot locate the database and the Server is on, you may have lost your network connection. You should then restart this computer and try again. If that does not solve the problem, contact your computer hardware support organization.", , "ACE Dental 12.0")
        Try
            If iStart > 5 Then
                Exit Sub
            End If
            Dlg = frmBackup.dlgCommonDialogOpen
            Dlg.InitialDirectory = sDBPath
            Dlg.Title = "Open"
            Dlg.Filter = "Database Files (*.mdb)|*.mdb|All Files (*.*)|*.*"
            Dlg.ShowDialog()
            ' Closing the dialog without a file leaves strDBName and the path fields as they were.
            If Len(Dlg.FileName) = 0 Then Exit Sub
            strDBName = Dlg.FileName
            Dlg = Nothing
            sDBPath = Left(strDBName, InStrRev(strDBName, "\"))
            sDBDrive = Left(strDBName, InStr(strDBName, "\"))
            sDBFile = Mid(strDBName, InStrRev(strDBName, "\") + 1, Len(strDBName) - InStrRev(strDBName, "\") - 4)
            ' Main rebuilds the connections through DataOpen. The chosen strDBName goes straight
            ' into OleConn only when bMDIClose is set; otherwise ConnectString reads the saved
            ' DBName setting again.
            Main()
        Catch
            ' Error 32755 ends the whole program with End. Other errors are ignored.
            If Err.Number = 32755 Then     'esc or cancel
                End
            End If
        End Try
    End Sub

    Public Function GetUNCPath2(ByVal strDrive As String) As String
        '*--------------------------------------------------------------------------------------
        '| PROCEDURE: GetUNCPath
        '| Description: Takes a driveletter (must be mapped as a network drive) as a parameter
        '|              and returns the UNC path
        '*--------------------------------------------------------------------------------------
        Try
            Dim retVal As Integer
            Dim intDelimPos As Short
            Dim CharArray As New VB6.FixedLengthString(80)
            Dim bufferLen As Integer
            bufferLen = Len(CharArray.Value)
            ' Fills an 80-character buffer with the remote name; bufferLen tells the API the
            ' buffer's size.
            retVal = WNetGetConnection(strDrive, CharArray.Value, bufferLen)

            ' The name ends at the first null character. When the buffer holds none, Mid gets a
            ' length of -1 and throws, and the Catch raises the error again to the caller.
            intDelimPos = InStr(1, CharArray.Value, vbNullChar)

            'Return the UNC Path
            GetUNCPath2 = Trim(Mid$(CharArray.Value, 1, intDelimPos - 1))
        Catch ex As Exception
            Err.Raise(Err.Number, Err.Source, Err.Description)

        End Try
    End Function

    ''' <summary>
    ''' Reads the machine name into a 25-character buffer, trims it and removes its final character.
    ''' Any error returns Nothing.
    ''' </summary>
    Public Function GetComputerName() As String
        Try
            Dim sTemp As String
            Dim TheName As New VB6.FixedLengthString(25)
            ComputerName(TheName.Value, 25)
            sTemp = Trim(TheName.Value)
            GetComputerName = Left(sTemp, Len(sTemp) - 1)
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Removes every character that is not A to Z (in either case) or 0 to 9. Because s is ByRef,
    ''' the caller's variable is changed as well as returned. For "AB-1 2-c", the first "-" removes
    ''' both hyphens at once, then the space goes, giving "AB12c" with the lower-case c kept.
    ''' </summary>
    Function StripNonAlphaNum(ByRef s As String) As String
        'Strips characters from the string and returns the stripped string
        Try
            Dim i As Short
            Dim ch As New VB6.FixedLengthString(1)
            i = 1
            Do While i <= Len(s)
                ch.Value = UCase(Mid(s, i, 1))
                If (ch.Value >= "A" AndAlso ch.Value <= "Z") _
                Or (ch.Value >= "0" AndAlso ch.Value <= "9") Then
                    i = i + 1
                Else
                    ' i is not advanced here, because the next character has moved into position
                    ' i.
                    s = Replace(s, ch.Value, "")
                End If
            Loop
            StripNonAlphaNum = s
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Sets sFont and sTab to 96 divided by the horizontal pixels per inch: 1 at 96 and 0.8 at 120.
    ''' </summary>
    Private Function IsSmallFont() As Boolean
        Dim x, y As Integer

        ' get the screen resolution
        usbGetFormSize(x, y)

        sFont = 96 / x
        sTab = 96 / x
    End Function

    Sub usbGetFormSize(ByRef X As Integer, ByRef Y As Integer)
        ' obtains the screen's pixels per inch
        Dim TheDC As Integer

        Dim ReturnVar As Integer
        Dim PixelsPerInchX As Integer    ' Pixels/Inch along X
        Dim PixelsPerInchY As Integer    ' Pixels/Inch along Y
        Dim ActualHorzRes As Integer     ' No clipping X
        Dim ActualVertRes As Integer     ' No clipping Y

        ' Create device context for short inquiry.
        TheDC = GetDC(0)

        ' obtain the DC values
        ActualHorzRes = GetDeviceCaps(TheDC, HORZRES)
        ActualVertRes = GetDeviceCaps(TheDC, VERTRES)
        PixelsPerInchX = GetDeviceCaps(TheDC, LOGPIXELSX)
        PixelsPerInchY = GetDeviceCaps(TheDC, LOGPIXELSY)

        ' Release the device context.
        ReturnVar = ReleaseDC(0, TheDC)

        ' X and Y receive the logical pixels per inch, which is 96 at the standard display
        ' scaling.
        X = PixelsPerInchX
        Y = PixelsPerInchY
    End Sub

    Public Sub LastUnload()
    End Sub

    Public Function SetRegistryValue(ByVal hKey As Integer, ByVal keyname As String, _
        ByVal ValueName As String, ByRef value As Object) As Boolean
    End Function

    ''' <summary>
    ''' Appends sUserLog as one line to a daily file in ACERestore\UL under the database folder. If
    ''' that folder is missing, the open fails with error 76. CreRestore then creates the folder,
    ''' but this entry is not written; only later entries are.
    ''' </summary>
    Public Sub UserLog()
        Try
            Dim iFN As Integer
            Dim sFile As String
            iFN = FreeFile()
            ' The file name joins month, day and year without padding. Month 3 and day 5 give a
            ' name starting "35", followed by the four-digit year and "user.txt".
            sFile = sDBPath & "ACERestore\UL\" & Month(Today) & DateAndTime.Day(Today) & Year(Today) & "user.txt"
            FileOpen(iFN, sFile, OpenMode.Append)
            PrintLine(iFN, sUserLog)
            FileClose(iFN)
        Catch
            If Err.Number = 76 Then
                CreRestore()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Creates the ACERestore folder and its UL subfolder under the database folder when either is
    ''' missing. Errors are ignored.
    ''' </summary>
    Private Sub CreRestore()
        Try
            If Not System.IO.Directory.Exists(sDBPath & "ACERestore") Then
                System.IO.Directory.CreateDirectory(sDBPath & "ACERestore")
            End If
            If Not System.IO.Directory.Exists(sDBPath & "ACERestore\UL") Then
                System.IO.Directory.CreateDirectory(sDBPath & "ACERestore\UL")
            End If
        Catch
        End Try
    End Sub

    Public Function GetKbytes(ByVal amount As Integer) As String
        Try
            ' This converts bytes to whole kilobytes. For example, 2048000
            ' bytes becomes 2000, shown as "2,000K".
            amount = amount \ 1024
            ' Integer division drops the remainder, so 1500 bytes give 1, shown as "1K".
            GetKbytes = VB6.Format(amount, "###,###,###K")
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Replaces DBNull with the empty value for the chosen type: "" for StrType (the default), 0
    ''' for IntType and 0.0 for DblType. Any other value, including Nothing, is returned unchanged.
    ''' </summary>
    Public Function CkDBNull(ByVal obj As Object, _
    Optional ByVal ObjectType As enumObjectType = enumObjectType.StrType) As Object

        CkDBNull = obj
        If ObjectType = enumObjectType.StrType AndAlso IsDBNull(obj) Then
            CkDBNull = ""
        ElseIf ObjectType = enumObjectType.IntType AndAlso IsDBNull(obj) Then
            CkDBNull = 0
        ElseIf ObjectType = enumObjectType.DblType AndAlso IsDBNull(obj) Then
            CkDBNull = 0.0#
        End If
    End Function
    ''' <summary>
    ''' DBNull, Nothing and empty text give 0. Anything else goes through CDec, so non-numeric text
    ''' throws to the caller.
    ''' </summary>
    Public Function MND(ByVal o) As Decimal
        If IsDBNull(o) Then
            Return 0
        ElseIf CStr(o) = "" Then
            Return 0
        Else
            Return CDec(o)
        End If
    End Function
    ''' <summary>
    ''' Rounds to two decimals with Math.Round's default round-half-to-even. 0.125 becomes 12.5
    ''' cents, which rounds to 12, giving 0.12, while 0.375 gives 0.38.
    ''' </summary>
    Public Function MNC(value As Double) As Double
        Return Math.Round(value * 100) / 100
    End Function
    ''' <summary>
    ''' Follows the same rules as MND but converts with CInt, which also rounds halves to even:
    ''' "2.5" gives 2 and "3.5" gives 4.
    ''' </summary>
    Public Function MNI(ByVal i) As Integer
        If IsDBNull(i) Then
            Return 0
        ElseIf CStr(i) = "" Then
            Return 0
        Else
            Return CInt(i)
        End If
    End Function

    ''' <summary>
    ''' DBNull becomes String.Empty. Any other value goes through CStr.
    ''' </summary>
    Public Function MNS(ByVal s) As String
        If IsDBNull(s) Then
            Return String.Empty
        Else
            Return CStr(s)
        End If
    End Function


    Public Function StripNonNum(ByVal s As String) As String
        'Strips non-digits, pads to 8 digits and returns the last 8
        Try
            Dim i As Integer
            Dim ch As New VB6.FixedLengthString(1)
            i = 1
            Do While i <= Len(s)
                ch.Value = UCase(Mid(s, i, 1))
                If (ch.Value >= "0" AndAlso ch.Value <= "9") Then
                    i = i + 1
                Else
                    ' Replace removes every copy of this character at once, so i stays put and the
                    ' loop checks the character that moved into position i. It is given the
                    ' character as it stands, since ch holds it upper-cased.
                    s = Replace(s, Mid(s, i, 1), "")
                End If
            Loop
            ' "(555) 12-34" leaves the digits "5551234", which are padded to "05551234".
            ' "1234567890" keeps its last eight, "34567890", and empty input gives "00000000".
            Do While Len(s) < 8
                s = "0" & s
            Loop
            s = Right(s, 8)
            StripNonNum = s
        Catch
        End Try
    End Function


    ''' <summary>
    ''' Removes every non-digit in the same way as StripNonNum, but neither pads nor truncates.
    ''' "12-ab 3" becomes "123", and text without digits gives "".
    ''' </summary>
    Public Function StripNonNum2(ByVal s As String) As String
        'Strips characters from the string and returns the stripped string
        Try
            Dim i As Integer
            Dim ch As New VB6.FixedLengthString(1)
            i = 1
            Do While i <= Len(s)
                ch.Value = UCase(Mid(s, i, 1))
                If (ch.Value >= "0" AndAlso ch.Value <= "9") Then
                    i = i + 1
                Else
                    s = Replace(s, Mid(s, i, 1), "")
                End If
            Loop

            StripNonNum2 = s
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Walks every network interface and stores in sMac the physical address of the last one that
    ''' reports a non-empty address, with any ":" removed. When none qualifies, sMac keeps its
    ''' previous value. Errors are shown in a message box.
    ''' </summary>
    Public Sub GetMACAddress()
        Dim objNetwork As System.Net.NetworkInformation.NetworkInterface
        Dim arrNetworks() As System.Net.NetworkInformation.NetworkInterface
        Dim s As String
        Try
            objNetwork = Nothing
            s = ""
            arrNetworks = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
            For Each objNetwork In arrNetworks
                s = objNetwork.GetPhysicalAddress.ToString
                If s <> "" Then
                    sMac = Replace(s, ":", "")
                End If
            Next
            objNetwork = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the application folder in its short 8.3 form, using a 260-character buffer.
    ''' </summary>
    Public Function App_Path() As String
        ' returns the short form of the application folder
        Dim longPath As String = System.AppDomain.CurrentDomain.BaseDirectory
        Dim shortPath As New System.Text.StringBuilder(260)
        ' If the conversion fails, the API writes nothing into the buffer and the result is an
        ' empty string.
        Dim length As Int32 = GetShortPathName(longPath, shortPath, shortPath.Capacity)
        Return shortPath.ToString
    End Function

    ''' <summary>
    ''' A daily time window that keeps only the time of day of its two ends. When the start is later
    ''' than the finish, the window runs across midnight, for example 22:00 to 06:00.
    ''' </summary>
    Public Structure TimeRange
        Private ReadOnly m_start As TimeSpan
        Private ReadOnly m_finish As TimeSpan
        Private ReadOnly m_midnight As Boolean

        Public Sub New(ByVal start As DateTime, ByVal finish As DateTime)

            m_start = start.TimeOfDay
            m_finish = finish.TimeOfDay
            ' m_midnight is True when the start time is later than the finish time. Equal times
            ' make a window of that single instant.
            m_midnight = TimeSpan.Compare(m_start, m_finish) > 0

        End Sub

        Public ReadOnly Property Start() As DateTime
            Get
                ' Start and Finish return the date of DateTime.MinValue with the stored time, not
                ' the dates passed to the constructor.
                Return New DateTime().Add(m_start)
            End Get
        End Property

        Public ReadOnly Property Finish() As DateTime
            Get
                Return New DateTime().Add(m_finish)
            End Get
        End Property

        ''' <summary>
        ''' Tests only the time of day of value, and both ends of the window count as inside.
        ''' </summary>
        Public Function Contains(ByVal value As DateTime) As Boolean

            Dim timeOfDay As TimeSpan = value.TimeOfDay

            If m_midnight Then
                ' Across midnight, a time is outside only when it is both before the start and
                ' after the finish. For 22:00 to 06:00, 23:00 and 03:00 are inside and 12:00 is
                ' outside.
                Return Not (TimeSpan.Compare(m_start, timeOfDay) > 0 AndAlso TimeSpan.Compare(timeOfDay, m_finish) > 0)
            Else
                ' Otherwise the time must be neither before the start nor after the finish. For
                ' 08:00 to 17:00, 17:00 is inside and 17:01 is not.
                Return Not (TimeSpan.Compare(m_start, timeOfDay) > 0 OrElse TimeSpan.Compare(timeOfDay, m_finish) > 0)
            End If

        End Function

    End Structure

    ''' <summary>
    ''' Reports whether the drive holding the database is a network drive. "\", which ConnectString
    ''' derives from a UNC path, counts as network, and so does any error, such as a drive that does
    ''' not exist.
    ''' </summary>
    Public Function IsNetworkDrive(ByRef driveLetter As String) As Boolean
        Try
            If driveLetter = "\" Then Return True

            Dim di As System.IO.DriveInfo = My.Computer.FileSystem.GetDriveInfo(driveLetter)

            'Check if the letter represents a network drive
            Select Case di.DriveType
                Case IO.DriveType.Network
                    Return True
                Case Else
                    Return False
            End Select
        Catch
            Return True
        End Try
    End Function


    ''' <summary>
    ''' Builds a UNC-style path on this machine from a local path by joining "\\", the computer name
    ''' and the full path with every ":" and "$" removed. C:\data\ace.mdb on a machine named PC1
    ''' gives \\PC1\C\data\ace.mdb. It does not check that such a share exists, and errors return
    ''' Nothing.
    ''' </summary>
    Public Function ConvertToUNCLocal(ByVal filePath As String) As String
        Try
            Dim fileInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(filePath)
            Dim retval As String = ""
            retval = "\\" & My.Computer.Name & "\" & fileInfo.FullName
            retval = retval.Replace(":", "") 'Get rid of the : in a drive letter
            retval = retval.Replace("$", "")
            Return retval
        Catch
        End Try
    End Function

    Function ConvertToUncPath(ByVal filePath As String) As String
    End Function

    Public Function convertFilePath(ByVal strPath As String) As String

    End Function

End Module
