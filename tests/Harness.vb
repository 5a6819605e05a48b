Imports System.Reflection
Imports Incinerator

' The tests share the program's globals (buffers, search state, registry), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Harness
    ''' <summary>Builds the main window as the program does, short of Load.</summary>
    Function NewForm() As ShredderFrm
        Dim frm As New ShredderFrm()
        ' Load would ask and report (a MsgBox); without it, Show creates the controls as the start does.
        GetType(Form).GetEvent("Load").RemoveEventHandler(frm, [Delegate].CreateDelegate(GetType(EventHandler), frm, "ShredderFrm_Load"))
        frm.Show()
        ' What Load sets up before any shredding: the Windows folder and the overwrite patterns.
        MainFunctions.WinDir = "C:\WINDOWS"
        System.Security.Cryptography.RandomNumberGenerator.Create().GetBytes(MainFunctions.BufferR)
        For i As Integer = 0 To MainFunctions.BufferSize - 1
            MainFunctions.BufferF(i) = 255
        Next
        Return frm
    End Function

    ''' <summary>Calls a private event handler of the form, as its control would.</summary>
    Sub Raise(ByVal target As Object, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {Nothing, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>A new temporary folder in the program's backslash form, ending in "\".</summary>
    Function NewFolder() As String
        Dim sPath As String = "/tmp\" & Guid.NewGuid().ToString("N") & "\"
        Directory.CreateDirectory(sPath)
        Return sPath
    End Function

    ''' <summary>Lists a temporary folder as a checked fixed drive whose bin is its Recycler\ folder.</summary>
    Function AddDrive(ByVal frm As ShredderFrm) As String
        Dim sRoot As String = NewFolder()
        Directory.CreateDirectory(sRoot & "Recycler")
        Dim item As ListViewItem = frm.lstDrives.Items.Add(sRoot)
        item.SubItems.Add("ext")
        item.SubItems.Add(sRoot & "Recycler\")
        item.Checked = True
        Return sRoot & "Recycler\"
    End Function

    Function Entries(ByVal sFolder As String) As String()
        Return Directory.GetFileSystemEntries(sFolder).Select(Function(s) Path.GetFileName(s)).ToArray()
    End Function
End Module
