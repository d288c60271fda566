' Fills the property grid and builds the msiexec command preview for the form. Preset menu
' handlers each pass a property name and a fixed value to Addmenutotable, which appends a row to
' Propertytable. NewMenu_Click takes the name from the clicked menu item and reads that property's
' current value out of the package named in txtfilename. When the finish panel becomes visible,
' pnlfinish_VisibleChanged assembles richcommand from the mode, file, transform, property, log,
' restart and display strings held in the form's fields, choosing the parts by which action radio
' button is checked. checkvendorprop tests whether a name uses only uppercase letters, digits and
' underscores.
Partial Public Class Main1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans each character and returns False at the first one outside uppercase A–Z, digits 0–9
    ''' and underscore; reaching the end returns True. An empty string therefore passes, "MY_PROP1"
    ''' passes, and "MyProp" fails at the lowercase "y".
    ''' </summary>
    Private Function checkvendorprop(ByVal vendorprop As String) As Boolean
        For Each character As String In vendorprop
            ' The empty Case arms match the allowed characters and do nothing, so only Case Else
            ' ends the scan early.
            Select Case character 'Checks for illegal characters
                Case "A"
                Case "B"
                Case "C"
                Case "D"
                Case "E"
                Case "F"
                Case "G"
                Case "H"
                Case "I"
                Case "J"
                Case "K"
                Case "L"
                Case "M"
                Case "N"
                Case "O"
                Case "P"
                Case "Q"
                Case "R"
                Case "S"
                Case "T"
                Case "U"
                Case "V"
                Case "W"
                Case "X"
                Case "Y"
                Case "Z"
                Case "0"
                Case "1"
                Case "2"
                Case "3"
                Case "4"
                Case "5"
                Case "6"
                Case "7"
                Case "8"
                Case "9"
                Case "_"
                ' Lowercase letters, spaces and any punctuation other than underscore all land
                ' here.
                Case Else
                    Return False
            End Select
        Next
        Return True
    End Function
    ''' <summary>
    ''' Adds a row named after the clicked menu item and fills its value from the package's Property
    ''' table. With no Handles clause, this runs only for menu items whose Click event is wired to
    ''' it with AddHandler.
    ''' </summary>
    Private Sub NewMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Propertytable.Rows.Add()
        BtnPropertyRemove.Enabled = True
        ' The implicit conversion expects the sender to be a ToolStripMenuItem; its Text is used
        ' as the property name.
        Dim thismenu As ToolStripMenuItem = sender
        ' The name is written to column 0 before the lookup starts, so the row keeps its name even
        ' when the lookup fails.
        Propertytable.Item(0, Propertytable.Rows.Count() - 1).Value = thismenu.Text
        Try
            Dim WI As Object
            ' Late-bound COM automation object, so every call on WI, WIdb, ExView and the records
            ' is resolved at run time.
            WI = CreateObject("WindowsInstaller.Installer")
            Dim WIdb As Object
            ' Opens the package path in txtfilename with open mode 0, the read-only mode of the
            ' Windows Installer automation interface.
            WIdb = WI.OpenDatabase(txtfilename.Text, 0)
            Dim ExView As Object
            ' The ? marker is bound to field 1 of the record passed to Execute, so the property
            ' name is never spliced into the SQL text.
            ExView = WIdb.OpenView("SELECT `Value` FROM `Property` WHERE `Property` = ?")
            Dim ParamRecord As Object
            ParamRecord = WI.CreateRecord(1)
            ParamRecord.StringData(1) = thismenu.Text
            ExView.Execute(ParamRecord)
            Dim ExRecord As Object
            ' Fetch returns the first matching row, or Nothing when the Property table has no
            ' entry for that name; the StringData call below then throws, and the Catch leaves the
            ' value cell empty.
            ExRecord = ExView.fetch()
            ExView.Close()
            ' Field 1 of the fetched record holds the Value column, the only column selected.
            Propertytable.Item(1, Propertytable.Rows.Count() - 1).Value = ExRecord.stringdata(1)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the command preview each time the finish panel is shown; hiding the panel leaves
    ''' the text unchanged.
    ''' </summary>
    Private Sub pnlfinish_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlfinish.VisibleChanged
        If pnlfinish.Visible = True Then
            chkremovefilepaths.Checked = False
            ' Clearing the text first means the box stays empty when no action radio button
            ' matches.
            richcommand.Text = Nothing
        End If
        If pnlfinish.Visible = True Then
            ' Each action branch starts richcommand over with an assignment rather than appending,
            ' so if several branches matched, the last one in this sequence would decide the text.
            If RadioInstall.Checked = True Then
                ' Install order is mode, package, TRANSFORMS=, properties, log, restart, display.
                ' A String compared with Nothing by <> in VB also treats an empty string as
                ' Nothing, so empty optional parts are skipped instead of adding extra spaces.
                richcommand.Text = "msiexec " & strmode & " " & strfilename
                If strtransforms <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & "TRANSFORMS=" & strtransforms
                End If
                If strproperties <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strproperties
                End If
                If strlog <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strlog
                End If
                ' Restart and display are appended unconditionally, so an empty value still leaves
                ' a trailing space.
                richcommand.Text = richcommand.Text & " " & strrestart
                richcommand.Text = richcommand.Text & " " & strdisplay
            End If

            ' Administrative follows the install order but appends no restart option.
            If RadioAdministrative.Checked = True Then
                richcommand.Text = "msiexec " & strmode & " " & strfilename
                If strtransforms <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & "TRANSFORMS=" & strtransforms
                End If
                If strproperties <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strproperties
                End If
                If strlog <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strlog
                End If
                richcommand.Text = richcommand.Text & " " & strdisplay
            End If

            If RadioRepair.Checked = True Then
                ' strrepair is joined to strmode with no space, so the mode switch and the repair
                ' flags form a single token; transforms are not used in this branch.
                richcommand.Text = "msiexec " & strmode & strrepair & " " & strfilename
                If strproperties <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strproperties
                End If
                If strlog <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strlog
                End If
                richcommand.Text = richcommand.Text & " " & strrestart
                richcommand.Text = richcommand.Text & " " & strdisplay
            End If

            ' The msi flag splits uninstall into two forms: this one names only strfilename, the
            ' other also adds a /package switch.
            If RadioUninstall.Checked = True And msi = True Then
                richcommand.Text = "msiexec " & strmode & " " & strfilename
                If strproperties <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strproperties
                End If
                If strlog <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strlog
                End If
                richcommand.Text = richcommand.Text & " " & strrestart
                richcommand.Text = richcommand.Text & " " & strdisplay
            End If

            If RadioUninstall.Checked = True And msi = False Then
                richcommand.Text = "msiexec " & strmode & " " & strfilename
                ' Chr(34) wraps stroriginalmsi in double quotes so a path containing spaces stays
                ' one argument.
                richcommand.Text = richcommand.Text & " " & "/package " & Chr(34) & stroriginalmsi & Chr(34)
                If strproperties <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strproperties
                End If
                If strlog <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strlog
                End If
                richcommand.Text = richcommand.Text & " " & strrestart
                richcommand.Text = richcommand.Text & " " & strdisplay
            End If

            If RadioAdvertise.Checked = True Then
                ' Advertise joins stradvertiseto directly onto the mode and passes transforms with
                ' a separate /t switch instead of TRANSFORMS=.
                richcommand.Text = "msiexec " & strmode & stradvertiseto & " " & strfilename
                If strtransforms <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & "/t" & " " & strtransforms
                End If
                ' The language option is appended only in the advertise branch.
                If strlanguage <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strlanguage
                End If
                If strproperties <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strproperties
                End If
                If strlog <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strlog
                End If
                richcommand.Text = richcommand.Text & " " & strrestart
                richcommand.Text = richcommand.Text & " " & strdisplay
            End If

            If RadioUpdate.Checked = True Then
                ' Update names strupdates rather than strfilename as its target, and takes no
                ' transforms.
                richcommand.Text = "msiexec " & strmode & " " & strupdates
                If strproperties <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strproperties
                End If
                If strlog <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strlog
                End If
                richcommand.Text = richcommand.Text & " " & strrestart
                richcommand.Text = richcommand.Text & " " & strdisplay
            End If

            ' Register and unregister use only the mode and the file name; properties, log,
            ' restart and display are all ignored.
            If RadioRegister.Checked = True Then
                richcommand.Text = "msiexec " & strmode & " " & strfilename
            End If

            If RadioUnregister.Checked = True Then
                richcommand.Text = "msiexec " & strmode & " " & strfilename
            End If
        End If

    End Sub
    Private Sub WindowsInstallerHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WindowsInstallerHelpToolStripMenuItem.Click
        ' Starts Internet Explorer with a fixed help address; nothing here catches the exception
        ' Process.Start raises if the executable cannot be launched.
        Process.Start("iexplore.exe", "http://technet2.microsoft.com/WindowsServer/en/library/9361d377-9011-4e21-8011-db371fa220ba1033.mspx?mfr=true")
    End Sub

    Private Sub WindowsInstallerPropertyReferenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WindowsInstallerPropertyReferenceToolStripMenuItem.Click
        Process.Start("iexplore.exe", "http://support.microsoft.com/?kbid=230781")
    End Sub


    Private Sub ListFeaturesToBeInstalledLocallyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListFeaturesToBeInstalledLocallyToolStripMenuItem.Click
        ' The value written to the cell is fixed comma-separated text.
        Addmenutotable("ADDLOCAL", "feature1,feature2,ALL")
    End Sub
    ''' <summary>
    ''' Shared by every preset menu handler: appends a grid row with the property name in column 0
    ''' and the value in column 1. It does not check for an existing row with the same name, so
    ''' repeated clicks add duplicate rows.
    ''' </summary>
    Private Sub Addmenutotable(ByVal propertyname As String, ByVal propertyvalue As String)
        Propertytable.Rows.Add()
        ' The grid now holds at least one row, so the remove button is switched on.
        BtnPropertyRemove.Enabled = True
        ' Rows.Count()-1 addresses the last row in the grid, which this code treats as the row
        ' just added.
        Propertytable.Item(0, Propertytable.Rows.Count() - 1).Value = propertyname
        Propertytable.Item(1, Propertytable.Rows.Count() - 1).Value = propertyvalue
    End Sub

    Private Sub ListFeaturesToBeAdvertisedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListFeaturesToBeAdvertisedToolStripMenuItem.Click
        Addmenutotable("ADVERTISE", "feature1,feature2,ALL")
    End Sub


    Private Sub ListFeaturesToBeInstalledInTheirDefaultConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListFeaturesToBeInstalledInTheirDefaultConfigurationToolStripMenuItem.Click
        Addmenutotable("ADDDEFAULT", "feature1,feature2,ALL")
    End Sub

    Private Sub ListFeaturesToRunFromSourceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListFeaturesToRunFromSourceToolStripMenuItem.Click
        Addmenutotable("ADDSOURCE", "feature1,feature2,ALL")
    End Sub


    Private Sub ListFeaturesToBeRemovedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListFeaturesToBeRemovedToolStripMenuItem.Click
        Addmenutotable("REMOVE", "feature1,feature2,ALL")
    End Sub

    Private Sub ListFeaturesToBeReinstalledToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListFeaturesToBeReinstalledToolStripMenuItem.Click
        Addmenutotable("REINSTALL", "feature1,feature2,ALL")
    End Sub

    Private Sub SetReinstallModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetReinstallModeToolStripMenuItem.Click
        ' REINSTALLMODE receives its four letters as one value.
        Addmenutotable("REINSTALLMODE", "omus")
    End Sub

    Private Sub ListComponentsIDsToBeInstalledLocallyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListComponentsIDsToBeInstalledLocallyToolStripMenuItem.Click
        ' Both component IDs are written in braces inside one comma-separated value, followed by
        ' ALL.
        Addmenutotable("COMPADDLOCAL", "{F904B086-8CFA-4B53-ACF9-386357D4763B},{F904B086-8CFA-4B53-ACF9-386357D68EB5},ALL")
    End Sub

    Private Sub ListComponentIDsToRunFromSourceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListComponentIDsToRunFromSourceToolStripMenuItem.Click
        Addmenutotable("COMPADDSOURCE", "{F904B086-8CFA-4B53-ACF9-386357D4763B},{F904B086-8CFA-4B53-ACF9-386357D68EB5},ALL")
    End Sub

    Private Sub ListFileKeysToBeInstalledLocallyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListFileKeysToBeInstalledLocallyToolStripMenuItem.Click
        Addmenutotable("FILEADDLOCAL", "file1,file2,ALL")
    End Sub

    Private Sub ListFileKeysToBeRunFromSourceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListFileKeysToBeRunFromSourceToolStripMenuItem.Click
        Addmenutotable("FILEADDSOURCE", "file1,file2,ALL")
    End Sub

    Private Sub SetInitialActionAfterTheInstallerIsInitialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetInitialActionAfterTheInstallerIsInitialToolStripMenuItem.Click
        Addmenutotable("ACTION", "install")
    End Sub

    Private Sub InstallForAllUsersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallForAllUsersToolStripMenuItem.Click
        ' This handler and the individual-user handler both write ALLUSERS; choosing both leaves
        ' two ALLUSERS rows in the grid.
        Addmenutotable("ALLUSERS", "2")
    End Sub

    Private Sub InstallForIndividualUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallForIndividualUserToolStripMenuItem.Click
        Addmenutotable("ALLUSERS", "1")
    End Sub

    Private Sub SetURLForTheUpdateChannelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetURLForTheUpdateChannelToolStripMenuItem.Click
        ' The three URL handlers write the same address text under different property names.
        Addmenutotable("ARPAUTHORIZEDCDFPREFIX", "HTTP://www.sample-site.example")
    End Sub

    Private Sub SetInstallationCommentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetInstallationCommentsToolStripMenuItem.Click
        Addmenutotable("ARPCOMMENTS", "comments")
    End Sub

    Private Sub SetInstallationContactToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetInstallationContactToolStripMenuItem.Click
        Addmenutotable("ARPCONTACT", "contact name")
    End Sub

    Private Sub OverrideTheEstimatedSizeOfTheInstallationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverrideTheEstimatedSizeOfTheInstallationToolStripMenuItem.Click
        Addmenutotable("ARPSIZE", "1024")
    End Sub

    Private Sub DisableRepairButtonInAddRemoveProgramsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableRepairButtonInAddRemoveProgramsToolStripMenuItem.Click
        ' Like the other ARP switches below, this adds its property with the value "1".
        Addmenutotable("ARPNOREPAIR", "1")
    End Sub

    Private Sub PreventInstallationFromAppearingInAddRemoveProgramsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreventInstallationFromAppearingInAddRemoveProgramsToolStripMenuItem.Click
        Addmenutotable("ARPSYSTEMCOMPONENT", "1")
    End Sub

    Private Sub SetURLForProgramsHomePageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetURLForProgramsHomePageToolStripMenuItem.Click
        Addmenutotable("ARPURLINFOABOUT", "HTTP://www.sample-site.example")
    End Sub

    Private Sub SetURLForProgramUpdateInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetURLForProgramUpdateInformationToolStripMenuItem.Click
        Addmenutotable("ARPURLUPDATEINFO", "HTTP://www.sample-site.example")
    End Sub

    Private Sub DisableModificationOfInstallationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableModificationOfInstallationToolStripMenuItem.Click
        Addmenutotable("ARPNOMODIFY", "1")
    End Sub

    Private Sub DisableRemoveButtonInAddRemoveProgramsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableRemoveButtonInAddRemoveProgramsToolStripMenuItem.Click
        Addmenutotable("ARPNOREMOVE", "1")
    End Sub

    Private Sub InstallAdvertisedShortcutsAsStandardShortcutsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallAdvertisedShortcutsAsStandardShortcutsToolStripMenuItem.Click
        Addmenutotable("DISABLEADVTSHORTCUTS", "1")
    End Sub

    Private Sub DisableRollbackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableRollbackToolStripMenuItem.Click
        Addmenutotable("DISABLEROLLBACK", "1")
    End Sub

    Private Sub SetInstallationLevelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetInstallationLevelToolStripMenuItem.Click
        Addmenutotable("INSTALLLEVEL", "100")
    End Sub

    Private Sub SetActionsToLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetActionsToLogToolStripMenuItem.Click
        ' The LOGACTION value separates action names with a semicolon rather than a comma.
        Addmenutotable("LOGACTION", "CreateFolders;InstallFiles")
    End Sub

    Private Sub SetRootDriveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetRootDriveToolStripMenuItem.Click
        ' The ROOTDRIVE value keeps its trailing backslash.
        Addmenutotable("ROOTDRIVE", "c:\")
    End Sub

    Private Sub UseShortFilenameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseShortFilenameToolStripMenuItem.Click
        Addmenutotable("SHORTFILENAMES", "1")
    End Sub
    Private Sub EmulateRunningViaSetupExecutableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmulateRunningViaSetupExecutableToolStripMenuItem.Click
        Addmenutotable("ISSETUPDRIVEN", "1")
    End Sub
    Private Sub SetInstallationDirectoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetInstallationDirectoryToolStripMenuItem.Click
        ' The directory value contains spaces and is stored in the grid without quotes.
        Addmenutotable("INSTALLDIR", "c:\program files\my application")
    End Sub

End Class
