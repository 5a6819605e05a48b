Imports Incinerator

Public Class RuleTests
    ''' <summary>
    ''' The bin is fixed at D:\Recycler\, so sCurDir alone decides whether a name sits at the bin's
    ''' top level or deeper.
    ''' </summary>
    Private Shared Function Match(ByVal frm As ShredderFrm, ByVal sFile As String, ByVal sCurDir As String, Optional ByVal bOverride As Boolean = False) As Boolean
        Return frm.MatchSpec(sFile, "D:\Recycler\", sCurDir, bOverride)
    End Function

    <Fact>
    Public Sub MatchSpecSkipsSystemNamesAndTheWindowsFolder()
        Using frm As ShredderFrm = NewForm()
            ' A leading dot is skipped at any depth, but desktop.ini and INFO2 only at the bin's
            ' top level; under WinDir (C:\WINDOWS from NewForm), SYSTEM is skipped while TEMP
            ' matches.
            Assert.False(Match(frm, ".hidden", "D:\Recycler\Dc1\"))
            Assert.False(Match(frm, "desktop.ini", "D:\Recycler\"))
            Assert.True(Match(frm, "desktop.ini", "D:\Recycler\Dc1\"))
            Assert.False(Match(frm, "INFO2", "D:\Recycler\"))
            Assert.True(Match(frm, "INFO2", "D:\Recycler\Dc1\"))
            Assert.False(Match(frm, "a.txt", "C:\WINDOWS\SYSTEM\"))
            Assert.True(Match(frm, "a.txt", "C:\WINDOWS\TEMP\"))
        End Using
    End Sub

    <Fact>
    Public Sub MatchSpecWithTheFilterTestsTheExtensionSuffix()
        Using frm As ShredderFrm = NewForm()
            frm.chkFilter.Checked = True
            frm.lstExt.Items.Add("TXT")
            Assert.True(Match(frm, "a.txt", "D:\Recycler\"))
            ' The extension is tested as a bare suffix, so "aTXT" matches TXT, and bOverride makes
            ' b.doc match despite the filter.
            Assert.True(Match(frm, "aTXT", "D:\Recycler\"))
            Assert.False(Match(frm, "b.doc", "D:\Recycler\"))
            Assert.True(Match(frm, "b.doc", "D:\Recycler\", True))
        End Using
    End Sub

    <Fact>
    Public Sub BeginSearchListsContentsBeforeTheirFolderAndFoldersOnlyUnfiltered()
        Using frm As ShredderFrm = NewForm()
            Dim sRoot As String = NewFolder()
            Directory.CreateDirectory(sRoot & "sub")
            File.WriteAllText(sRoot & "sub\x.txt", "x")
            frm.BeginSearch(sRoot, True, False)
            ' The file is listed before its folder, so a caller working down the list reaches each
            ' folder after it has been emptied.
            Assert.Equal(New Object() {sRoot & "sub\x.txt", sRoot & "sub"}, frm.lstFiles.Items.Cast(Of Object)().ToArray())

            frm.lstFiles.Items.Clear()
            frm.chkFilter.Checked = True
            frm.lstExt.Items.Add("TXT")
            ' A filtered search lists only the matching files, not the folders.
            frm.BeginSearch(sRoot, True, False)
            Assert.Equal(New Object() {sRoot & "sub\x.txt"}, frm.lstFiles.Items.Cast(Of Object)().ToArray())

            frm.lstFiles.Items.Clear()
            ' Setting the third argument to True lists both entries again, even with the filter
            ' on.
            frm.BeginSearch(sRoot, True, True)
            Assert.Equal(2, frm.lstFiles.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub LoadSettingsReadsAnyLevelButQuickAsNsa()
        ' Passes and an empty drive list are written before the form is built; after that, Quick
        ' selects optSecurity0 and any other level, here Garbled, selects optSecurity1.
        MainFunctions.INIWrite("Security", "Passes", "2")
        MainFunctions.INIWrite("Drives", "Available", "")
        Using frm As ShredderFrm = NewForm()
            MainFunctions.INIWrite("Security", "Level", "Quick")
            MainFunctions.LoadSettings(frm)
            Assert.True(frm.optSecurity0.Checked)
            MainFunctions.INIWrite("Security", "Level", "Garbled")
            MainFunctions.LoadSettings(frm)
            Assert.True(frm.optSecurity1.Checked)
        End Using
    End Sub
End Class
