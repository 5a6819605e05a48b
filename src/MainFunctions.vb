' Shared helpers for a Windows Forms shredder. ShredFile overwrites a file's contents in place
' from three module-level buffers and updates progress on ShredderFrm. DeleteFile renames the file
' or directory three times and then removes it permanently. SaveSettings and LoadSettings move the
' form's options to and from the registry through INIRead and INIWrite, and older INI-file readers
' and writers sit beside them. BusyShreddingFlg and KillMeAfterShredFlg are shared state around
' ShredFile; when the second is set, a finished shred also deletes the file and shuts the form
' down. Smaller helpers normalize paths, report free disk space, open help and turn bitmaps into
' icons, and Info2File checks that an INFO2 file in a given folder exists and can be opened.
Option Explicit On 

Imports System
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.Win32

Module MainFunctions
    ''' <summary>
    ''' Size in bytes of every overwrite block and of the FileStream buffer in ShredFile. Each Write
    ''' sends one full block, so a file is always overwritten in whole 32768-byte units.
    ''' </summary>
    Public Const BufferSize As Integer = 32768
    ''' <summary>
    ''' ShredFile sets this True just before it clears attributes and opens a regular file, and sets
    ''' it False again at the shared cleanup label on success or failure. A directory returns before
    ''' it is set.
    ''' </summary>
    Public BusyShreddingFlg As Boolean
    ''' <summary>
    ''' When True, ShredFile follows a finished shred with DeleteFile, RefreshShell and
    ''' frm.ForceShutdown, so the form closes after that one file.
    ''' </summary>
    Public KillMeAfterShredFlg As Boolean

    ''' <summary>
    ''' Block buffers for ShredFile. Each full-mode pass writes BufferF, then Buffer0, then BufferR
    ''' across the whole file, and quick mode writes BufferR alone. Each buffer is exactly
    ''' BufferSize bytes, matching the count passed to Write.
    ''' </summary>
    Public Buffer0() As Byte = New Byte(BufferSize - 1) {}
    Public BufferF() As Byte = New Byte(BufferSize - 1) {}
    Public BufferR() As Byte = New Byte(BufferSize - 1) {}

    ' The Windows folder, set at Load; SearchForFiles and MatchSpec keep its files out of a search.
    Public WinDir As String

    ' The search state that BeginSearch sets and every recursive SearchForFiles call reads.
    Public Structure FILE_PARAMS
        Dim sFileRoot As String
        Dim sFileNameExt As String
        Dim bRecurse As Boolean
        Dim nCount As Integer
        Dim nSearched As Integer
    End Structure
    Public fp As FILE_PARAMS

    ''' <summary>
    ''' Sequential layout with ANSI strings lays the fields out in declaration order, as in the
    ''' Win32 find-data record. The two names are fixed-size character arrays held inline, not
    ''' pointers.
    ''' </summary>
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
    Public Structure WIN32_FIND_DATA_LOCAL
        Dim dwFileAttributes As Integer
        Dim ftCreationTime As System.Runtime.InteropServices.ComTypes.FILETIME
        Dim ftLastAccessTime As System.Runtime.InteropServices.ComTypes.FILETIME
        Dim ftLastWriteTime As System.Runtime.InteropServices.ComTypes.FILETIME
        ''' <summary>
        ''' The 64-bit file size arrives split into a high and a low 32-bit half.
        ''' </summary>
        Dim nFileSizeHigh As Integer
        Dim nFileSizeLow As Integer
        Dim dwReserved0 As Integer
        Dim dwReserved1 As Integer
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> Dim cFileName As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=14)> Dim cAlternate As String
    End Structure

    ''' <summary>
    ''' Distinct single-bit values, so any mix of them can be joined with Or into one flags
    ''' argument.
    ''' </summary>
    Public Const SHERB_NOCONFIRMATION As Integer = &H1
    Public Const SHERB_NOPROGRESSUI As Integer = &H2
    Public Const SHERB_NOSOUND As Integer = &H4

    ' The VB6 colour constants (OLE values) that ColorTranslator.FromOle takes.
    Public Const vbBlue As Integer = &HFF0000
    ''' <summary>
    ''' OLE colours hold red in the low byte and blue in the third byte, so &amp;HFF sets only red
    ''' and &amp;HFF0000 only blue.
    ''' </summary>
    Public Const vbRed As Integer = &HFF

    ''' <summary>
    ''' Returns Nothing when GetHicon or Icon.FromHandle raises, because the handler leaves the
    ''' function without setting a result.
    ''' </summary>
    Public Function CVIcon(ByVal cBitmap As Bitmap) As Icon
        'Converts the passed bitmap into an icon:
        '
        'Dim new_icon As Icon = CVIcon(any_bitmap)

        Dim icon_handle As IntPtr
        On Error GoTo error_handler

        ' Get the Windows handle to the icon.
        icon_handle = cBitmap.GetHicon()

        ' Make and return a new icon.
        CVIcon = Icon.FromHandle(icon_handle)
        Exit Function
error_handler:
    End Function


    ''' <summary>
    ''' Overwrites fName in place and shows progress on frm unless QuietFlg is set. With
    ''' optSecurity1 checked it runs NSAUpDown.Value passes of three sweeps each; otherwise it runs
    ''' one sweep with BufferR. The file itself is removed here only when KillMeAfterShredFlg is
    ''' set.
    ''' </summary>
    Public Sub ShredFile(ByRef fName As String, ByRef QuietFlg As Boolean, ByRef frm As ShredderFrm)
        Dim fLen As Long
        Dim fs As System.IO.FileStream
        Dim recordsLeft As Long
        Dim percentDone, percentStep As Short

        If Not QuietFlg Then
            frm.StatInfoPanel.Text = "Shredding: " + fName
            frm.StatPanelProgress.Visible = True
            frm.StatPanelProgress.Value = 0
        End If

        ' From here every error jumps to DeleteFileError. Success falls through to the same label,
        ' so the cleanup below runs once the file may be open.
        On Error GoTo DeleteFileError

        ' Directories are left to DeleteFile. Returning here skips the cleanup block, which has
        ' nothing to close at this point.
        If ((GetAttr(fName) And FileAttribute.Directory) <> 0) Then
            Exit Sub
        End If

        BusyShreddingFlg = True
        ' Clearing read-only and the other attributes lets the file be opened for writing below.
        Call SetAttr(fName, FileAttribute.Normal)

        ' FileShare.None keeps other processes out of the file during the overwrite. WriteThrough
        ' asks the OS to pass each write on to the disk instead of holding it in cache.
        fs = New FileStream(fName, FileMode.Open, FileAccess.ReadWrite, FileShare.None, BufferSize, FileOptions.WriteThrough)

        If (fs.SafeFileHandle.IsInvalid) Or (fs.SafeFileHandle.IsClosed) Then
            If Not QuietFlg Then
                frm.StatInfoPanel.Text = "Error Opening the file for Shredding: " + fName
            End If
        Else
            ' recordsLeft counts the blocks to write. fLen \ BufferSize plus one covers a trailing
            ' partial block: a 40000-byte file gives 1 + 1 = 2 blocks, or 65536 bytes written, and
            ' an exact 65536-byte file gives 2 + 1 = 3.
            fLen = fs.Length

            'Fix for partial blocks
            recordsLeft = ((fLen \ BufferSize) + 1)

            ' Each pass takes 100 / passes percent, and inside a pass the three sweeps start at 0,
            ' 33 and 67. With 2 passes, the second pass has percentStep 50, and its last BufferR
            ' block gives (33 + 67) / 2 + 50 = 100.
            If frm.optSecurity1.Checked Then
                For j As Int16 = 1 To Convert.ToInt16(frm.NSAUpDown.Value)
                    percentStep = Convert.ToInt16(((j - 1) * (100 / frm.NSAUpDown.Value)))
                    For i As Integer = 1 To recordsLeft
                        percentDone = CType((((i / recordsLeft) * 33) / Convert.ToDouble(frm.NSAUpDown.Value)) + percentStep, Int16)
                        If Not QuietFlg Then
                            If frm.StatPanelProgress.Value <> percentDone Then
                                frm.StatPanelProgress.Value = percentDone
                            End If
                        End If
                        ' DoEvents lets the form repaint and handle input between blocks, since
                        ' this loop runs on the UI thread and would otherwise freeze the progress
                        ' bar.
                        System.Windows.Forms.Application.DoEvents()
                        fs.Write(BufferF, 0, BufferSize)
                    Next
                    ' Rewinding makes the next sweep overwrite the same bytes instead of writing
                    ' on past the end.
                    fs.Position = 0
                    For i As Integer = 1 To recordsLeft
                        percentDone = CType((((i / recordsLeft * 33) + 33) / Convert.ToDouble(frm.NSAUpDown.Value)) + percentStep, Int16)
                        If Not QuietFlg Then
                            If frm.StatPanelProgress.Value <> percentDone Then
                                frm.StatPanelProgress.Value = percentDone
                            End If
                        End If
                        System.Windows.Forms.Application.DoEvents()
                        fs.Write(Buffer0, 0, BufferSize)
                    Next
                    fs.Position = 0
                    For i As Integer = 1 To recordsLeft
                        percentDone = CType((((i / recordsLeft * 33) + 67) / Convert.ToDouble(frm.NSAUpDown.Value)) + percentStep, Int16)
                        If Not QuietFlg Then
                            If frm.StatPanelProgress.Value <> percentDone Then
                                frm.StatPanelProgress.Value = percentDone
                            End If
                        End If
                        System.Windows.Forms.Application.DoEvents()
                        fs.Write(BufferR, 0, BufferSize)
                    Next
                    fs.Position = 0
                Next
            Else
                For i As Integer = 1 To recordsLeft
                    ' In quick mode the last block has i = recordsLeft, which gives exactly 100
                    ' percent.
                    percentDone = CType(((i / recordsLeft) * 100), Int16)
                    If Not QuietFlg Then
                        If frm.StatPanelProgress.Value <> percentDone Then
                            frm.StatPanelProgress.Value = percentDone
                        End If
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    fs.Write(BufferR, 0, BufferSize)
                Next
            End If
        End If

' Both the normal path and every error arrive at this label.
DeleteFileError:
        ' Err is non-zero only after a failure. Only then, and only outside quiet mode, are the
        ' notify icon's balloon title and text set.
        If (Err.LastDllError Or Err.Number) And (Not QuietFlg) Then
            frm.NotifyIcon.BalloonTipTitle = "Incinerator Error"
            frm.NotifyIcon.BalloonTipText = "Failed to Shred: " & fName
        End If
        BusyShreddingFlg = False

        ' fs is still Nothing when the error came before the FileStream was created, so it is
        ' tested before its handle is read.
        If (Not fs Is Nothing) Then
            If (Not (fs.SafeFileHandle.IsInvalid)) And (Not (fs.SafeFileHandle.IsClosed)) Then
                fs.Close()
            End If
        End If

        ' DeleteFile takes fName ByRef and renames it, and GetPathFromName then takes the folder
        ' from the final name, which is the same folder.
        If KillMeAfterShredFlg Then
            DeleteFile(fName)
            RefreshShell(GetPathFromName(fName))
            frm.ForceShutdown()
        End If
    End Sub

    ''' <summary>
    ''' Deletes a file or directory after renaming it three times. Any failure jumps to
    ''' Error_Handler, which clears Err and returns without a message. Because fName is ByRef, the
    ''' caller ends up holding the last random name.
    ''' </summary>
    Public Sub DeleteFile(ByRef fName As String)
        Dim i, j, k As Short
        Dim c As Integer
        Dim fTempName, fNewName, fPath As String
        Dim dInfo As System.IO.DirectoryInfo
        Dim LastPathChar As Short
        On Error GoTo Error_Handler

        ' Dir with every attribute bit also finds hidden, system, read-only and directory entries.
        ' An empty result means nothing by that name exists, and only the parent refresh below
        ' runs.
        fTempName = Dir(fName, FileAttribute.Normal Or _
                               FileAttribute.Archive Or _
                               FileAttribute.Hidden _
                               Or FileAttribute.ReadOnly _
                               Or FileAttribute.System _
                               Or FileAttribute.Directory)
        If Len(fTempName) > 0 Then
            If ((GetAttr(fName) And FileAttribute.Directory) <> 0) Then
                'Process the directory.

                On Error Resume Next
                ' Resume Next makes a failed attribute change non-fatal, so the renames and the
                ' delete are still attempted.
                Call SetAttr(fName & "\", FileAttribute.Normal)

                On Error GoTo Error_Handler
                ' Each round replaces every character after the last backslash with a random
                ' capital letter and keeps the length. C:\x\ab.txt becomes a six-letter name such
                ' as C:\x\QKZMWA, with the dot replaced too.
                For i = 1 To 3
                    Randomize(DateAndTime.Timer)

                    fNewName = fName
                    LastPathChar = CType(InStrRev(fName, "\"), Short)

                    For j = (LastPathChar + 1) To Len(fNewName)
                        ' Rnd lies in [0, 1), so Int(26 * Rnd + 65) stays within the character
                        ' codes of A to Z.
                        k = CType(Int((Asc("Z") - Asc("A") + 1) * Rnd() + Asc("A")), Short)
                        Mid(fNewName, j, 1) = Chr(k)
                    Next
                    ' fName follows each rename, so the next round and the final delete act on the
                    ' current name.
                    Rename(fName, fNewName)
                    fName = fNewName
                Next i
                ' DeleteAllContents removes the directory with everything inside it. Only the
                ' directory's own name was renamed, not its contents.
                My.Computer.FileSystem.DeleteDirectory(fName, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Else
                'Processing a file.

                On Error Resume Next
                Call SetAttr(fName, FileAttribute.Normal)

                On Error GoTo Error_Handler
                For i = 1 To 3
                    Randomize(DateAndTime.Timer)

                    fNewName = fName
                    LastPathChar = CType(InStrRev(fName, "\"), Short)

                    For j = (LastPathChar + 1) To Len(fNewName)
                        k = CType(Int((Asc("Z") - Asc("A") + 1) * Rnd() + Asc("A")), Short)
                        Mid(fNewName, j, 1) = Chr(k)
                    Next
                    Rename(fName, fNewName)
                    fName = fNewName
                Next i
                ' DeletePermanently skips the Recycle Bin. Only error dialogs may appear, and a
                ' user cancel is ignored.
                My.Computer.FileSystem.DeleteFile(fName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)
            End If
        End If

        'Refresh the parent directory if it still exists
        c = fName.LastIndexOf("\")
        ' Mid is 1-based, so taking c + 1 characters keeps the path through the last backslash:
        ' C:\x\AB has c = 4 and gives C:\x\.
        If c >= 0 Then
            fPath = Mid(fName, 1, c + 1)
            If My.Computer.FileSystem.DirectoryExists(fPath) Then
                dInfo = New System.IO.DirectoryInfo(fPath)
                dInfo.Refresh()
            End If
        End If

        Exit Sub
Error_Handler:
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Normalizes sDrive to the letter-colon-backslash form that DriveInfo.Name uses, then returns
    ''' that drive's TotalFreeSpace. A drive that is missing or not ready gives 0. Because sDrive is
    ''' ByRef, the caller's string keeps the added characters: d becomes d:\.
    ''' </summary>
    Public Function GetDiskBytesAvailable(ByRef sDrive As String) As Decimal
        Dim myDrives() As System.IO.DriveInfo
        Dim myDrive As System.IO.DriveInfo

        myDrives = System.IO.DriveInfo.GetDrives()

        If InStr(sDrive, ":") = 0 Then
            'add the : to the drive letter
            sDrive &= ":"
        End If

        If InStr(sDrive, "\") = 0 Then
            'add the \ to the drive letter
            sDrive &= "\"
        End If

        GetDiskBytesAvailable = 0.0

        For Each myDrive In myDrives
            ' Only sDrive is uppercased; DriveInfo names are compared as the system returns them.
            If (myDrive.Name = sDrive.ToUpper()) Then
                If myDrive.IsReady Then
                    GetDiskBytesAvailable = myDrive.TotalFreeSpace
                    Exit Function
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Appends a backslash when none ends the path, so a file name can be concatenated directly. An
    ''' empty path becomes a single backslash.
    ''' </summary>
    Public Function QualifyPath(ByRef sPath As String) As String
        If (Right(sPath, 1) <> "\") Then _
            QualifyPath = sPath & "\" _
        Else _
            QualifyPath = sPath
    End Function

    ''' <summary>
    ''' Trims only from the end, removing any run of spaces and null characters such as those left
    ''' by fixed-size API buffers.
    ''' </summary>
    Public Function TrimNull(ByRef startstr As String) As String
        TrimNull = startstr.TrimEnd(Chr(32), Chr(0))
    End Function

    ''' <summary>
    ''' Writes every option through INIWrite, so the values land in the registry and not at the INI
    ''' path built below. A failed write stops the remaining writes and shows a message, and keys
    ''' already written stay.
    ''' </summary>
    Public Sub SaveSettings(ByRef frm As ShredderFrm)
        Dim i As Int16
        Dim tmpSection, tmpKey, tmpData As String

        On Error GoTo Error_Handler

        Dim AppDirectory As String
        Dim IniFilePath As String
        Dim DriveLetters As String

        AppDirectory = My.Application.Info.DirectoryPath
        IniFilePath = QualifyPath(AppDirectory) & My.Application.Info.ProductName & ".INI"

        If (Dir(IniFilePath, FileAttribute.Normal) <> "") Then
        End If

        If (frm.chkEnabled.Checked) Then
            tmpSection = "General"
            tmpKey = "Shred Enabled"
            tmpData = "True"
            INIWrite(tmpSection, tmpKey, tmpData)
        Else
            tmpSection = "General"
            tmpKey = "Shred Enabled"
            tmpData = "False"
            INIWrite(tmpSection, tmpKey, tmpData)
        End If

        If (frm.chkFilter.Checked) Then
            tmpSection = "General"
            tmpKey = "Filter Enabled"
            tmpData = "True"
            INIWrite(tmpSection, tmpKey, tmpData)
        Else
            tmpSection = "General"
            tmpKey = "Filter Enabled"
            tmpData = "False"
            INIWrite(tmpSection, tmpKey, tmpData)
        End If

        If (frm.ContextMenuMenuItem.Checked) Then
            tmpSection = "General"
            tmpKey = "ContextMenu"
            tmpData = "True"
            INIWrite(tmpSection, tmpKey, tmpData)
        Else
            tmpSection = "General"
            tmpKey = "ContextMenu"
            tmpData = "False"
            INIWrite(tmpSection, tmpKey, tmpData)
        End If

        If (frm.ActivateOnStartMenuItem.Checked) Then
            tmpSection = "General"
            tmpKey = "AutoStart"
            tmpData = "True"
            INIWrite(tmpSection, tmpKey, tmpData)
        Else
            tmpSection = "General"
            tmpKey = "AutoStart"
            tmpData = "False"
            INIWrite(tmpSection, tmpKey, tmpData)
        End If

        If (frm.SplashScreenMenuItem.Checked) Then
            tmpSection = "General"
            tmpKey = "Splash Enabled"
            tmpData = "True"
            INIWrite(tmpSection, tmpKey, tmpData)
        Else
            tmpSection = "General"
            tmpKey = "Splash Enabled"
            tmpData = "False"
            INIWrite(tmpSection, tmpKey, tmpData)
        End If

        If (frm.ShowAdvancedMenuItem.Checked) Then
            tmpSection = "General"
            tmpKey = "DebugMode"
            tmpData = "True"
            INIWrite(tmpSection, tmpKey, tmpData)
        Else
            tmpSection = "General"
            tmpKey = "DebugMode"
            tmpData = "False"
            INIWrite(tmpSection, tmpKey, tmpData)
        End If

        'Create drive list
        DriveLetters = ""
        ' Each listed drive gets an On/Off value keyed by its full item text. LoadSettings
        ' rebuilds those keys as the letter plus :\, so item text is expected in the form C:\.
        For i = 0 To (frm.lstDrives.Items.Count - 1)
            If (frm.lstDrives.Items(i).Checked) Then
                tmpSection = "Drives"
                tmpKey = frm.lstDrives.Items(i).Text
                tmpData = "On"
                INIWrite(tmpSection, tmpKey, tmpData)
            Else
                tmpSection = "Drives"
                tmpKey = frm.lstDrives.Items(i).Text
                tmpData = "Off"
                INIWrite(tmpSection, tmpKey, tmpData)
            End If
            ' Collects the first letter of each listed drive. "C:\" and "D:\" give "CD".
            DriveLetters = DriveLetters & Mid(frm.lstDrives.Items(i).Text, 1, 1)
        Next

        'Save drive list
        tmpSection = "Drives"
        ' Available keeps the letters in list order, and LoadSettings uses a letter's position in
        ' this string as the list index.
        tmpKey = "Available"
        INIWrite(tmpSection, tmpKey, DriveLetters)

        'Save filters
        tmpSection = "Filter"
        ' Count is written so that LoadSettings knows to read the numbered keys 1 to Count.
        tmpKey = "Count"
        tmpData = CStr(frm.lstExt.Items.Count)
        INIWrite(tmpSection, tmpKey, tmpData)

        For i = 0 To (frm.lstExt.Items.Count - 1)
            tmpSection = "Filter"
            tmpKey = CStr(i + 1)
            tmpData = frm.lstExt.Items(i).ToString()
            INIWrite(tmpSection, tmpKey, tmpData)
        Next

        'Save security options
        If frm.optSecurity0.Checked Then
            'Security 0
            tmpSection = "Security"
            tmpKey = "Level"
            tmpData = "Quick"
            INIWrite(tmpSection, tmpKey, tmpData)
            tmpSection = "Security"
            ' Quick mode always stores one pass, whatever NSAUpDown shows.
            tmpKey = "Passes"
            tmpData = "1"
            INIWrite(tmpSection, tmpKey, tmpData)
        Else
            'Security 1
            tmpSection = "Security"
            tmpKey = "Level"
            tmpData = "Full"
            INIWrite(tmpSection, tmpKey, tmpData)
            tmpSection = "Security"
            tmpKey = "Passes"
            tmpData = CStr(frm.NSAUpDown.Value)
            INIWrite(tmpSection, tmpKey, tmpData)
        End If
        Exit Sub
Error_Handler:
        MsgBox("Could not save settings.", MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
    End Sub

    ''' <summary>
    ''' Reads each option with a default for a first run, so an empty registry turns shredding, the
    ''' context menu, auto start, the splash screen and debug mode on and filtering off. An error
    ''' skips the remaining options and SetUpUI and shows a message instead.
    ''' </summary>
    Public Sub LoadSettings(ByRef frm As ShredderFrm)
        Dim i As Int16
        Dim tmpI, tmpSection, tmpKey, tmpDefault, tmpData As String

        On Error GoTo Error_Handler

        'Get general
        tmpSection = "General"
        tmpKey = "Shred Enabled"
        tmpDefault = "True"
        ' Only the exact string True checks the box; any other stored value clears it.
        tmpData = INIRead(tmpSection, tmpKey, tmpDefault)
        If (tmpData = "True") Then
            frm.chkEnabled.Checked = True
        Else
            frm.chkEnabled.Checked = False
        End If

        'Get filtering state
        tmpSection = "General"
        tmpKey = "Filter Enabled"
        tmpDefault = "False"
        tmpData = INIRead(tmpSection, tmpKey, tmpDefault)
        If (tmpData = "True") Then
            frm.chkFilter.Checked = True
        Else
            frm.chkFilter.Checked = False
        End If

        'Get context menu
        tmpSection = "General"
        tmpKey = "ContextMenu"
        tmpDefault = "True"
        tmpData = INIRead(tmpSection, tmpKey, tmpDefault)
        If (tmpData = "True") Then
            frm.ContextMenuMenuItem.Checked = True
        Else
            frm.ContextMenuMenuItem.Checked = False
        End If

        'Get auto start
        tmpSection = "General"
        tmpKey = "AutoStart"
        tmpDefault = "True"
        tmpData = INIRead(tmpSection, tmpKey, tmpDefault)
        If (tmpData = "True") Then
            frm.ActivateOnStartMenuItem.Checked = True
        Else
            frm.ActivateOnStartMenuItem.Checked = False
        End If

        'Get splash screen
        tmpSection = "General"
        tmpKey = "Splash Enabled"
        tmpDefault = "True"
        tmpData = INIRead(tmpSection, tmpKey, tmpDefault)
        If (tmpData = "True") Then
            frm.SplashScreenMenuItem.Checked = True
        Else
            frm.SplashScreenMenuItem.Checked = False
        End If

        'Get advanced debug options
        tmpSection = "General"
        tmpKey = "DebugMode"
        tmpDefault = "True"
        tmpData = INIRead(tmpSection, tmpKey, tmpDefault)
        If (tmpData = "True") Then
            frm.ShowAdvancedMenuItem.Checked = True
        Else
            frm.ShowAdvancedMenuItem.Checked = False
        End If

        'Get drives
        tmpSection = "Drives"
        tmpKey = "Available"
        tmpDefault = ""
        tmpData = INIRead(tmpSection, tmpKey, tmpDefault)

        ' lstDrives must already hold its items in the saved order, because character i of
        ' Available sets item i. More letters than items raise an index error that ends the load.
        For i = 0 To (Len(tmpData) - 1)
            tmpSection = "Drives"
            tmpKey = Mid(tmpData, (i + 1), 1) & ":\"
            tmpDefault = "On"
            tmpI = INIRead(tmpSection, tmpKey, tmpDefault)
            If (tmpI = "On") Then
                frm.lstDrives.Items(i).Checked = True
            Else
                frm.lstDrives.Items(i).Checked = False
            End If
        Next

        'Get filters
        frm.lstExt.Items.Clear()
        tmpSection = "Filter"
        tmpKey = "Count"
        tmpDefault = "0"
        tmpData = INIRead(tmpSection, tmpKey, tmpDefault)

        ' Val turns a missing or non-numeric count into 0, so no filters load. Empty entries are
        ' skipped, so the list can end up shorter than Count.
        For i = 1 To Val(tmpData)
            tmpSection = "Filter"
            tmpKey = CStr(i)
            tmpDefault = ""
            tmpI = INIRead(tmpSection, tmpKey, tmpDefault)
            If (tmpI <> "") Then
                frm.lstExt.Items.Add(tmpI)
            End If
        Next

        'Get security mode
        tmpSection = "Security"
        tmpKey = "Level"
        tmpDefault = "Quick"
        tmpData = INIRead(tmpSection, tmpKey, tmpDefault)
        ' Any value other than Quick selects full mode.
        If (tmpData = "Quick") Then
            frm.optSecurity0.Checked = True
            frm.optSecurity1.Checked = False
        Else
            frm.optSecurity0.Checked = False
            frm.optSecurity1.Checked = True
        End If

        tmpSection = "Security"
        tmpKey = "Passes"
        tmpDefault = "1"
        tmpData = INIRead(tmpSection, tmpKey, tmpDefault)
        ' Val of a non-numeric value gives 0, and a value outside NSAUpDown's range raises, which
        ' skips SetUpUI.
        frm.NSAUpDown.Value = Val(tmpData)

        ' SetUpUI runs last so that it sees every loaded value.
        frm.SetUpUI()

        Exit Sub
Error_Handler:
        MsgBox("Could not load settings.", MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
    End Sub

    ''' <summary>
    ''' Opens the topic named HelpFile plus .htm inside the .chm file in the program folder. An HWND
    ''' of 0 gives the help window no owner.
    ''' </summary>
    Public Sub DisplayHelp(ByRef HelpFile As String)
        Const HH_DISPLAY_TOPIC = &H0

        Dim sTopic, sPath, sHelpFile As String
        Dim HWND As Integer = 0

        ' A HelpFile of intro opens intro.htm.
        sTopic = HelpFile & ".htm"
        sPath = My.Application.Info.DirectoryPath
        sHelpFile = QualifyPath(sPath) & "INCINERATOR.chm"

        HtmlHelp(HWND, sHelpFile, HH_DISPLAY_TOPIC, sTopic)
    End Sub

    Public Function INIRead(ByRef Section As String, ByRef Key As String, Optional ByRef sDefault As String = "") As String
        ' Each Section becomes a subkey under HKEY_CURRENT_USER\Software\Incinerator. sDefault
        ' is returned only when GetValue yields Nothing: no value stored, or no key.
        Dim result As String = CType(Registry.GetValue("HKEY_CURRENT_USER\Software\Incinerator\" & Section, Key, Nothing), String)

        If result Is Nothing Then
            INIRead = sDefault
        Else
            INIRead = result
        End If

        Exit Function
    End Function

    ''' <summary>
    ''' Registry.SetValue creates the section subkey when it is missing and stores Data as a string
    ''' value. The result is always True, and a failure raises to the caller instead.
    ''' </summary>
    Public Function INIWrite(ByRef Section As String, ByRef Key As String, ByRef Data As String) As Boolean
        Registry.SetValue("HKEY_CURRENT_USER\Software\Incinerator\" & Section, Key, Data)

        INIWrite = True
    End Function

    ''' <summary>
    ''' Reads ProductName.INI in the program folder. GetPrivateProfileString returns how many
    ''' characters it copied into the 1024-character buffer, so Mid keeps only those. A count of 0,
    ''' from a missing key or an empty value, falls back to sDefault.
    ''' </summary>
    Public Function INIReadOLD(ByRef Section As String, ByRef Key As String, Optional ByRef sDefault As String = "") As String
        Dim AppDirectory, sFile As String
        Dim BufLen, RetVal As Int16
        Dim ReturnString As String

        AppDirectory = My.Application.Info.DirectoryPath
        sFile = QualifyPath(AppDirectory) & My.Application.Info.ProductName & ".INI"

        BufLen = 1024
        ReturnString = New String(Chr(0), BufLen)
        RetVal = GetPrivateProfileString(Section, Key, "", ReturnString, BufLen, sFile)

        If (RetVal > 0) Then _
            INIReadOLD = Mid(ReturnString, 1, RetVal) _
        Else _
            INIReadOLD = sDefault

        Exit Function
    End Function

    ''' <summary>
    ''' Writes to the same INI file as INIReadOLD. The API's result is not checked, so the function
    ''' returns True whenever no exception occurs.
    ''' </summary>
    Public Function INIWriteOLD(ByRef Section As String, ByRef Key As String, ByRef Data As String) As Boolean
        Dim AppDirectory, sFile As String

        INIWriteOLD = False

        AppDirectory = My.Application.Info.DirectoryPath
        sFile = QualifyPath(AppDirectory) & My.Application.Info.ProductName & ".INI"

        WritePrivateProfileString(Section, Key, Data, sFile)
        INIWriteOLD = True

        Exit Function
    End Function


    ''' <summary>
    ''' Sends one fixed message with SendMessage whatever folderPath holds. ShredFile calls it after
    ''' deleting a file, passing that file's folder.
    ''' </summary>
    Public Sub RefreshShell(ByVal folderPath As String)
        SendMessage(&HFFFF&, 26&, 0&, 0)
    End Sub


    ''' <summary>
    ''' Returns the path through the last backslash, or the whole name when there is none.
    ''' C:\a\b.txt gives C:\a\, and b.txt stays b.txt.
    ''' </summary>
    Function GetPathFromName(ByVal fName As String) As String
        Dim lastSlash As Integer
        Dim dirString As String

        dirString = fName
        lastSlash = fName.LastIndexOf("\")
        If lastSlash >= 0 And lastSlash < Len(fName) Then
            dirString = Mid(fName, 1, lastSlash + 1)
        End If

        GetPathFromName = dirString

    End Function
End Module

Public Class Info2File
    ' Opens the Win2000 RecycleBin INFO2 File.
    '
    ' Dim MyInfo2 as new Info2File
    ' MyInfo2.Open("C:\RECYCLED")

#Region "Info2File Constructor and Destructor Methods"

    Sub New()

    End Sub

#End Region

#Region " Info2File Class Definitions/Methods "

#Region "Info2File - Win2000+ INFO2 Constants"

    ''' <summary>
    ''' Record length passed to FileOpen. BinEntry's fixed strings add up to 4 + 260 + 4 + 4 + 4 +
    ''' 520 = 796, and the Integer ID brings the total to 800.
    ''' </summary>
    Private Const RecSize As Integer = 800

#End Region

#Region "Info2File - Win2000+ INFO2 File Information Structure"

    Private Structure BinEntry
        <VBFixedString(4)> Dim Reserved As String
        <VBFixedString(260)> Dim NameASC As String
        <VBFixedString(4)> Dim RecNum As String
        <VBFixedString(4)> Dim DriveNum As String
        <VBFixedString(4)> Dim DelTime As String
        <VBFixedString(520)> Dim NameUNI As String
        Dim ID As Integer
    End Structure

#End Region

#Region "Info2File - Win2000+ INFO2 File Information Variables"

    Private _MyFileNum As Integer      ' the INFO2 Binary FileId Number

#End Region

#Region "Info2File Main Properties and Methods "

#Region "Info2File.Open(String) As Boolean - Open the INFO2 Binary File "

    ''' <summary>
    ''' Appends a backslash to sPath when one is missing and returns False when no INFO2 file is in
    ''' that folder. Nothing is read from the file.
    ''' </summary>
    Public Function Open(ByVal sPath As String) As Boolean

        Dim i_Test As Boolean
        Dim s_Info2File As String               ' The actual INFO2 File

        Open = False
        If sPath.EndsWith("\") = False Then sPath = sPath & "\"
        s_Info2File = sPath & "INFO2"
        i_Test = My.Computer.FileSystem.FileExists(s_Info2File)
        If Not i_Test Then
            Exit Function '=False
        End If

        ' FreeFile gives an unused file number. The file is opened and closed at once, so the
        ' result says only that it could be opened; a failed open raises to the caller.
        _MyFileNum = FreeFile()
        FileOpen(_MyFileNum, s_Info2File, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.Default, RecSize)
        FileClose(_MyFileNum)
        Open = True

    End Function

#End Region

#End Region

#End Region


End Class
