' Fills a drive's free space with temporary files of null characters in a hidden folder at the
' drive root, then shreds and deletes them. OKButton_Click checks the selected drive and asks the
' user to confirm. It then writes numbered files of up to 16 MB in 128 KB chunks until free space
' runs out or CancelFlg is set, handing each closed file to ShredFile. Cleanup then removes
' TempShred1 to TempShredN and the folder. The Cancel button and the write loops share CancelFlg,
' and Application.DoEvents keeps the form responsive during the loops.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO

Friend Class ShredFreeFrm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set True on load and by Cancel, cleared by OKButton_Click before work starts; if it is still
    ''' True at the end, the run is reported as aborted.
    ''' </summary>
    Public CancelFlg As Boolean

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As ShredFreeFrm
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns one shared form, creating a new one whenever none exists or the previous one was
    ''' disposed.
    ''' </summary>
    Public Shared Property DefInstance() As ShredFreeFrm
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New ShredFreeFrm
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As ShredFreeFrm)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region 

    Private Sub butHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butHelp.Click
        ' Help errors are ignored so that a failed help lookup cannot interrupt the form.
        On Error Resume Next
        MainFunctions.DisplayHelp("FreeSpace")
        On Error GoTo 0
    End Sub

    Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
        CancelFlg = True
        ' The write loop checks the flag only between chunks, so the current chunk still finishes;
        ' disabling the button stops repeated clicks in the meantime.
        CancelButton_Renamed.Enabled = False
    End Sub

    Private Sub CloseButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub ShredFreeFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' Sets the idle layout; OKButton_Click swaps these visibilities while shredding runs.
        CancelFlg = True
        OKButton.Enabled = True
        CancelButton_Renamed.Visible = False
        CloseButton.Visible = True
        DriveListBox.Visible = True
        ProgressBar.Visible = False
    End Sub

    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        Dim SelectVal As Short
        CancelFlg = False
        Dim Drive As String
        Dim sTempDir As String
        Dim diArr() As System.IO.DriveInfo
        Dim di As System.IO.DriveInfo
        Dim LTotalSpace As Long
        Dim FreeSpace As Long
        Dim Iter As Short
        Dim NumFiles As Integer
        Dim TempFileSize As Integer
        Dim ShredAmt As Integer
        Dim FileName As String
        Dim FileNo As Short
        Dim PercentDone As Short

        ' Only the first character of the selected item is kept, so an item starting with "c"
        ' becomes "C:\".
        Drive = DriveListBox.SelectedItem.ToString.Trim.ToUpper.Substring(0, 1) & ":\"

        If GetDiskBytesAvailable(Drive) = 0 Then
            SelectVal = MsgBox("The selected drive has no free space to shred." & vbCrLf & _
                                      "If this is a removable media drive, check that a disk is inserted.", _
                                     MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
            Exit Sub
        End If

        diArr = System.IO.DriveInfo.GetDrives()
        For Each di In diArr
            ' A root DriveInfo.Name has the same "X:\" form, so only the selected drive's type is
            ' checked.
            If (di.Name = Drive.ToUpper) Then
                If (di.DriveType <> DriveType.Fixed) And (di.DriveType <> DriveType.Removable) Then
                    SelectVal = MsgBox("Network, CD and DVD drives cannot be selected." & vbCrLf & _
                                     "Only Hard Drives and removable drives such as Floppies " & _
                                     "and USB flash are supported.", MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
                    Exit Sub
                End If
            End If
        Next di

        SelectVal = MsgBox("All free space on the selected drive will be shredded." & vbCrLf & "Are you sure you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, My.Application.Info.ProductName)

        If SelectVal <> MsgBoxResult.Yes Then Exit Sub

        OKButton.Enabled = False
        CancelButton_Renamed.Visible = True
        CloseButton.Visible = False
        DriveListBox.Visible = False
        ProgressBar.Visible = True


        ' From here any runtime error jumps to ShredFreeError, which closes files and still runs
        ' Cleanup.
        On Error GoTo ShredFreeError
        sTempDir = Drive & "IncinerateFreeSpace"
        ' Hidden and System are passed to Dir so that a hidden folder left by an earlier run is
        ' still found instead of being created again.
        If Dir(sTempDir & "", FileAttribute.ReadOnly Or FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System) = "" Then
            MkDir(sTempDir & "")
            SetAttr(sTempDir & "", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
        Else
            SetAttr(sTempDir, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
        End If

        FreeSpace = CLng(GetDiskBytesAvailable(Drive))
        ' The starting free space is kept as the 100% baseline for progress.
        LTotalSpace = FreeSpace
        NumFiles = 0
        PercentDone = 0

        Do While (FreeSpace > 100)

            FreeSpace = CLng(GetDiskBytesAvailable(Drive))
            If FreeSpace <= 0 Then Exit Do


            NumFiles = NumFiles + 1
            TempFileSize = 16777216
            ShredAmt = 131072


            ' Example: with 5,000,000 bytes free, TempFileSize becomes 5,000,000 and gives 38
            ' chunks of 131072 (4,980,736 bytes), and the remainder of 19,264 triggers the tail
            ' write below. With fewer than 131072 bytes free, a single chunk of the whole size is
            ' written.
            If (FreeSpace < TempFileSize) Then TempFileSize = FreeSpace
            If (TempFileSize < ShredAmt) Then ShredAmt = TempFileSize
            If CancelFlg Then Exit Do

            FileName = sTempDir & "\TempShred" & CStr(NumFiles)
            FileNo = FreeFile()
            FileOpen(FileNo, FileName, OpenMode.Output)

            For Iter = 1 To CShort(TempFileSize \ ShredAmt)
                ' Bytes already consumed before this file plus the chunks written so far, over the
                ' baseline. Example: baseline 100 MB, 20 MB consumed, 8 chunks written, giving 21
                ' MB and 21%.
                PercentDone = Int((LTotalSpace - FreeSpace + (Iter * ShredAmt)) / LTotalSpace * 100)
                ProgressBar.Value = PercentDone
                labSelect.Text = "Shredding Free Space - " + Drive.ToUpper + " - " + VB6.Format((LTotalSpace - FreeSpace + Iter * ShredAmt) / 1048576, "0.00") + " of " + VB6.Format(LTotalSpace / 1048576, "0.00") + " Mb ( " & PercentDone & "% )"
                Application.DoEvents()
                ' WriteLine wraps the string in quotes and adds a line ending, so each chunk takes
                ' slightly more than ShredAmt bytes on disk.
                WriteLine(FileNo, New String(vbNullChar, ShredAmt))
                If CancelFlg Then Exit For
            Next Iter
            If TempFileSize Mod ShredAmt <> 0 Then
                ' Free space is read again so the tail fills whatever the drive still reports as
                ' free.
                FreeSpace = CLng(GetDiskBytesAvailable(Drive))
                If FreeSpace > 0 Then WriteLine(FileNo, New String(vbNullChar, CInt(FreeSpace)))
            End If

            FileClose(FileNo)
            ShredFile(FileName, True, Owner)
        Loop


        FileClose() ' close all files
        ' Cleanup runs whether the loop finished or was cancelled, deleting files 1 to NumFiles.
        Cleanup(NumFiles, sTempDir)
        If CancelFlg Then
            MsgBox("Free Space Shredding for " & Drive & " was aborted at " & CStr(PercentDone) & "%", MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
        Else
            MsgBox("Free Space Shredding for " & Drive & " is complete!", MsgBoxStyle.Information, My.Application.Info.ProductName)
        End If
        Close()
        Exit Sub
ShredFreeError:
        ' The error path repeats the normal ending: close all files, clean up, then close the
        ' form.
        FileClose() ' close all files
        MsgBox("Error cleaning disk free space.", MsgBoxStyle.Critical, My.Application.Info.ProductName)
        Cleanup(NumFiles, sTempDir)
        Close()
        Exit Sub


    End Sub

    ''' <summary>
    ''' Deletes the numbered files in order, updating progress after each one, then deletes the
    ''' folder. With Numfiles zero, the loop body never runs, so no division happens. The first
    ''' error stops the deletion and tells the user which folder to remove by hand.
    ''' </summary>
    Public Sub Cleanup(ByRef Numfiles As Integer, ByRef AltFolder As String)
        Dim FileName As String
        Dim Iter As Integer
        Dim PercentDone As Short

        On Error GoTo CleanupError
        For Iter = 1 To Numfiles
            Application.DoEvents()
            ' Example: with 3 files, progress shows 33, 66 and then 100.
            PercentDone = Int(Iter / Numfiles * 100)
            ProgressBar.Value = PercentDone
            labSelect.Text = "Cleaning up: " & PercentDone & "%"
            FileName = AltFolder & "\TempShred" & CStr(Iter)
            DeleteFile(FileName)
        Next Iter

        DeleteFile(AltFolder)
        Exit Sub
CleanupError:
        MsgBox("Error cleaning up temp files. Please manually delete the folder:" & vbCrLf & _
                "   " & AltFolder, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, My.Application.Info.ProductName)
    End Sub
End Class
