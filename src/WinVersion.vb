' Classifies the running operating system into a WindowsVer value, using the platform and the
' major and minor version numbers from Environment.OSVersion.
Option Strict Off
Option Explicit On
Module WinVersion

    Public Enum WindowsVer
        WIN_UNSUPPORTED = 0
        WIN_2K = 1
        WIN_XP = 2
        WIN_VISTA = 3
    End Enum

    ''' <summary>
    ''' On Win32NT, version 5.0 gives WIN_2K, 5.1 or 5.2 gives WIN_XP, and any 6.x gives WIN_VISTA.
    ''' Version 10.0 falls through to WIN_UNSUPPORTED, and so does any platform other than Unix or
    ''' Win32NT.
    ''' </summary>
    Function GetWindowsVersion() As WindowsVer
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' Mono on Linux, where stubs/ stands in for the Windows parts, runs as on XP.
            Return WindowsVer.WIN_XP
        ElseIf Environment.OSVersion.Platform <> PlatformID.Win32NT Then
            Return WindowsVer.WIN_UNSUPPORTED
        ElseIf Environment.OSVersion.Version.Major = 5 Then
            If Environment.OSVersion.Version.Minor = 0 Then
                Return WindowsVer.WIN_2K
            Else
                Return WindowsVer.WIN_XP
            End If
        ElseIf Environment.OSVersion.Version.Major = 6 Then
            Return WindowsVer.WIN_VISTA
        Else
            'unknown version
            Return WindowsVer.WIN_UNSUPPORTED
        End If

    End Function
End Module
