#Region "Imports"
Imports System.Drawing
#End Region

Friend Class SplashFrm
	Inherits System.Windows.Forms.Form
	
	
	Private Sub SplashFrm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		' SplashDone runs for every key before this test. Only a key whose character code is 0 is
		' marked handled, so other keys still reach default processing.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        SplashDone()
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	
	
	Private Sub SplashFrm_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Click
        SplashDone()
	End Sub
	
	
	
	Private Sub SplashFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'UPGRADE_WARNING: App property App.Copyright has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
		lblCopyright.Text = My.Application.Info.Copyright

		lblVersion.Text = "Version " & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString
		
	End Sub
	
	
	
	
	Private Sub lblCopyright_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCopyright.Click
		SplashDone()
	End Sub
	
	
	
	
	
	Private Sub lblLicenseTo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblLicenseTo.Click
		SplashDone()
	End Sub
	
	
	
	
	
	Private Sub lblPlatform_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		SplashDone()
	End Sub
	
	
	
	
	Private Sub lblVersion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblVersion.Click
        SplashDone()
	End Sub
	
	
	
	
	Private Sub lblWarning_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        SplashDone()
	End Sub
	
	
	
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        SplashDone()
	End Sub
	
	Private Sub SplashDone()
		' Hide keeps the form instance alive, so it can be shown again with its labels already
		' filled.
		Me.Hide()
		Timer1.Enabled = False
	End Sub
	
End Class
