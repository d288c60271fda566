Imports Windows_Installer_Command_Builder

''' <summary>The Properties page, the finish page and the menus around the wizard.</summary>
Public Class FinishPageTests

    ''' <summary>
    ''' Takes the default install mode (the expected commands start msiexec /i) past the mode,
    ''' transform, logging, restart and display pages, leaving PnlProperty showing.
    ''' </summary>
    Private Shared Sub ToProperties(ByVal form As Main1)
        form.txtfilename.Text = "C:\pkgs\app.msi"
        Click(form.BtnNext, form.BtnNext2, form.BtnNext4, form.BtnNext5, form.Btnnext3)
    End Sub

    ''' <summary>
    ''' Relies on the add button appending its row last: column 0 takes the name and column 1 the
    ''' value.
    ''' </summary>
    Private Shared Sub AddProperty(ByVal form As Main1, ByVal name As String, ByVal value As String)
        Click(form.Btnpropertyadd)
        Dim row As Integer = form.Propertytable.Rows.Count - 1
        form.Propertytable.Item(0, row).Value = name
        form.Propertytable.Item(1, row).Value = value
    End Sub

    <Fact>
    Public Sub PropertyRowsAndPresetsBecomeNameValuePairs()
        Using form As Main1 = Start()
            ToProperties(form)
            form.InstallForAllUsersToolStripMenuItem.PerformClick()
            form.SetReinstallModeToolStripMenuItem.PerformClick()
            AddProperty(form, "INSTALLDIR", "C:\App")
            Click(form.btnnext7)
            ' Both presets come out ahead of the typed row, each as NAME="value", and /norestart
            ' /qn follow all properties.
            Assert.Equal("msiexec /i ""C:\pkgs\app.msi"" ALLUSERS=""2"" REINSTALLMODE=""omus"" INSTALLDIR=""C:\App"" /norestart /qn", form.richcommand.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InvalidPropertyShowsItsMessageAndKeepsThePage()
        Using form As Main1 = Start()
            ToProperties(form)
            AddProperty(form, "INSTALLDIR", "")
            ' A fresh capture is taken before each click that raises a message, one for each of
            ' the two messages.
            Dim message As Func(Of String) = AnswerMessage()
            Click(form.btnnext7)
            ' The messages are compared word for word, spelling included, so any change to their
            ' text breaks this test.
            Assert.Equal("Properties cannot be NULL or have a NULL value", message())
            Assert.True(form.PnlProperty.Visible)
            form.Propertytable.Item(1, 0).Value = "C:\App"
            form.Propertytable.Item(0, 0).Value = "INSTALL-DIR"
            message = AnswerMessage()
            Click(form.btnnext7)
            Assert.Equal("Properties can only contain charaters A-Z,0-9 and underscore", message())
            Assert.True(form.PnlProperty.Visible)
            Assert.False(form.pnlfinish.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub RemovingSourcePathsLeavesNamesWithoutFolders()
        Using form As Main1 = Start()
            form.txtfilename.Text = "C:\pkgs\app.msi"
            Click(form.BtnNext)
            form.chktransform.Checked = True
            form.txttransform.Text = "C:\t\a.mst"
            Click(form.BtnAdd, form.BtnNext2)
            ToFinish(form)
            ' The command is rebuilt as soon as the box is checked, with no further click.
            form.chkremovefilepaths.Checked = True
            Assert.Equal("msiexec /i ""app.msi"" TRANSFORMS=""a.mst"" /norestart /qn", form.richcommand.Text)
            ' A second pass with the transform removed leaves no TRANSFORMS in either form.
            BackPastLogging(form)
            Click(form.BtnRemove)
            form.chktransform.Checked = False
            Click(form.BtnNext2)
            ToFinish(form)
            ' Back on the finish page, full paths show again until the box is checked anew.
            Assert.Equal("msiexec /i ""C:\pkgs\app.msi"" /norestart /qn", form.richcommand.Text)
            form.chkremovefilepaths.Checked = True
            Assert.Equal("msiexec /i ""app.msi"" /norestart /qn", form.richcommand.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WarningSwitchesAt255Characters()
        Using form As Main1 = Start()
            ' "msiexec /y " and the quoted path make 256 characters.
            form.txtfilename.Text = "C:\" & New String("d"c, 234) & "\m.dll"
            Click(form.BtnNext)
            ' The path is 3 + 234 + 6 = 243 characters, 245 with its quotes.
            Assert.Equal(256, form.richcommand.Text.Length)
            Assert.Equal("Your command has more than 255 characters and may not work with some deployment systems", form.lblwarning.Text)
            ' Without folders the command is msiexec /y "m.dll", 18 characters, so the other
            ' message shows.
            form.chkremovefilepaths.Checked = True
            Assert.Equal("Your command has 255 characters or less and will work with most deployment systems", form.lblwarning.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CopyToClipboardHoldsTheCommand()
        Using form As Main1 = Start()
            form.txtfilename.Text = "C:\lib\comp.dll"
            ' A .dll goes from PnlMode straight to the finish page, so one Next builds the
            ' command.
            Click(form.BtnNext)
            ' Copy to clipboard is enabled only for a registered copy: the test enables it itself.
            form.BtnClipboard.Enabled = True
            Dim message As Func(Of String) = AnswerMessage()
            Click(form.BtnClipboard)
            Assert.Equal("Command copied to clipboard", message())
            ' The clipboard holds the bare command, with no quotes beyond those around the path.
            Assert.Equal("msiexec /y ""C:\lib\comp.dll""", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTitleVersionAndUnregistered()
        Using form As Main1 = Start()
            Dim shown As String() = Nothing
            WhenShown(Of AboutBox1)(
                Sub(about)
                    shown = {about.Text, about.LabelProductName.Text, about.LabelVersion.Text, about.lblregisteredto.Text}
                    about.Close()
                End Sub)
            form.AboutCommandLineBuilderToolStripMenuItem.PerformClick()
            ' Unregistered Version follows from the licensing stub, whose Registered() is always
            ' False.
            Assert.Equal({"About Windows Installer Command Builder", "Windows Installer Command Builder", "Version 1.0.0.0", "Registered To:  Unregistered Version"}, shown)
        End Using
    End Sub

    ''' <summary>Runs act and tells whether it asked the application to exit. The closing is
    ''' cancelled, so that the test process keeps its forms.</summary>
    Private Shared Function ExitsTheProgram(ByVal form As Main1, ByVal act As Action) As Boolean
        Dim reason As CloseReason = CloseReason.None
        ' The handler is never removed, so a second call leaves both attached; each writes only
        ' its own reason, and both cancel.
        AddHandler form.FormClosing,
            Sub(sender, e)
                reason = e.CloseReason
                e.Cancel = True
            End Sub
        act()
        ' Application.Exit closes forms with ApplicationExitCall, while a plain Close reports
        ' UserClosing, so only a full exit passes.
        Return reason = CloseReason.ApplicationExitCall
    End Function

    <Fact>
    Public Sub ExitAndFinishCloseTheProgram()
        Using form As Main1 = Start()
            Assert.True(ExitsTheProgram(form, Sub() form.ExitToolStripMenuItem1.PerformClick()))
            form.txtfilename.Text = "C:\lib\comp.dll"
            Click(form.BtnNext)
            ' The finish button must exit the application too, not just close this form.
            Assert.True(ExitsTheProgram(form, Sub() form.btnFinish.PerformClick()))
        End Using
    End Sub

End Class
