' Stands in for the Windows API (kernel32, shell32, user32 and the help viewer) on Mono under Linux.
' The same module and names as src/WinAPI.vb, which the build compiles instead on Windows.
Option Explicit On

Imports System.Collections.Generic
Imports System.IO

Module WinAPI
    Private ReadOnly Searches As New Dictionary(Of Integer, Queue(Of String))
    Private NextSearch As Integer = 1

    Sub New()
        ' Mono writes registry values to disk only on a 3-second timer, and End comes sooner after
        ' SaveSettings; Windows writes them at once. Flush the program's keys when the process ends.
        AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf FlushRegistry
    End Sub

    Private Sub FlushRegistry(ByVal sender As Object, ByVal e As EventArgs)
        FlushKey(Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\" & My.Application.Info.ProductName))
    End Sub

    Private Sub FlushKey(ByVal key As Microsoft.Win32.RegistryKey)
        If key Is Nothing Then Return
        For Each sName As String In key.GetSubKeyNames()
            FlushKey(key.OpenSubKey(sName))
        Next
        key.Flush()
        key.Close()
    End Sub

    Public Function GetTickCount() As Integer
        Return Environment.TickCount
    End Function

    ''' <summary>
    ''' Windows reports its real folder; this stub takes WINDIR or falls back to C:\WINDOWS, and
    ''' replaces lpBuffer with a new padded string rather than writing into it.
    ''' </summary>
    Public Function GetWindowsDirectory(ByRef lpBuffer As String, ByVal nSize As Integer) As Integer
        Dim sDir As String = Environment.GetEnvironmentVariable("WINDIR")
        If String.IsNullOrEmpty(sDir) Then sDir = "C:\WINDOWS"
        lpBuffer = sDir & New String(Chr(0), Math.Max(0, nSize - sDir.Length))
        Return sDir.Length
    End Function

    Private Function LocalPath(ByVal sPath As String) As String
        Return sPath.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' Windows also fills in times and sizes; this stub sets only the attributes and the name of
    ''' each entry.
    ''' </summary>
    Public Function FindFirstFile(ByVal lpFileName As String, ByRef lpFindFileData As WIN32_FIND_DATA_LOCAL) As Integer
        Dim sPattern As String = LocalPath(lpFileName)
        Dim sFolder As String = Path.GetDirectoryName(sPattern)
        Dim entries As Queue(Of String)
        Try
            entries = New Queue(Of String)(Directory.GetFileSystemEntries(sFolder, Path.GetFileName(sPattern)))
        Catch
            Return -1
        End Try
        If entries.Count = 0 Then Return -1
        Dim hFind As Integer = NextSearch
        NextSearch += 1
        Searches(hFind) = entries
        FindNextFile(hFind, lpFindFileData)
        Return hFind
    End Function

    Public Function FindNextFile(ByVal hFindFile As Integer, ByRef lpFindFileData As WIN32_FIND_DATA_LOCAL) As Integer
        Dim entries As Queue(Of String) = Nothing
        If Not Searches.TryGetValue(hFindFile, entries) OrElse entries.Count = 0 Then Return 0
        Dim sEntry As String = entries.Dequeue()
        lpFindFileData.dwFileAttributes = CInt(File.GetAttributes(sEntry))
        lpFindFileData.cFileName = Path.GetFileName(sEntry)
        Return 1
    End Function

    Public Function FindClose(ByVal hFindFile As Integer) As Integer
        Return If(Searches.Remove(hFindFile), 1, 0)
    End Function

    ''' <summary>
    ''' Unlike the shell, which asks for confirmation unless dwFlags says otherwise, this stub
    ''' ignores hwnd and dwFlags and deletes the bin folders' contents at once.
    ''' </summary>
    Public Function SHEmptyRecycleBin(ByVal hwnd As Integer, ByVal pszRootPath As String, ByVal dwFlags As Integer) As Integer
        For Each sBin As String In New String() {"Recycler", "$Recycle.Bin"}
            Dim bin As New DirectoryInfo(Path.Combine(LocalPath(pszRootPath), sBin))
            If bin.Exists Then
                For Each entry As FileSystemInfo In bin.GetFileSystemInfos()
                    entry.Attributes = FileAttributes.Normal
                    If TypeOf entry Is DirectoryInfo Then
                        CType(entry, DirectoryInfo).Delete(True)
                    ElseIf String.Equals(entry.Name, "INFO2", StringComparison.OrdinalIgnoreCase) Then
                        ' As on Windows, the emptied bin keeps its (now empty) index file.
                        File.WriteAllBytes(entry.FullName, New Byte() {})
                    Else
                        entry.Delete()
                    End If
                Next
            End If
        Next
        Return 0
    End Function

    ''' <summary>Finds Key=Value under [Section] in an INI file's lines; -1 for the section's end where the key is missing.</summary>
    Private Function FindKey(ByVal lines As List(Of String), ByVal sSection As String, ByVal sKey As String, ByRef nSectionEnd As Integer) As Integer
        Dim inSection As Boolean = False
        nSectionEnd = -1
        For i As Integer = 0 To lines.Count - 1
            Dim sLine As String = lines(i).Trim()
            If sLine.StartsWith("[") Then
                inSection = String.Equals(sLine, "[" & sSection & "]", StringComparison.OrdinalIgnoreCase)
                If inSection Then nSectionEnd = i + 1
            ElseIf inSection Then
                If sLine <> "" Then nSectionEnd = i + 1
                Dim nEq As Integer = sLine.IndexOf("="c)
                If nEq > 0 AndAlso String.Equals(sLine.Substring(0, nEq).Trim(), sKey, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function

    Private Function ReadLines(ByVal lpFileName As String) As List(Of String)
        Dim sFile As String = LocalPath(lpFileName)
        If File.Exists(sFile) Then Return New List(Of String)(File.ReadAllLines(sFile))
        Return New List(Of String)
    End Function

    ''' <summary>
    ''' Unlike Windows, a null key does not list the section's keys here, and quotes around a value
    ''' are kept rather than stripped.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim lines As List(Of String) = ReadLines(lpFileName)
        Dim nSectionEnd As Integer
        Dim nLine As Integer = FindKey(lines, lpApplicationName, lpKeyName, nSectionEnd)
        Dim sValue As String = lpDefault
        If nLine >= 0 Then sValue = lines(nLine).Substring(lines(nLine).IndexOf("="c) + 1).Trim()
        If sValue.Length > nSize - 1 Then sValue = sValue.Substring(0, nSize - 1)
        lpReturnedString = sValue & New String(Chr(0), nSize - sValue.Length)
        Return sValue.Length
    End Function

    ''' <summary>
    ''' On Windows a null lpString deletes the key; this stub writes the key with an empty value
    ''' instead.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim lines As List(Of String) = ReadLines(lpFileName)
        Dim nSectionEnd As Integer
        Dim nLine As Integer = FindKey(lines, lpApplicationName, lpKeyName, nSectionEnd)
        If nLine >= 0 Then
            lines(nLine) = lpKeyName & "=" & lpString
        ElseIf nSectionEnd >= 0 Then
            lines.Insert(nSectionEnd, lpKeyName & "=" & lpString)
        Else
            lines.Add("[" & lpApplicationName & "]")
            lines.Add(lpKeyName & "=" & lpString)
        End If
        File.WriteAllLines(LocalPath(lpFileName), lines.ToArray())
        Return 1
    End Function

    ''' <summary>Stand-in: Linux has no shell window to tell of a change.</summary>
    Public Function SendMessage(ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
        Return 0
    End Function

    ''' <summary>Stand-in: Linux has no HTML Help viewer.</summary>
    Public Function HtmlHelp(ByVal hwndCaller As Integer, ByVal pszFile As String, ByVal uCommand As Integer, ByVal dwData As String) As Integer
        Return 0
    End Function
End Module
