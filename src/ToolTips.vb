''' <summary>
''' Attaches hover help text to a ShredderFrm's user label, enable option, drive list, extension
''' filter controls and shred level controls through its ToolTip1 component. Its three status panels
''' get their text through their own ToolTipText property instead. A single call sets every text, so
''' it must come after the form's controls exist.
''' </summary>
Module ToolTips
    ''' <summary>
    ''' frm is only read and never reassigned, so passing it ByRef leaves the caller's variable
    ''' unchanged.
    ''' </summary>
    Public Sub SetToolTips(ByRef frm As ShredderFrm)

        frm.ToolTip1.SetToolTip(frm.labUser, "This is the name of the current logged in user on this system " _
                & " Only the current user's files are protected.")

        frm.ToolTip1.SetToolTip(frm.chkEnabled, "When this option is checked, any files placed in the Recycle bin will be destroyed.  This is subject to any filtering options.")

        frm.ToolTip1.SetToolTip(frm.lstDrives, "This is a list of active hard disks.  Check the ones that you want to be protected. Only selected disks will be protected.")

        frm.ToolTip1.SetToolTip(frm.chkFilter, "When this option is checked, only the file types shown in the Protected Files list will be destroyed.")

        frm.ToolTip1.SetToolTip(frm.txtExtension, "Type in the extensions of the file types that you want to have shredded. Extensions may be of any type or non-zero length. (eg: 'DOC', 'JPEG', 'RX'")

        frm.ToolTip1.SetToolTip(frm.lstExt, "This list displays the extensions of the file types that will be shredded. Only files with these extensions will be destroyed if filtering is on. All other files will be left intact.")

        frm.ToolTip1.SetToolTip(frm.cmdAdd, "Click this button to add the file type extension to the Protected Files list.")

        frm.ToolTip1.SetToolTip(frm.cmdDel, "Click this button to remove the selected file type extension from the Protected Files list.")

        ' These texts only describe the overwrite counts (one for Quick, three per NSA pass) and
        ' enforce nothing, so they must be kept in step with the actual settings by hand.
        frm.ToolTip1.SetToolTip(frm.optSecurity0, "Select this option to perform Quick shredding. Only one overwite will be performed.")

        frm.ToolTip1.SetToolTip(frm.optSecurity1, "Select this option to perform NSA compliant shredding. 3 overwrites will be performed per pass. Multiple passes will give greater security, but slower response.")

        frm.ToolTip1.SetToolTip(frm.NSAUpDown, "Select the number of NSA passes to perform. Each NSA pass performs 3 overwrites. Multiple passes will give greater security, but slower response.")


        ' The status panels are not registered with ToolTip1 and carry their hover text in their
        ' own ToolTipText property.
        frm.StatImagePanel.ToolTipText = "Flashing Green=Ready, Red=Shredding, X=Disabled."

        frm.StatInfoPanel.ToolTipText = "Current activity and status."

        frm.StatPanelProgress.ToolTipText = "Current file shred progress."

    End Sub
End Module
