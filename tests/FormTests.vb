Imports Incinerator

Public Class FormTests
    ''' <summary>
    ''' Constructing a form without showing it still loads its designer resources, and the counts
    ''' fix how many bin and misc images those resources supply.
    ''' </summary>
    <Fact>
    Public Sub EveryFormIsBuiltWithItsResources()
        Using frm As New ShredderFrm()
            Assert.Equal(6, frm.imgBins.Images.Count)
            Assert.Equal(10, frm.imgMisc.Images.Count)
            Assert.NotNull(frm.Icon)
        End Using
        Using frm As New ShredFreeFrm()
            Assert.NotNull(frm.Image1.Image)
        End Using
        Using frm As New SplashFrm()
            Assert.NotNull(frm.BackgroundImage)
        End Using
        Using frm As New AboutFrm()
            Assert.NotNull(frm.BackgroundImage)
        End Using
    End Sub

    <Fact>
    Public Sub TheControlsGetTheirToolTips()
        Using frm As ShredderFrm = NewForm()
            ' SetToolTips fills both ToolTip1 for the controls and the ToolTipText of the
            ' status-bar panels.
            ToolTips.SetToolTips(frm)
            Assert.StartsWith("When this option is checked", frm.ToolTip1.GetToolTip(frm.chkEnabled))
            Assert.Equal("Current activity and status.", frm.StatInfoPanel.ToolTipText)
        End Using
    End Sub
End Class
