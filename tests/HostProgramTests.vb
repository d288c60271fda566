Imports System.IO
Imports System.Threading
Imports Windows_Installer_Command_Builder

''' <summary>msiexec and the web browser are the stand-ins in stubs/path, which the test run puts
''' on PATH; each writes the line it was asked to the file named by STUB_CALLS_FILE.</summary>
Public Class HostProgramTests

    ''' <summary>Runs act and waits for the stand-ins to write count lines.</summary>
    Private Shared Function Calls(ByVal count As Integer, ByVal act As Action) As String()
        Dim file As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("STUB_CALLS_FILE", file)
        act()
        Dim lines() As String = {}
        For wait As Integer = 1 To 100
            lines = IO.File.ReadAllLines(file)
            If lines.Length >= count Then Exit For
            Thread.Sleep(100)
        Next
        Return lines
    End Function

    <Fact>
    Public Sub AboutWindowsInstallerAsksMsiexecForItsHelp()
        Using form As Main1 = Start()
            Assert.Equal({"msiexec.exe /h"}, Calls(1, Sub() form.AboutWindowsInstallerToolStripMenuItem.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub HelpItemsOpenTheirOwnPagesInTheBrowser()
        Using form As Main1 = Start()
            Dim lines() As String = Calls(2,
                Sub()
                    form.WindowsInstallerHelpToolStripMenuItem.PerformClick()
                    form.WindowsInstallerPropertyReferenceToolStripMenuItem.PerformClick()
                End Sub)
            Assert.Equal(2, lines.Length)
            Assert.Contains("iexplore.exe http://technet2.microsoft.com/WindowsServer/en/library/9361d377-9011-4e21-8011-db371fa220ba1033.mspx?mfr=true", lines)
            Assert.Contains("iexplore.exe http://support.microsoft.com/?kbid=230781", lines)
        End Using
    End Sub

    <Fact>
    Public Sub RunHandsTheCommandToMsiexec()
        Using form As Main1 = Start()
            form.txtfilename.Text = "C:\My Packages\setup.msi"
            Click(form.BtnNext, form.BtnNext2)
            ToFinish(form)
            Assert.Equal("msiexec /i ""C:\My Packages\setup.msi"" /norestart /qn", form.richcommand.Text)
            ' Run is enabled only for a registered copy: the test enables it itself.
            form.BtnRun.Enabled = True
            Assert.Equal({form.richcommand.Text}, Calls(1, Sub() form.BtnRun.PerformClick()))
        End Using
    End Sub

End Class
