Imports Incinerator

Public Class SettingsTests
    <Fact>
    Public Sub SavedSettingsAreLoadedIntoANewWindow()
        ' Neither form is shown, so Load never runs, and the settings pass only through
        ' SaveSettings and LoadSettings.
        Using saved As New ShredderFrm()
            saved.chkEnabled.Checked = True
            saved.chkFilter.Checked = True
            ' The extensions must come back in the same order they were saved.
            saved.lstExt.Items.AddRange(New Object() {"DOC", "TXT"})
            saved.optSecurity1.Checked = True
            saved.NSAUpDown.Value = 3
            saved.ContextMenuMenuItem.Checked = False
            saved.ActivateOnStartMenuItem.Checked = True
            saved.SplashScreenMenuItem.Checked = False
            saved.ShowAdvancedMenuItem.Checked = True
            MainFunctions.SaveSettings(saved)
        End Using
        Using loaded As New ShredderFrm()
            ' The box is cleared first, so a checked box afterwards must come from the saved
            ' value.
            loaded.chkEnabled.Checked = False
            MainFunctions.LoadSettings(loaded)
            Assert.True(loaded.chkEnabled.Checked)
            Assert.True(loaded.chkFilter.Checked)
            Assert.Equal(New Object() {"DOC", "TXT"}, loaded.lstExt.Items.Cast(Of Object)().ToArray())
            Assert.True(loaded.optSecurity1.Checked)
            ' NumericUpDown.Value is a Decimal, hence 3D.
            Assert.Equal(3D, loaded.NSAUpDown.Value)
            Assert.False(loaded.ContextMenuMenuItem.Checked)
            Assert.True(loaded.ActivateOnStartMenuItem.Checked)
            Assert.False(loaded.SplashScreenMenuItem.Checked)
            Assert.True(loaded.ShowAdvancedMenuItem.Checked)
        End Using
    End Sub
End Class
