' Runs the About dialog: one handler closes it, another opens the license document stored beside
' the executable in the program associated with its type, a link label starts the mail client, and
' a help handler shows the "About" topic.
Partial Friend Class AboutFrm

   Private Sub butHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
       ' Any error raised while showing help is skipped, and normal error handling resumes right
       ' after.
       On Error Resume Next
       DisplayHelp("About")
       On Error GoTo 0
   End Sub

   Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
       Me.Close()
   End Sub

   Private Sub butLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLicense.Click
       Dim licensefile As String
       licensefile = QualifyPath(My.Application.Info.DirectoryPath) & "Incinerator License.rtf"
       ' The existence check turns a missing license file into a message box instead of a
       ' Process.Start exception.
       If System.IO.File.Exists(licensefile) Then
           Call System.Diagnostics.Process.Start(QualifyPath(My.Application.Info.DirectoryPath) & "Incinerator License.rtf")
       Else
           MsgBox("Could Not File License File.", MsgBoxStyle.Exclamation)
       End If

   End Sub

   Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
       System.Diagnostics.Process.Start("mailto:support@mail.example")
   End Sub
End Class
