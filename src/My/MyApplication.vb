Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Namespace My

    ''' <summary>
    '''   Represents the application.
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            ' Several copies of the program may run at the same time.
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            ' The process keeps running until every open form closes, not only the main window.
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

#Region " Code Added to Support Startup Forms "

        ''' <summary>
        ''' Creates the form that is used as the main form at startup.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Incinerator.ShredderFrm
        End Sub

#End Region

    End Class

End Namespace
