Imports Windows_Installer_Command_Builder

''' <summary>Each wizard job from the file box to the command on the finish page.</summary>
Public Class WizardJobTests

    ''' <summary>
    ''' The tests type this path but never create it, so the commands are built from its text alone.
    ''' </summary>
    Private Const Package As String = "C:\pkgs\app.msi"

    Private Shared Function EnabledModes(ByVal form As Main1) As String()
        ' Sorting by name makes the comparison independent of the radio buttons' order inside
        ' GboxMode.
        Return form.GboxMode.Controls.OfType(Of RadioButton)().Where(Function(radio) radio.Enabled).Select(Function(radio) radio.Name).OrderBy(Function(name) name).ToArray()
    End Function

    <Fact>
    Public Sub FileTypeDecidesTheModes()
        Using form As Main1 = Start()
            form.txtfilename.Text = Package
            Assert.Equal({"RadioAdministrative", "RadioAdvertise", "RadioInstall", "RadioRepair", "RadioUninstall"}, EnabledModes(form))
            Assert.True(form.RadioInstall.Checked)
            ' Upper-case .MSP checks that the extension match ignores case; the default choice
            ' moves to RadioUpdate.
            form.txtfilename.Text = "C:\pkgs\fix.MSP"
            Assert.Equal({"RadioUninstall", "RadioUpdate"}, EnabledModes(form))
            Assert.True(form.RadioUpdate.Checked)
            For Each library As String In {"C:\lib\comp.dll", "C:\lib\ctl.ocx"}
                form.txtfilename.Text = library
                Assert.Equal({"RadioRegister", "RadioUnregister"}, EnabledModes(form))
                Assert.True(form.RadioRegister.Checked)
            Next
            ' BtnNext is enabled for a library; after an unknown extension leaves no mode enabled,
            ' it is disabled.
            Assert.True(form.BtnNext.Enabled)
            form.txtfilename.Text = "C:\pkgs\readme.txt"
            Assert.Empty(EnabledModes(form))
            Assert.False(form.BtnNext.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InstallWithTransformsLoggingRestartDisplayAndProperties()
        Using form As Main1 = Start()
            form.txtfilename.Text = Package
            Click(form.BtnNext)
            form.chktransform.Checked = True
            For Each transform As String In {"C:\t\a.mst", "C:\t\b.mst", "C:\t\c.mst"}
                form.txttransform.Text = transform
                Click(form.BtnAdd)
            Next
            ' Add is expected to refuse a file that is not .mst.
            form.txttransform.Text = "C:\t\readme.txt"
            Assert.False(form.BtnAdd.Enabled)
            ' Item(column, row): row 2 (c.mst) moves up, giving a, c, b; then row 0 (a.mst) moves
            ' down, giving c, a, b, which is the TRANSFORMS order asserted at the end.
            form.DataTransform.CurrentCell = form.DataTransform.Item(0, 2)
            Click(form.BtnUp)
            form.DataTransform.CurrentCell = form.DataTransform.Item(0, 0)
            Click(form.BtnDown, form.BtnNext2)
            ' Clearing "no log" and "log all" and ticking two kinds, with append and a path, is
            ' expected to give /liev+ followed by the quoted path.
            form.chkLogNo.Checked = False
            form.Chklogall.Checked = False
            form.Chklogstatus.Checked = True
            form.chkallerror.Checked = True
            form.radioappend.Checked = True
            form.txtlogpath.Text = "C:\logs\app.log"
            Click(form.BtnNext4)
            form.RadioPromptRestart.Checked = True
            Click(form.BtnNext5)
            form.RadioQB.Checked = True
            ' RadioQB with cancel disabled is expected to appear as /qb!.
            form.Chkdisablecancel.Checked = True
            Click(form.Btnnext3, form.Btnpropertyadd)
            ' Column 0 is the name and column 1 the value; the property is expected between
            ' TRANSFORMS and the log switch.
            form.Propertytable.Item(0, 0).Value = "INSTALLDIR"
            form.Propertytable.Item(1, 0).Value = "C:\App"
            Click(form.btnnext7)
            Assert.Equal("msiexec /i ""C:\pkgs\app.msi"" TRANSFORMS=""C:\t\c.mst;C:\t\a.mst;C:\t\b.mst"" INSTALLDIR=""C:\App"" /liev+ ""C:\logs\app.log"" /promptrestart /qb!", form.richcommand.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LogAllLeavesOutSingleLettersAndDefaultsToSetupLogInTemp()
        Using form As Main1 = Start()
            form.txtfilename.Text = Package
            Click(form.BtnNext, form.BtnNext2)
            form.chkLogNo.Checked = False
            form.Chklogstatus.Checked = True
            form.Chklogdebug.Checked = True
            Click(form.BtnNext4)
            ' strlog is Shared, so a value left by an earlier test would show here if Start did
            ' not clear Shared fields first. With "log all" left at its start state, the status
            ' and debug boxes add no letters of their own, and an empty path falls back to
            ' setup.log in the temp folder.
            Assert.StartsWith("/l*vx! """ & IO.Path.GetTempPath(), Main1.strlog)
            Assert.EndsWith("setup.log""", Main1.strlog)
        End Using
    End Sub

    <Fact>
    Public Sub AdministrativeInstallHasNoRestartPageOrOption()
        Using form As Main1 = Start()
            form.txtfilename.Text = Package
            form.RadioAdministrative.Checked = True
            ' After the logging page, an administrative install goes straight to the display page,
            ' and the command carries no restart switch.
            Click(form.BtnNext, form.BtnNext2, form.BtnNext4)
            Assert.True(form.pnldisplay.Visible)
            Assert.False(form.Pnlrestart.Visible)
            Click(form.Btnnext3, form.btnnext7)
            Assert.Equal("msiexec /a ""C:\pkgs\app.msi"" /qn", form.richcommand.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RepairJoinsItsLettersToTheSwitch()
        Using form As Main1 = Start()
            form.txtfilename.Text = Package
            form.RadioRepair.Checked = True
            Click(form.BtnNext)
            form.chkrepaircache.Checked = True
            form.chkrepairallfiles.Checked = True
            ' The two ticked boxes are expected to change the letters joined to /f; compare /fosmu
            ' in the next test, where neither is ticked.
            Click(form.btnnext6)
            ToFinish(form)
            Assert.Equal("msiexec /fvasmu ""C:\pkgs\app.msi"" /norestart /qn", form.richcommand.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RepairOfAnInstalledProductWithoutPathsKeepsTheProduct()
        Using form As Main1 = Start()
            form.txtfilename.Text = Package
            form.RadioUse.PerformClick()
            form.ComboProducts.Text = "Sample Media Player"
            form.RadioRepair.Checked = True
            Click(form.BtnNext, form.btnnext6)
            ToFinish(form)
            ' The box is ticked after reaching the finish page and the command is expected to
            ' change at once; an installed product keeps its identifying number, since it has no
            ' path to remove.
            form.chkremovefilepaths.Checked = True
            Assert.Equal("msiexec /fosmu {A7D41B90-2C5E-4F38-B6A1-0E9C3D72F845} /norestart /qn", form.richcommand.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UninstallOfAPackage()
        Using form As Main1 = Start()
            form.txtfilename.Text = Package
            form.RadioUninstall.Checked = True
            Click(form.BtnNext)
            ToFinish(form)
            Assert.Equal("msiexec /x ""C:\pkgs\app.msi"" /norestart /qn", form.richcommand.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AdvertiseWithTransformsAndLanguageOrTheDefaultLanguage()
        Using form As Main1 = Start()
            form.txtfilename.Text = Package
            form.RadioAdvertise.Checked = True
            Click(form.BtnNext)
            form.Radiocurrentuser.Checked = True
            Click(form.BtnNext9)
            form.chktransform.Checked = True
            form.txttransform.Text = "C:\t\a.mst"
            Click(form.BtnAdd, form.BtnNext2)
            form.Chkdefaultlang.Checked = False
            form.combolang.Text = "German"
            Click(form.BtnNext8)
            ToFinish(form)
            Assert.Equal("msiexec /ju ""C:\pkgs\app.msi"" /t ""C:\t\a.mst"" /g 1031 /norestart /qn", form.richcommand.Text)
            ' Going back to the language page lets the same form be rebuilt; ticking the default
            ' language drops the /g switch.
            BackPastLogging(form)
            form.Chkdefaultlang.Checked = True
            Click(form.BtnNext8)
            ToFinish(form)
            Assert.Equal("msiexec /ju ""C:\pkgs\app.msi"" /t ""C:\t\a.mst"" /norestart /qn", form.richcommand.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateWithAndWithoutAdditionalUpdates()
        Using form As Main1 = Start()
            form.txtfilename.Text = "C:\p\fix.msp"
            Click(form.BtnNext, form.btnnext10)
            ToFinish(form)
            Assert.Equal("msiexec /update ""C:\p\fix.msp"" /norestart /qn", form.richcommand.Text)
            ' With paths removed, only the file name remains inside the quotes.
            form.chkremovefilepaths.Checked = True
            Assert.Equal("msiexec /update ""fix.msp"" /norestart /qn", form.richcommand.Text)
            BackPastLogging(form)
            ' Extra updates are expected to join the first one in a single quoted list separated
            ' by semicolons.
            form.chkadditionalupdates.Checked = True
            form.txtupdate.Text = "C:\p\more.msp"
            Click(form.btnupdateadd, form.btnnext10)
            ToFinish(form)
            Assert.Equal("msiexec /update ""C:\p\fix.msp;C:\p\more.msp"" /norestart /qn", form.richcommand.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UninstallOfAPatchNamesTheOriginalPackage()
        Using form As Main1 = Start()
            form.txtfilename.Text = "C:\p\fix.msp"
            form.RadioUninstall.Checked = True
            Click(form.BtnNext)
            form.txtoriginalmsi.Text = Package
            ' The patch uninstall names the package through /package after the quoted patch path.
            Click(form.BtnNext11)
            ToFinish(form)
            Assert.Equal("msiexec /uninstall ""C:\p\fix.msp"" /package ""C:\pkgs\app.msi"" /norestart /qn", form.richcommand.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterAndUnregisterAModule()
        Using form As Main1 = Start()
            form.txtfilename.Text = "C:\lib\comp.dll"
            Click(form.BtnNext)
            ' Registering needs no further pages, so the command is expected as soon as BtnNext is
            ' clicked; btnback12 then returns to the file page.
            Assert.Equal("msiexec /y ""C:\lib\comp.dll""", form.richcommand.Text)
            Click(form.btnback12)
            form.txtfilename.Text = "C:\lib\ctl.ocx"
            form.RadioUnregister.Checked = True
            Click(form.BtnNext)
            Assert.Equal("msiexec /z ""C:\lib\ctl.ocx""", form.richcommand.Text)
        End Using
    End Sub

End Class
