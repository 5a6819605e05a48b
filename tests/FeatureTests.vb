Imports Incinerator

''' <summary>
''' Drives the main window's private handlers through Raise on real temporary folders, then judges
''' each feature by the files, controls and registry values left behind.
''' </summary>
Public Class FeatureTests
    Private Shared Sub WatchTick(ByVal frm As ShredderFrm, ByVal sBin As String)
        ' The bin's watcher reports a change; the next watch tick scans and destroys.
        Raise(frm, "OnFolderChanged", New FileSystemEventArgs(WatcherChangeTypes.Changed, sBin, "INFO2"))
        Raise(frm, "tmrWatch_Tick")
    End Sub

    <Fact>
    Public Sub AChangeInAWatchedBinDestroysWhatItHolds()
        Using frm As ShredderFrm = NewForm()
            frm.chkEnabled.Checked = True
            Dim sBin As String = AddDrive(frm)
            File.WriteAllText(sBin & "a.txt", "secret")
            ' MatchSpec skips desktop.ini at a bin's top level (see RuleTests), so its removal
            ' here comes from emptying the whole bin after the scan.
            File.WriteAllText(sBin & "desktop.ini", "left to EmptyBin")
            ' A nested folder holding a file checks that the scan goes into subfolders and that
            ' the emptied folder is removed too.
            Directory.CreateDirectory(sBin & "Dc1")
            File.WriteAllText(sBin & "Dc1\c.txt", "secret")
            WatchTick(frm, sBin)
            Assert.Empty(Entries(sBin))
        End Using
    End Sub

    <Fact>
    Public Sub TheFilterKeepsOtherTypesAndTheBin()
        Using frm As ShredderFrm = NewForm()
            frm.chkEnabled.Checked = True
            frm.chkFilter.Checked = True
            frm.lstExt.Items.Add("TXT")
            Dim sBin As String = AddDrive(frm)
            File.WriteAllText(sBin & "a.txt", "secret")
            File.WriteAllText(sBin & "b.doc", "kept")
            File.WriteAllText(sBin & "desktop.ini", "kept")
            WatchTick(frm, sBin)
            Assert.Equal(New String() {"b.doc", "desktop.ini"}, Entries(sBin).OrderBy(Function(s) s).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub TheTrayMenuTurnsShreddingOffAndOn()
        Using frm As ShredderFrm = NewForm()
            frm.chkEnabled.Checked = True
            Raise(frm, "EnableToolStripMenuItem_Click")
            Assert.False(frm.chkEnabled.Checked)
            Assert.Equal("Shredding Disabled", frm.chkEnabled.Text)
            Raise(frm, "tmrStatus_Tick")
            Assert.Equal("Disabled.", frm.StatInfoPanel.Text)
            Raise(frm, "EnableToolStripMenuItem_Click")
            Assert.True(frm.chkEnabled.Checked)
            Assert.Equal("Shredding Enabled", frm.chkEnabled.Text)
            Raise(frm, "tmrStatus_Tick")
            Assert.Equal("Monitoring...", frm.StatInfoPanel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheFilterListAddsAndDeletesExtensions()
        Using frm As ShredderFrm = NewForm()
            frm.chkFilter.Checked = True
            ' ".doc" and "doc" both end up as a single DOC: the dot is dropped, the text is
            ' upper-cased and a repeat is not added; Enter in the box adds as the button does.
            frm.txtExtension.Text = ".doc"
            Raise(frm, "cmdAdd_Click")
            frm.txtExtension.Text = "doc"
            Raise(frm, "cmdAdd_Click")
            frm.txtExtension.Text = "txt"
            Raise(frm, "txtExtension_KeyUp", New KeyEventArgs(Keys.Return))
            frm.txtExtension.Text = "xls"
            Raise(frm, "txtExtension_KeyUp", New KeyEventArgs(Keys.Return))
            Assert.Equal(New Object() {"DOC", "TXT", "XLS"}, frm.lstExt.Items.Cast(Of Object)().ToArray())

            ' Index 1 is TXT; after Delete, XLS slides into index 1 and stays selected, so cmdDel
            ' then removes XLS and the selection falls back to DOC at 0.
            frm.lstExt.SelectedIndex = 1
            Raise(frm, "lstExt_KeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Equal(New Object() {"DOC", "XLS"}, frm.lstExt.Items.Cast(Of Object)().ToArray())
            Assert.Equal(1, frm.lstExt.SelectedIndex)
            Raise(frm, "cmdDel_Click")
            Assert.Equal(0, frm.lstExt.SelectedIndex)
        End Using
    End Sub

    ''' <summary>
    ''' Three copies of BufferR end to end, so the 70,000-byte file must come back exactly three
    ''' buffers long and filled with the random pattern.
    ''' </summary>
    Private Shared Function RandomPattern() As Byte()
        Dim expected(3 * MainFunctions.BufferSize - 1) As Byte
        For i As Integer = 0 To 2
            Array.Copy(MainFunctions.BufferR, 0, expected, i * MainFunctions.BufferSize, MainFunctions.BufferSize)
        Next
        Return expected
    End Function

    <Fact>
    Public Sub QuickAndNsaShreddingLeaveTheRandomPattern()
        Using frm As ShredderFrm = NewForm()
            Dim sFile As String = NewFolder() & "f.bin"
            File.WriteAllBytes(sFile, New Byte(69999) {})
            frm.optSecurity0.Checked = True
            MainFunctions.ShredFile(sFile, False, frm)
            Assert.Equal(RandomPattern(), File.ReadAllBytes(sFile))

            File.WriteAllBytes(sFile, New Byte(69999) {})
            frm.optSecurity1.Checked = True
            frm.NSAUpDown.Value = 2
            ' With two NSA passes the last one still writes BufferR, and the progress bar is left
            ' at 100.
            MainFunctions.ShredFile(sFile, False, frm)
            Assert.Equal(RandomPattern(), File.ReadAllBytes(sFile))
            Assert.Equal(100, frm.StatPanelProgress.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ShredRecycleBinNowDestroysTheCheckedBins()
        Using frm As ShredderFrm = NewForm()
            Dim sBin As String = AddDrive(frm)
            ' Monitoring is off, showing that the menu command shreds the checked bins on its own.
            frm.chkEnabled.Checked = False
            File.WriteAllText(sBin & "a.txt", "secret")
            Raise(frm, "ShredRecycleBinMenuItem_Click")
            Assert.Empty(Entries(sBin))
        End Using
    End Sub

    ''' <summary>A second name for the file's bytes, which outlives the deletion of the first.</summary>
    Private Shared Function HardLink(ByVal sFile As String) As String
        Dim sLink As String = sFile & ".link"
        ' ln runs outside Mono's path mapping, so backslashes are turned into slashes and each
        ' path is quoted.
        Process.Start("ln", """" & sFile.Replace("\", "/") & """ """ & sLink.Replace("\", "/") & """").WaitForExit()
        Return sLink
    End Function

    <Fact>
    Public Sub TheFileListShredsOrOnlyDeletesTheSelectedFile()
        Using frm As ShredderFrm = NewForm()
            Dim sFolder As String = NewFolder()
            File.WriteAllText(sFolder & "shred.txt", "secret")
            File.WriteAllText(sFolder & "nuke.txt", "secret")
            Dim sShredLink As String = HardLink(sFolder & "shred.txt")
            Dim sNukeLink As String = HardLink(sFolder & "nuke.txt")

            frm.lstFiles.Items.Add(sFolder & "shred.txt")
            frm.lstFiles.SelectedIndex = 0
            Raise(frm, "cmdShred_Click")
            Assert.False(File.Exists(sFolder & "shred.txt"))
            ' "secret" is six bytes, so only that many are compared, since the shred may write
            ' more.
            Assert.Equal(MainFunctions.BufferR.Take(6).ToArray(), File.ReadAllBytes(sShredLink).Take(6).ToArray())

            frm.lstFiles.Items.Clear()
            frm.lstFiles.Items.Add(sFolder & "nuke.txt")
            frm.lstFiles.SelectedIndex = 0
            Raise(frm, "cmdNuke_Click")
            Assert.False(File.Exists(sFolder & "nuke.txt"))
            Assert.Equal("secret", File.ReadAllText(sNukeLink))
            Assert.Equal(0, frm.lstFiles.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ShredFreeSpaceCleansUpItsTempFiles()
        Dim sFolder As String = NewFolder() & "IncinerateFreeSpace"
        Directory.CreateDirectory(sFolder)
        For i As Integer = 1 To 3
            File.WriteAllText(sFolder & "\TempShred" & i, "x")
        Next
        Using frm As New ShredFreeFrm()
            ' Cleanup is told that three temp files were made, and it must delete TempShred1 to
            ' TempShred3 and then their folder.
            frm.Cleanup(3, sFolder)
        End Using
        Assert.False(Directory.Exists(sFolder))
    End Sub

    Private Shared Function RunEntry() As Object
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            Return key.GetValue("Incinerator")
        End Using
    End Function

    <Fact>
    Public Sub OptionsSetTheRunEntryAndTheFormHeight()
        ' Creating the Run key first keeps OpenSubKey in RunEntry from returning Nothing on a
        ' fresh registry.
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").Close()
        Using frm As ShredderFrm = NewForm()
            ' Starting unchecked, the first click turns start-up on and adds the entry, and the
            ' second turns it off and removes it.
            frm.ActivateOnStartMenuItem.Checked = False
            ' Mono writes a closed key's change to disk 3 seconds later; a key opened anew reads the disk.
            Raise(frm, "ActivateOnStartMenuItem_Click")
            Threading.Thread.Sleep(3500)
            Assert.NotNull(RunEntry())
            Raise(frm, "ActivateOnStartMenuItem_Click")
            Threading.Thread.Sleep(3500)
            Assert.Null(RunEntry())

            frm.ShowAdvancedMenuItem.Checked = False
            Raise(frm, "ShowAdvancedMenuItem_Click")
            Assert.Equal(520, frm.Height)
            Raise(frm, "ShowAdvancedMenuItem_Click")
            Assert.Equal(330, frm.Height)

            ' Apply writes the bin options that the check boxes hold. The open key keeps Mono's reads current.
            Using bin As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\BitBucket")
                bin.SetValue("NukeOnDelete", 0)
                bin.SetValue("UseGlobalSettings", 1)
                ' UseGlobalSettings starts at 1, so reading 0 after Apply proves that the
                ' unchecked chkGlobal was written.
                frm.chkGlobal.Checked = False
                Raise(frm, "cmdApply_Click")
                Assert.Equal(0, bin.GetValue("UseGlobalSettings"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub PublicCallsGiveTheirDocumentedResults()
        Dim sBin As String = NewFolder()
        ' Open reports whether the folder holds an INFO2 file; a 20-byte file of zeros is enough
        ' for true.
        Assert.False(New Info2File().Open(sBin))
        File.WriteAllBytes(sBin & "INFO2", New Byte(19) {})
        Assert.True(New Info2File().Open(sBin))
        Dim sDrive As String = "c"
        ' The drive letter is passed by reference and comes back as "c:\", while the free space
        ' reported here is 0.
        Assert.Equal(0D, MainFunctions.GetDiskBytesAvailable(sDrive))
        Assert.Equal("c:\", sDrive)
        ' The folder part keeps its trailing backslash, and a bare name with no backslash comes
        ' back unchanged.
        Assert.Equal("C:\x\", MainFunctions.GetPathFromName("C:\x\f.txt"))
        Assert.Equal("f.txt", MainFunctions.GetPathFromName("f.txt"))
    End Sub
End Class
