Imports Incinerator

Public Class StoreTests
    <Fact>
    Public Sub IniFileStoreGivesBackWhatWasWritten()
        ' A fresh key for each run keeps a value left by an earlier run from passing the read, and
        ' a missing key gives back the default.
        Dim sKey As String = "Key" & Guid.NewGuid().ToString("N")
        Assert.True(MainFunctions.INIWriteOLD("Tests", sKey, "Value 1"))
        Assert.Equal("Value 1", MainFunctions.INIReadOLD("Tests", sKey, "none"))
        Assert.Equal("none", MainFunctions.INIReadOLD("Tests", sKey & "missing", "none"))
    End Sub

    <Fact>
    Public Sub DeleteFileRemovesFilesAndFoldersAndLeavesMissingPathsAlone()
        ' The program's paths use backslashes, as on Windows (MONO_IOMAP=all maps them).
        Dim sRoot As String = "/tmp\" & Guid.NewGuid().ToString("N")
        Directory.CreateDirectory(sRoot & "\sub")
        File.WriteAllText(sRoot & "\sub\inner.txt", "x")
        Dim sFile As String = "/tmp\" & Guid.NewGuid().ToString("N") & ".txt"
        File.WriteAllText(sFile, "x")

        MainFunctions.DeleteFile(sFile)
        Assert.False(File.Exists(sFile))
        MainFunctions.DeleteFile(sRoot)
        Assert.False(Directory.Exists(sRoot))
        ' sMissing names a path that never existed, and the check below shows that deleting it
        ' creates nothing.
        Dim sMissing As String = sRoot & "missing"
        MainFunctions.DeleteFile(sMissing)
        ' Substring(5) drops the "/tmp\" prefix and leaves the GUID, so the pattern matches both
        ' sRoot and sMissing by name.
        Assert.Equal(0, Directory.GetFileSystemEntries("/tmp", sRoot.Substring(5) & "*").Length)
    End Sub
End Class
