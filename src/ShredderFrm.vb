' Runs a tray-resident recycle-bin shredder. Load either shreds the path given on the command line
' and ends the process, or builds one list row and one FileSystemWatcher for each fixed drive's
' recycle-bin folder. Watcher events set WatchStatus, and UI changes set ForceScan. The 100 ms
' tmrWatch tick turns those flags into a rescan: BeginSearch and SearchForFiles fill lstFiles from
' every checked bin, and DestroyFiles shreds and deletes each entry. A separate tmrStatus tick
' keeps the registry bin options, tray icon and status panel in step with chkEnabled and
' BusyShreddingFlg.
Option Explicit On

Imports System.Security.Principal
Imports Microsoft.Win32


Partial Friend Class ShredderFrm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Set by drive, filter, extension and enable changes. tmrWatch_Tick copies it into WatchStatus
	''' and clears it, so the next tick rescans even when no file event has arrived.
	''' </summary>
	Private ForceScan As Boolean
	''' <summary>
	''' True from the end of Load until the first tmrWatch tick finishes. The first scan that finds
	''' files asks the user before shredding, and every later scan shreds without asking.
	''' </summary>
	Private StartUp As Boolean
	''' <summary>
	''' 1 means a rescan is pending and 0 means none. Watcher threads write it in OnFolderChanged,
	''' and tmrWatch_Tick writes it from ForceScan. It is reset to 0 only when a scan actually
	''' starts, so a pending 1 survives while shredding is disabled or busy.
	''' </summary>
	Private WatchStatus As Integer
	
	'Array that stores all of the FileSystemWatchers
    Private FolderWatchers As New ArrayList()

    ''' <summary>
    ''' Limits the recycle-bin options message to once per run, even though tmrStatus calls
    ''' SetRecycleBinOptions on every tick. Load resets it to False.
    ''' </summary>
    Private bRCBinMsgFired As Boolean

    Private Shared m_vb6FormDefInstance As ShredderFrm
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns the shared form, creating a new one when none exists or the last one was disposed.
    ''' m_InitializingDefInstance tells the constructor that this getter is the creator, so the new
    ''' form registers itself before InitializeComponent runs.
    ''' </summary>
    Public Shared Property DefInstance() As ShredderFrm
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New ShredderFrm()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As ShredderFrm)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Registers the new form as the default instance in two cases: when DefInstance is creating
    ''' it, or when its class declares the assembly entry point. A failure in the reflection lookup
    ''' is swallowed, and the form is then simply not registered.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub
	
	
    ''' <summary>
    ''' Watches the bin folder and its subfolders. Only the Changed event is hooked, and the filter
    ''' lets name, attribute and last-write changes raise it. The constructor throws for a folder
    ''' that does not exist, which sends Load to its error handler for that drive.
    ''' </summary>
    Private Sub WatchFolder(ByVal sPath As String)

        'Pass sPath to a new instance of a FileSystemWatcher
        Dim watcher As New System.IO.FileSystemWatcher(sPath)

        'Also watch the subdirectories
        watcher.IncludeSubdirectories = True

        'This is where we specify what types of events we want to respond to
        watcher.NotifyFilter = ( _
            System.IO.NotifyFilters.FileName _
            Or System.IO.NotifyFilters.Attributes _
            Or System.IO.NotifyFilters.LastWrite _
            )

        'Add event handlers
        AddHandler watcher.Changed, AddressOf OnFolderChanged

        'Start watching
        watcher.EnableRaisingEvents = True

        'Add this FileSystemWatcher to the array of FileSystemWatchers
        FolderWatchers.Add(watcher)

        ' The watcher is kept in FolderWatchers, so it stays referenced for the life of the form
        ' and keeps raising events.
        Return

    End Sub

    ''' <summary>
    ''' Raised on a watcher thread, not on the UI thread, so it only sets WatchStatus and leaves the
    ''' scan to tmrWatch. The static busy flag drops any event that arrives while another call is in
    ''' its 50 ms sleep, which folds a burst of changes into one flag set.
    ''' </summary>
    Private Sub OnFolderChanged(ByVal source As Object, _
        ByVal e As System.IO.FileSystemEventArgs)

        Static bIsFolderWatchBusy As Boolean

        'If I am busy already get out.
        If bIsFolderWatchBusy Then
            Return
        End If

        'Mark the object as busy
        bIsFolderWatchBusy = True

        'Sleep the thread
        System.Threading.Thread.Sleep(50)

        'Flag a rescan
        Select Case e.ChangeType
            ' Every change type requests the same full rescan.
            Case Else
                WatchStatus = 1
        End Select

        'Mark this object as not busy
        bIsFolderWatchBusy = False

        Return

    End Sub
	
	
	''' <summary>
	''' Enter in the extension box acts like pressing Add.
	''' </summary>
	Private Sub txtExtension_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtExtension.KeyUp
		If eventArgs.KeyCode = Keys.Return Then
			cmdAdd_Click(cmdAdd, New System.EventArgs())
		End If
	End Sub

	
	''' <summary>
	''' Checking or unchecking a drive requests a rescan on the next tick.
	''' </summary>
	Private Sub lstDrives_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstDrives.ItemChecked
		ForceScan = True
	End Sub

	Private Sub lstDrives_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDrives.SelectedIndexChanged
	End Sub
	
	' CheckedChanged rather than CheckStateChanged: Mono raises only CheckedChanged when code sets Checked.
	Private Sub chkEnabled_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEnabled.CheckedChanged

        ' Does nothing until the list view exists, so setting Checked during start-up skips this
        ' block. SetUpUI applies the same look later in Load.
        If Not lstDrives.Created Then Exit Sub

        ' Disable checkboxes for all bins; the "Global" setting is used.
        If chkEnabled.Checked Then
            lstDrives.HideSelection = False
            lstDrives.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
            lstDrives.CheckBoxes = True
            chkEnabled.ForeColor = System.Drawing.ColorTranslator.FromOle(vbBlue)
            chkEnabled.Text = "Shredding Enabled"
            ShredRecycleBinMenuItem.Enabled = False
            EnableToolStripMenuItem.Checked = True

        Else
            lstDrives.HideSelection = True
            lstDrives.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000011)
            lstDrives.CheckBoxes = False
            chkEnabled.ForeColor = System.Drawing.ColorTranslator.FromOle(vbRed)
            chkEnabled.Text = "Shredding Disabled"
            ShredRecycleBinMenuItem.Enabled = True
            EnableToolStripMenuItem.Checked = False

        End If


        ' Turning shredding on rescans the bins at once instead of waiting for a file event.
        ForceScan = True

    End Sub
	
	''' <summary>
	''' The filter decides both which controls are usable and which files a scan collects, so the
	''' list is rebuilt.
	''' </summary>
	Private Sub chkFilter_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFilter.CheckedChanged
		SetUpUI()
		ForceScan = True
	End Sub
	
	''' <summary>
	''' Delete in the extension list acts like pressing the delete button.
	''' </summary>
	Private Sub lstExt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstExt.KeyDown
		If eventArgs.KeyCode = Keys.Delete Then
			cmdDel_Click(cmdDel, New System.EventArgs())
		End If
	End Sub
	
    ''' <summary>
    ''' The tooltip shows the selected full path, which may be wider than the list.
    ''' </summary>
    Private Sub lstFiles_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFiles.SelectedIndexChanged
        If (lstFiles.SelectedIndex >= 0) Then
            ToolTip1.SetToolTip(lstFiles, lstFiles.SelectedItem.ToString)
        End If
    End Sub

    Private Sub optSecurity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSecurity0.Click
        SetUpUI()
    End Sub

    Private Sub optSecurity1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSecurity0.Click
        SetUpUI()
    End Sub

    Private Sub StatInfoPanel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Toggles through chkEnabled, whose handler updates EnableToolStripMenuItem. The menu check
    ''' therefore reflects the current state.
    ''' </summary>
    Private Sub picEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEnabled.Click

        If EnableToolStripMenuItem.Checked = False Then
            chkEnabled.Checked = True
        Else
            chkEnabled.Checked = False
        End If


    End Sub

    ''' <summary>
    ''' F1 anywhere on the form opens the help file.
    ''' </summary>
    Private Sub ShredderFrm_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If eventArgs.KeyCode = Keys.F1 Then
            HelpTopicsMenuItem_Click(HelpTopicsMenuItem, New System.EventArgs())
        End If
    End Sub

    Private Sub ShredderFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any runtime error jumps to ErrSub, which reports it and resumes at the next statement,
        ' so one failing step does not stop the rest of the load.
        On Error GoTo ErrSub

        bRCBinMsgFired = False

        Dim sCmdLine As String
        Dim TDrive As System.IO.DriveInfo
        Dim LI As System.Windows.Forms.ListViewItem
        Dim Ordinal As Integer
        Dim TDrives As System.IO.DriveInfo()
        Dim ShredOpen As New SplashFrm()
        Dim wId As WindowsIdentity
        Dim oRandom As System.Security.Cryptography.RandomNumberGenerator
        Dim msgResult As Microsoft.VisualBasic.MsgBoxResult
        Dim nLen As Integer
        Dim sSID As String
        Dim sData As String = New String(Chr(0), 255)

        ' The API copies the Windows path into the 255-character buffer and returns its length,
        ' and Mid cuts off the unused null padding. WinDir is what SearchForFiles and MatchSpec
        ' use to skip the Windows folder.
        nLen = GetWindowsDirectory(sData, Len(sData))
        WinDir = Mid(sData, 1, nLen)
        sCmdLine = Command()

        Dim sUser, sBinPath As String

        ' Command-line mode takes the whole argument string as one path. It shreds and deletes
        ' that path, refreshes the shell for its folder and ends without showing the form.
        If Len(sCmdLine) > 0 Then
            msgResult = MsgBox("Are you you want to permanently destroy this item?" & vbNewLine & sCmdLine, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, My.Application.Info.ProductName)
            If msgResult = vbYes Then
                ' For a folder, the recursive search with the filter overridden lists every file
                ' and subfolder. Subfolders are listed after their own contents, so contents are
                ' shredded and deleted before their folder, and the root folder itself goes last.
                If (GetAttr(sCmdLine) And FileAttribute.Directory) Then
                    BeginSearch(sCmdLine, True, True)
                    For Ordinal = 0 To lstFiles.Items.Count - 1
                        ShredFile((lstFiles.Items(Ordinal).ToString), False, Me)
                        DeleteFile((lstFiles.Items(Ordinal).ToString))
                    Next
                    ShredFile(sCmdLine, False, Me)
                    DeleteFile(sCmdLine)
                Else
                    ShredFile(sCmdLine, False, Me)
                    DeleteFile(sCmdLine)
                End If
            End If
            ' Hidden before End, because End stops the process without the form's normal close.
            NotifyIcon.Visible = False
            RefreshShell(GetPathFromName(sCmdLine))
            End
        End If

        ' Only the exact string "True" shows the splash. The watch timer is held off while the
        ' splash is up.
        sData = INIRead("General", "Splash Enabled", "True")
        If sData = "True" Then
            ShredOpen.Show()
            tmrWatch.Enabled = False
            ShredOpen.Visible = True
        End If

        If ShredOpen.Visible Then
            ShredOpen.labStatus.Text = "Loading Main Form"
        End If

        ' The returned array includes the current process. With one other copy running, the array
        ' holds two entries and UBound is 1, so this instance ends.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            MsgBox(String.Concat(My.Application.Info.ProductName, " Already Running."), MsgBoxStyle.Exclamation)
            NotifyIcon.Visible = False
            End
        End If

        If WinVersion.GetWindowsVersion() = WinVersion.WindowsVer.WIN_UNSUPPORTED Then
            MsgBox(String.Concat(My.Application.Info.ProductName, " Does Not Support This Operating System."), MsgBoxStyle.Exclamation)
            NotifyIcon.Visible = False
            End
        End If

        Text = My.Application.Info.ProductName

        If ShredOpen.Visible Then
            ShredOpen.labStatus.Text = "Get Bin Options"
        End If

        ' Copies the current bin registry settings into chkNoMove and chkGlobal before any tick
        ' can overwrite them.
        GetRecycleBinOptions()

        If ShredOpen.Visible Then
            ShredOpen.labStatus.Text = "Get SID"
        End If

        ' The user's SID is part of the per-user bin path on NTFS drives below.
        wId = WindowsIdentity.GetCurrent()

        sUser = wId.Name
        sSID = wId.User.Value
        labSID.Text = sSID
        labUser.Text = sUser

        System.Threading.Thread.Sleep(1)

        If ShredOpen.Visible Then
            ShredOpen.labStatus.Text = "Set Buffers"
        End If

        oRandom = System.Security.Cryptography.RandomNumberGenerator.Create()
        ' BufferR is filled with random bytes once per run, and all BufferSize bytes of BufferF are
        ' set to 255.
        oRandom.GetBytes(BufferR)

        For Ordinal = 0 To BufferSize - 1
            BufferF(Ordinal) = 255
        Next Ordinal


        ' Only fixed drives get a row. The columns are drive, format and bin path. On the Vista
        ' branch, NTFS gives "C:\$Recycle.Bin\<SID>\". Other versions use "C:\Recycler\<SID>\" on
        ' NTFS, and any other format gives "C:\Recycler\". The trailing backslash matters because
        ' SearchForFiles appends "*.*" and file names straight onto this path.
        TDrives = System.IO.DriveInfo.GetDrives
        For Each TDrive In TDrives

            If TDrive.DriveType = System.IO.DriveType.Fixed Then
                LI = lstDrives.Items.Add(TDrive.Name)
                With LI
                    .SubItems.Add(TDrive.DriveFormat)
                    If WinVersion.GetWindowsVersion() = WinVersion.WindowsVer.WIN_VISTA Then
                        Select Case TDrive.DriveFormat
                            Case "NTFS"
                                sBinPath = TDrive.Name & "$Recycle.Bin\" & sSID & "\"
                            Case Else
                                sBinPath = TDrive.Name & "Recycler\"
                        End Select
                    Else
                        Select Case TDrive.DriveFormat
                            Case "NTFS"
                                sBinPath = TDrive.Name & "Recycler\" & sSID & "\"
                            Case Else
                                sBinPath = TDrive.Name & "Recycler\"
                        End Select
                    End If
                    .SubItems.Add(sBinPath)
                    .Checked = True
                    .ImageIndex = 0
                    WatchFolder(sBinPath)
                End With
                LI = Nothing
            End If

        Next

        ' Two 20% columns, with the path column taking the rest minus 8 pixels. For a 400-pixel
        ' list that gives 80, 80 and 232.
        lstDrives.Columns.Item(0).Width = lstDrives.Width * 0.2
        lstDrives.Columns.Item(1).Width = lstDrives.Width * 0.2
        lstDrives.Columns.Item(2).Width = lstDrives.Width - lstDrives.Columns.Item(0).Width - lstDrives.Columns.Item(1).Width - 8

        If ShredOpen.Visible Then
            ShredOpen.labStatus.Text = "Load Settings"
        End If

        ' ShowAdvancedMenuItem is cleared after the settings load, so SetUpUI always starts the
        ' form in the compact 330-pixel layout.
        LoadSettings(Me)
        ShowAdvancedMenuItem.Checked = False

        If ShredOpen.Visible Then
            ShredOpen.labStatus.Text = "Setup UI"
        End If

        SetUpUI()

        ToolTips.SetToolTips(Me)

        If ShredOpen.Visible Then
            ShredOpen.labStatus.Text = "Setup External UI"
        End If

        SetupContextMenu()
        SetupAutoStart()

        ' The form stays hidden and the app lives in the tray until ShowMe is called.
        Me.Visible = False

        ' Pumps messages until the splash is no longer visible. Load does not continue past this
        ' point before then.
        Do While (ShredOpen.Visible)
            Application.DoEvents()
        Loop

        ShredOpen.Hide()
        ShredOpen.Dispose()

        BusyShreddingFlg = False
        KillMeAfterShredFlg = False

        ' Together these make the first tmrWatch tick scan all checked bins and ask before
        ' destroying anything already there.
        ForceScan = True
        StartUp = True


        tmrWatch.Interval() = 100   '1000 = 1 Second(s)
        tmrWatch.Enabled = True

ExitHere:
        Exit Sub
ErrSub:
        ' In command-line mode, error 53 ends the process silently instead of showing the message.
        If (Err.Number = 53) And (Len(sCmdLine) > 0) Then
            End
        End If

        MsgBox("Failed to load Main form." & vbNewLine & "(" & CStr(Err.Number) & ") " & Err.Description, MsgBoxStyle.Critical, My.Application.Info.ProductName)
        ' Execution continues at the statement after the one that failed.
        Resume Next
        Resume ExitHere

    End Sub

    Private Sub ShredderFrm_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub

    ''' <summary>
    ''' Only a user-initiated close asks for confirmation, and other close reasons go straight
    ''' through. While a shred is running, the close is cancelled, KillMeAfterShredFlg is set and
    ''' both close controls are disabled.
    ''' </summary>
    Private Sub ShredderFrm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim msgResult As Microsoft.VisualBasic.MsgBoxResult

        If e.CloseReason = CloseReason.UserClosing Then
            msgResult = MsgBox("Are you sure you want to shutdown " & My.Application.Info.ProductName & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, My.Application.Info.ProductName)
            If msgResult <> vbYes Then
                e.Cancel = True
            End If
        End If

        If BusyShreddingFlg And (e.Cancel = False) Then
            KillMeAfterShredFlg = True
            e.Cancel = True
            StatInfoPanel.Text = "Closing after current shred complete..."
            Me.ControlBox = False
            ShutdownToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub ShredderFrm_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Minimizing hides the window, leaving only the tray icon.
        If Me.WindowState = FormWindowState.Minimized Then Me.Visible = False
    End Sub
	
	
	Private Sub ShredderFrm_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		ForceShutdown()
    End Sub

    ''' <summary>
    ''' Writes the auto-start entry and the settings, hides the tray icon and ends the process. End
    ''' stops everything at once, so this must stay the last step of shutdown.
    ''' </summary>
    Public Sub ForceShutdown()
        SetupContextMenu()
        SetupAutoStart()
        SaveSettings(Me)

        NotifyIcon.Visible = False
        End

    End Sub

	Private Sub NotifyIcon_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon.DoubleClick
		ShowMe()	
	End Sub
	
	''' <summary>
	''' Restores a hidden or minimized form, reapplies the control states and brings it to the
	''' front.
	''' </summary>
	Private Sub ShowMe()
		Activate()
		Me.Visible = True
        ShowInTaskbar = True
        WindowState = System.Windows.Forms.FormWindowState.Normal
		SetUpUI()
		Me.BringToFront()
	End Sub
	
	''' <summary>
	''' Lists entries of sRoot, which must end in "\", through FindFirstFile and FindNextFile. A
	''' handle of -1 means nothing was found. The counters and the recurse flag are the fp fields
	''' set by BeginSearch.
	''' </summary>
	Overloads Private Sub SearchForFiles(ByRef sRoot As String, ByRef OverrideFilter As Boolean)
		Dim Ret As Integer
		Dim WFD As WIN32_FIND_DATA_LOCAL
		
		WFD = New WIN32_FIND_DATA_LOCAL
		
		Ret = FindFirstFile(sRoot & "*.*", WFD)
		
		If Ret <> -1 Then
			Do 
				If (WFD.dwFileAttributes And vbDirectory) = vbDirectory Then
					
					' Skips names starting with '.' (character 46), which covers "." and "..". It
					' also skips subfolders of a folder that lies under WinDir and ends in
					' "TEMP\". For example, with WinDir "C:\WINDOWS", folders inside
					' "C:\WINDOWS\TEMP\" are skipped, while those inside "C:\Recycler\x\" are
					' kept.
					If (Asc(WFD.cFileName) <> 46) And ((UCase(Strings.Left(sRoot, Len(WinDir))) <> UCase(WinDir)) Or (UCase(Strings.Right(sRoot, 5)) <> "TEMP\")) Then
						
						' Recursing before adding the folder puts its contents ahead of it in
						' lstFiles, and that order is the deletion order.
						If fp.bRecurse Then SearchForFiles(sRoot & TrimNull(WFD.cFileName) & "\", OverrideFilter)
						fp.nCount = fp.nCount + 1
						' Folder entries are listed only when the filter is off or overridden.
						If Not chkFilter.Checked Or OverrideFilter Then
							Me.lstFiles.Items.Add(sRoot & Trim(TrimNull(WFD.cFileName)))
						End If
					End If
				Else
					If MatchSpec(WFD.cFileName, fp.sFileRoot, sRoot, OverrideFilter) Then
						fp.nCount = fp.nCount + 1
						Call Me.lstFiles.Items.Add(sRoot & Trim(TrimNull(WFD.cFileName)))
					End If
				End If
				' Counts every entry examined, including those skipped or not matched.
				fp.nSearched = fp.nSearched + 1
			Loop While FindNextFile(Ret, WFD) <> 0
		End If
		
		Call FindClose(Ret)
	End Sub
	
	''' <summary>
	''' Decides whether a file is listed. It returns False for dot names, for desktop.ini and INFO*
	''' files directly in the search root, and for files in a folder under WinDir that is not a TEMP
	''' folder. Otherwise, with the filter active and not overridden, the name must end with a
	''' listed extension; with the filter off or overridden, every remaining file matches.
	''' </summary>
	Public Function MatchSpec(ByRef sFile As String, ByRef sRoot As String, ByRef sCurDir As String, ByRef OverrideFilter As Boolean) As Boolean
		Dim i As Short
		
		MatchSpec = False
		
		' sFile is ByRef, so the trimmed name is written back into the caller's argument.
		sFile = TrimNull(sFile)
		' The root checks join folder and name before comparing. Only the file name is
		' upper-cased, so the folder parts must match exactly as given.
		If Strings.Left(sFile, 1) = "." Or sCurDir & UCase(sFile) = sRoot & "DESKTOP.INI" Or sCurDir & Strings.Left(UCase(sFile), 4) = sRoot & "INFO" Then
		ElseIf (InStr(UCase(sCurDir), UCase(WinDir))) And (Strings.Right(UCase(sCurDir), 5) <> "TEMP\") Then 
		ElseIf chkFilter.Checked And (Not OverrideFilter) Then 
			For i = 0 To lstExt.Items.Count - 1
				' The list holds upper-case entries from cmdAdd, so for example "Report.doc"
				' becomes "REPORT.DOC", whose last three characters match "DOC".
				If UCase(Strings.Right(sFile, Len((lstExt.Items(i).ToString)))) = lstExt.Items(i).ToString Then
					MatchSpec = True
					Exit Function
				End If
			Next 
		Else
			Return True
		End If
		
	End Function
	
	''' <summary>
	''' Resets the fp fields and scans from the qualified path. It does not clear lstFiles, so
	''' callers clear the list once and then call this for each drive. The counters then hold only
	''' the last drive's figures.
	''' </summary>
	Public Sub BeginSearch(ByRef StartPath As String, ByRef bRecurse As Boolean, ByRef OverrideFilter As Boolean)
		fp.sFileRoot = QualifyPath(StartPath)
		fp.sFileNameExt = "*.*"
		fp.bRecurse = bRecurse
		fp.nCount = 0
		fp.nSearched = 0
		Call SearchForFiles(fp.sFileRoot, OverrideFilter)
	End Sub
	
	''' <summary>
	''' Shreds and deletes every listed path in list order and shows the elapsed time from
	''' GetTickCount in seconds. For example, 1500 ms shows as "1.500". The bins are emptied only
	''' when the filter is off, because a filtered scan leaves unmatched files behind.
	''' </summary>
	Private Sub DestroyFiles()
        Dim ln As Short
		Dim Start As Single, Finish As Single
		
		Start = GetTickCount()
        For ln = 0 To lstFiles.Items.Count - 1
            ShredFile(lstFiles.Items(ln).ToString, False, Me)
            DeleteFile((lstFiles.Items(ln).ToString))
        Next 
		
		
		Finish = GetTickCount()
		
		If Not chkFilter.Checked Then EmptyBin()
		BusyShreddingFlg = False
		
        labCount.Text = "Count: " & lstFiles.Items.Count & ", Time: " & Format((Finish - Start) / 1000.0!, "####0.000")
	End Sub
	
	''' <summary>
	''' Empties the bin of each checked drive, passing the drive root such as "C:\" with no
	''' confirmation, progress or sound, then refreshes the shell for that bin path. The API result
	''' is not checked.
	''' </summary>
	Public Sub EmptyBin()
        Dim i As Short
        Dim Ret As Integer

        For i = 0 To lstDrives.Items.Count - 1
            If lstDrives.Items.Item(i).Checked Then
                Ret = SHEmptyRecycleBin(Me.Handle.ToInt32, lstDrives.Items.Item(i).Text, SHERB_NOCONFIRMATION Or SHERB_NOPROGRESSUI Or SHERB_NOSOUND)
                RefreshShell(lstDrives.Items.Item(i).SubItems(2).Text)
            End If
        Next
	End Sub
	
	''' <summary>
	''' Derives enabled states from the check boxes and sets the window height: 520 pixels for the
	''' advanced layout and 330 otherwise, with imgIcon stretched to the client height. Unlike the
	''' chkEnabled handler, it leaves EnableToolStripMenuItem untouched.
	''' </summary>
	Public Sub SetUpUI()
        ' Disable the add/delete buttons, extension edit box, and filter checkbox
        If chkFilter.Checked Then
            _Label_5.Enabled = True
            _Label_6.Enabled = True
            cmdAdd.Enabled = True
            cmdDel.Enabled = True
            txtExtension.Enabled = True
            lstExt.Enabled = True
        Else
            _Label_5.Enabled = False
            _Label_6.Enabled = False
            cmdAdd.Enabled = False
            cmdDel.Enabled = False
            txtExtension.Enabled = False
            lstExt.Enabled = False
        End If

        ' Disable checkboxes for all bins; the "Global" setting is used.
        If chkEnabled.Checked Then
            lstDrives.HideSelection = False
            lstDrives.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
            lstDrives.CheckBoxes = True
            chkEnabled.ForeColor = System.Drawing.ColorTranslator.FromOle(vbBlue)
            chkEnabled.Text = "Shredding Enabled"
            ShredRecycleBinMenuItem.Enabled = False
        Else
            lstDrives.HideSelection = True
            lstDrives.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000011)
            lstDrives.CheckBoxes = False
            chkEnabled.ForeColor = System.Drawing.ColorTranslator.FromOle(vbRed)
            chkEnabled.Text = "Shredding Disabled"
            ShredRecycleBinMenuItem.Enabled = True

        End If


        ' NSAUpDown and its label are usable only when optSecurity0 is not selected.
        If optSecurity0.Checked Then
            _Label_3.Enabled = False
            NSAUpDown.Enabled = False
        Else
            _Label_3.Enabled = True
            NSAUpDown.Enabled = True
        End If

        If ShowAdvancedMenuItem.Checked = True Then

            Me.Height = 520
            imgIcon.Height = Me.ClientSize.Height
        Else
            Me.Height = 330
            imgIcon.Height = Me.ClientSize.Height
        End If
    End Sub

    ''' <summary>
    ''' Writes NukeOnDelete and UseGlobalSettings under the machine BitBucket key from chkNoMove and
    ''' chkGlobal. A value is written only when its current value is nonzero. On the Vista branch
    ''' nothing is written; bForce is set instead, which leads to the one-time message.
    ''' </summary>
    Private Sub SetRecycleBinOptions()
        On Error GoTo ErrH
        Dim nVal As Object
        Dim nTmp As Integer
		
        Dim bForce As Boolean = False
        Dim bVistaOS As Boolean = False
		
		If WinVersion.GetWindowsVersion() = WinVersion.WindowsVer.WIN_VISTA Then
			bVistaOS = True
		End If
		
		If chkNoMove.Checked Then
			nTmp = 1
        Else
            nTmp = 0
		End If

        nVal = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Explorer\BitBucket", "NukeOnDelete", 0)
		' A missing value reads as the default 0 and is left alone.
		If nVal <> 0 Then ' It's working
			If Not bVistaOS Then
				Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Explorer\BitBucket", "NukeOnDelete", nTmp, RegistryValueKind.DWord)
			Else ' Vista
				bForce = True
			End If
		End If
        If chkGlobal.Checked Then
            nTmp = 1
        Else
            nTmp = 0
        End If

        nVal = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Explorer\BitBucket", "UseGlobalSettings", 0)
        If nVal Then ' It's working
            If Not bVistaOS Then
                Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Explorer\BitBucket", "UseGlobalSettings", nTmp, RegistryValueKind.DWord)
            Else
                bForce = True
            End If
        End If

        If bForce And (Not bRCBinMsgFired) Then
            bRCBinMsgFired = True
            MsgBox("Incinerator has determined that some Recycle Bin options have not been set correctly." & vbNewLine & vbNewLine & "Please ensure that the ""Do Not Move Files to the Recycle Bin"" option is NOT selected." & vbNewLine & "If you have multiple drives that use the recycle bin, ensure that the ""Use One Setting For All Drives"" option is selected." & vbNewLine & vbNewLine & "Any files that bypass the Recycle Bin when deleted will not be processed by Incinerator.", MsgBoxStyle.Information)
        End If

        On Error GoTo 0
        Exit Sub

ErrH:
        ' Error 5 resumes at the next statement. Any other error ends the method silently, because
        ' the handler simply falls off its end.
        If Err.Number = 5 Then
            Resume Next
        End If
    End Sub

    ''' <summary>
    ''' Any nonzero registry value checks its box, and a missing value reads as 0 and unchecks it.
    ''' </summary>
    Private Sub GetRecycleBinOptions()
        Dim nTmp As Integer

        If WinVersion.GetWindowsVersion() = WinVersion.WindowsVer.WIN_VISTA Then
        End If
        nTmp = CType(Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Explorer\BitBucket", "NukeOnDelete", 0), Integer)
        If nTmp Then
            chkNoMove.Checked = True
        Else
            chkNoMove.Checked = False
        End If
        nTmp = CType(Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Explorer\BitBucket", "UseGlobalSettings", 0), Integer)
        If nTmp Then
            chkGlobal.Checked = True
        Else
            chkGlobal.Checked = False
        End If
    End Sub
	
	
    Public Sub SetupContextMenu()

        Exit Sub
        If ContextMenuMenuItem.Checked = False Then
            If Err.Number <> 5 Then
                MsgBox("Could not clear Context Menu item.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, My.Application.Info.ProductName)
            End If
        Else
            MsgBox("Could not set Context Menu item.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, My.Application.Info.ProductName)

        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' Adds or removes the current user's Run entry, named by ProductName, that starts this exe.
    ''' The entry is set when ActivateOnStartMenuItem is checked and deleted when it is not and an
    ''' entry exists. Any failure, including a Run key that cannot be opened, shows the matching
    ''' message.
    ''' </summary>
    Public Sub SetupAutoStart()
        On Error GoTo ErrH
        Dim sCmdLine, sKey As String
        Dim regRun As RegistryKey

        regRun = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run\", True)
        ' The path is the exe in the application folder, named after ProductName.
        sCmdLine = QualifyPath(My.Application.Info.DirectoryPath) & My.Application.Info.ProductName & ".Exe"
        sKey = regRun.GetValue(My.Application.Info.ProductName)

        If ActivateOnStartMenuItem.Checked = False Then
            If sKey <> Nothing Then
                regRun.DeleteValue(My.Application.Info.ProductName)

            End If
        Else
            regRun.SetValue(My.Application.Info.ProductName, sCmdLine, RegistryValueKind.String)
        End If
        regRun.Close()
        Exit Sub
ErrH:
        If ActivateOnStartMenuItem.Checked = False Then
            MsgBox("Could not delete Auto Start item.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, My.Application.Info.ProductName)

        Else
            MsgBox("Could not create Auto Start item.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, My.Application.Info.ProductName)
        End If
    End Sub

    ''' <summary>
    ''' Normalizes the text by trimming, dropping one leading dot and upper-casing, so ".doc", "doc"
    ''' and "DOC" all become "DOC". Duplicates are rejected. The text is then selected so the next
    ''' entry can be typed over it.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        Dim bExists As Boolean
        Dim i As Short
        Dim newExt As String

        If Len(txtExtension.Text) = 0 Then Return

        newExt = Trim(txtExtension.Text)

        If Mid(newExt, 1, 1) = "." Then newExt = Mid(newExt, 2)

        ' Check to see if this extension is already in the list.
        bExists = False
        For i = 0 To lstExt.Items.Count - 1
            If lstExt.Items.Item(i).ToString = UCase(newExt) Then
                bExists = True
                Exit For
            End If
        Next

        ' If not - add it.
        If Not bExists Then
            lstExt.Items.Add(UCase(newExt))
            ForceScan = True
        End If

        txtExtension.SelectionStart = 0
        txtExtension.SelectionLength = Len(txtExtension.Text)
        If txtExtension.Enabled Then txtExtension.Focus()
    End Sub

    ''' <summary>
    ''' Keeps a selection after removal at the same index, or at the new last item. For example,
    ''' deleting index 2 of 3 items selects index 1.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim ln As Short
        If lstExt.SelectedIndex = -1 Then Exit Sub
        ln = lstExt.SelectedIndex
        lstExt.Items.RemoveAt(lstExt.SelectedIndex)
        ForceScan = True
        If lstExt.Items.Count - 1 >= ln Then
            lstExt.SetSelected(ln, True)
        ElseIf lstExt.Items.Count = 0 Then
            lstExt.SelectedIndex = -1
        Else
            lstExt.SetSelected(lstExt.Items.Count - 1, True)
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected file without shredding it, then removes it from the list.
    ''' </summary>
    Private Sub cmdNuke_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNuke.Click
        If lstFiles.SelectedIndex >= 0 Then
            DeleteFile(lstFiles.SelectedItem.ToString)
            RefreshShell(GetPathFromName(lstFiles.SelectedItem.ToString))
            lstFiles.Items.RemoveAt(lstFiles.SelectedIndex)
        End If
    End Sub

    Private Sub cmdRefresh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRefresh.Click
        GetRecycleBinOptions()
    End Sub

    ''' <summary>
    ''' Shreds and deletes the selected file. Its entry stays in lstFiles until the next scan clears
    ''' the list.
    ''' </summary>
    Private Sub cmdShred_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShred.Click
        If lstFiles.SelectedIndex >= 0 Then
            ShredFile(lstFiles.SelectedItem.ToString, False, Me)
            DeleteFile(lstFiles.SelectedItem.ToString)
            RefreshShell(GetPathFromName(lstFiles.SelectedItem.ToString))
        End If
    End Sub

    Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
        SetRecycleBinOptions()
    End Sub

    Private Sub SendToTrayMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendToTrayMenuItem.Click
        Me.Hide()
    End Sub

    Private Sub ShutdownMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutdownMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' Both timers stop while the modal dialog is open, so no scan, shred or registry write runs
    ''' alongside it. They restart once ShowDialog returns.
    ''' </summary>
    Private Sub ShredFreeSpaceMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShredFreeSpaceMenuItem.Click
        ' Stop these so we don't conflict.
        tmrWatch.Enabled = False
        tmrStatus.Enabled = False

        With ShredFreeFrm.DefInstance
            .Owner = Me

            .ShowDialog()
        End With

        tmrWatch.Enabled = True
        tmrStatus.Enabled = True

    End Sub

    ''' <summary>
    ''' Flips the check state by hand and then applies it.
    ''' </summary>
    Private Sub ContextMenuMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuMenuItem.Click
        If ContextMenuMenuItem.Checked Then
            ContextMenuMenuItem.Checked = False
        Else
            ContextMenuMenuItem.Checked = True
        End If
        SetupContextMenu()
    End Sub

    ''' <summary>
    ''' Flips the check state, then adds or removes the Run entry to match.
    ''' </summary>
    Private Sub ActivateOnStartMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateOnStartMenuItem.Click
        If ActivateOnStartMenuItem.Checked Then
            ActivateOnStartMenuItem.Checked = False
        Else
            ActivateOnStartMenuItem.Checked = True
        End If
        SetupAutoStart()
    End Sub

    Private Sub SplashScreenMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplashScreenMenuItem.Click
        If SplashScreenMenuItem.Checked Then
            SplashScreenMenuItem.Checked = False
        Else
            SplashScreenMenuItem.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Flips the layout state, and SetUpUI resizes the form to match.
    ''' </summary>
    Private Sub ShowAdvancedMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAdvancedMenuItem.Click
        If ShowAdvancedMenuItem.Checked Then
            ShowAdvancedMenuItem.Checked = False
        Else
            ShowAdvancedMenuItem.Checked = True
        End If
        SetUpUI()
    End Sub

    ''' <summary>
    ''' Opens the help file through its shell association. Any failure, such as a missing file, is
    ''' ignored.
    ''' </summary>
    Private Sub HelpTopicsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpTopicsMenuItem.Click
        On Error Resume Next
        Process.Start(QualifyPath(My.Application.Info.DirectoryPath) & "Incinerator.chm")
        On Error GoTo 0

    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        With AboutFrm.DefInstance
            .Owner = Me
            .Text = "About " & My.Application.Info.ProductName
            .lblVersion.Text = "Version " & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString
            .labWarning.Text = "CAUTION! This application is designed to permanently destroy data on your computer. You assume all risk incurred by the use, or inability to use this product.  View the License for full details."
            .lblCopyright.Text = My.Application.Info.Copyright

            .ShowDialog()
        End With


    End Sub

    ''' <summary>
    ''' Manual shred for when automatic shredding is off. It rebuilds lstFiles from every checked
    ''' bin with the extension filter applied, then runs DestroyFiles.
    ''' </summary>
    Private Sub ShredRecycleBinMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShredRecycleBinMenuItem.Click
        Dim i As Short

        lstFiles.Items.Clear()

        For i = 0 To lstDrives.Items.Count - 1
            If lstDrives.Items.Item(i).Checked Then
                BeginSearch(lstDrives.Items.Item(i).SubItems(2).Text, True, False)
            End If
        Next

        DestroyFiles()

    End Sub

    ''' <summary>
    ''' Mirrors SetUpUI's security rule whenever this option changes.
    ''' </summary>
    Private Sub optSecurity1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSecurity1.CheckedChanged
        If optSecurity1.Checked = True Then
            NSAUpDown.Enabled = True
            _Label_3.Enabled = True
        Else
            NSAUpDown.Enabled = False
            _Label_3.Enabled = False
        End If
    End Sub

    Private Sub tmrStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStatus.Tick

        ' Icons are built once and kept across ticks. Because the checks below compare by
        ' reference, NotifyIcon.Icon is reassigned only when the state changes.
        Static MIco1, MIco2, MIcoC, MIcoT As System.Drawing.Icon
        'Avoid indicator flicker on status change..

        If MIco1 Is Nothing Then
            MIco1 = CVIcon(CType(imgBins.Images.Item(3), System.Drawing.Bitmap))
        End If
        If MIco2 Is Nothing Then
            MIco2 = CVIcon(CType(imgBins.Images.Item(1), System.Drawing.Bitmap))
        End If
        If MIcoC Is Nothing Then
            MIcoC = CVIcon(CType(imgBins.Images.Item(0), System.Drawing.Bitmap))
        End If
        If MIcoT Is Nothing Then
            MIcoT = CVIcon(CType(imgBins.Images.Item(2), System.Drawing.Bitmap))
        End If

        ' Every tick forces the global-setting box on and the no-move box off, then pushes them to
        ' the registry. Any user edit to either box is overwritten at the next tick.
        chkGlobal.Checked = True
        chkNoMove.Checked = False
        SetRecycleBinOptions()


        ' Three states: disabled uses image 3 and the Error mark, monitoring uses image 0 and the
        ' Check mark, and busy shredding uses image 2.
        If BusyShreddingFlg = False Then
            If Not chkEnabled.Checked Then
                StatInfoPanel.Text = "Disabled."

                StatPanelProgress.Visible = False
                StatImagePanel.Image = imgBins.Images.Item(3)

                If NotifyIcon.Icon IsNot MIco1 Then NotifyIcon.Icon = MIco1
                picEnabled.Image = imgMisc.Images.Item("Error")
            Else
                StatInfoPanel.Text = "Monitoring..."

                StatPanelProgress.Visible = False
                picEnabled.Image = imgMisc.Images.Item("Check")
                StatImagePanel.Image = imgBins.Images.Item(0)

                If NotifyIcon.Icon IsNot MIcoC Then NotifyIcon.Icon = MIcoC


                picEnabled.Image = imgMisc.Images.Item("Check")
            End If
        Else
            StatImagePanel.Image = imgBins.Images.Item(2)
            If NotifyIcon.Icon IsNot MIcoT Then NotifyIcon.Icon = MIcoT
            picEnabled.Image = imgMisc.Images.Item("Check")
        End If

        NotifyIcon.Visible = True
    End Sub

    ''' <summary>
    ''' Stops itself first so no tick can re-enter while a scan, shred or message box runs, because
    ''' MsgBox keeps pumping messages. Every path out turns the timer back on.
    ''' </summary>
    Private Sub tmrWatch_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrWatch.Tick

        Dim ln As Short
        Dim msgResult As Short

        tmrWatch.Enabled = False

        If ForceScan Then
            WatchStatus = 1
            ForceScan = False
        End If

        ' A scan starts only when one is pending, shredding is enabled and no shred is running.
        ' Otherwise WatchStatus stays 1 for a later tick.
        If (WatchStatus = 1 And chkEnabled.Checked And Not BusyShreddingFlg) Then
            WatchStatus = 0
            lstFiles.Items.Clear()
            For ln = 0 To lstDrives.Items.Count - 1
                If lstDrives.Items.Item(ln).Checked Then
                    BeginSearch(lstDrives.Items.Item(ln).SubItems(2).Text, True, False)
                End If
            Next

            If lstFiles.Items.Count > 0 Then
                ' Answering No on the first scan turns shredding off and shows the disabled state,
                ' leaving the existing files in the bins.
                If StartUp Then
                    StartUp = False
                    msgResult = MsgBox("There are files already in the Recycle Bin that will be destroyed." & vbNewLine & "Do you want to activate " & My.Application.Info.ProductName & " and destroy them now?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, My.Application.Info.ProductName)
                    If msgResult <> vbYes Then
                        chkEnabled.Checked = False

                        SetUpUI()

                        StatImagePanel.Image = imgBins.Images.Item(3)

                        StatInfoPanel.Text = "Disabled."

                        StatPanelProgress.Visible = False

                        tmrWatch.Enabled = True
                        Exit Sub
                    End If
                End If

                DestroyFiles()

            End If

        End If
        tmrWatch.Enabled = True
        ' After the first tick StartUp is cleared whatever happened, so the question is asked at
        ' most once.
        StartUp = False

        Exit Sub

    End Sub

    Private Sub PropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertiesToolStripMenuItem.Click
        Me.ShowMe()
    End Sub

    ''' <summary>
    ''' Toggles through chkEnabled, whose handler updates this item's check state.
    ''' </summary>
    Private Sub EnableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableToolStripMenuItem.Click
        If EnableToolStripMenuItem.Checked = False Then
            chkEnabled.Checked = True
        Else
            chkEnabled.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Goes through FormClosing, so the user is asked to confirm and a running shred defers the
    ''' close.
    ''' </summary>
    Private Sub ShutdownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutdownToolStripMenuItem.Click
        Me.Close()
    End Sub


End Class
