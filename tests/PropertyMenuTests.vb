Imports System.IO
Imports Windows_Installer_Command_Builder

''' <summary>
''' Checks the installation-property menu against a package built for each test. MakePackage writes
''' a Property table with the given rows into a fresh temp folder. ToProperties types that path into
''' the file box and pages through the wizard. MenuNames then reads the menu's item texts in order.
''' The tests cover four things: which names appear, that clicking one adds a row, that a path to no
''' file leaves the menu disabled and empty, and that a patch leaves it disabled.
''' </summary>
Public Class PropertyMenuTests

    ''' <summary>Makes a package whose Property table holds the given rows, with msibuild.</summary>
    Private Shared Function MakePackage(ParamArray rows()() As String) As String
        ' A random folder per call lets every package share the fixed name package.msi without two
        ' tests writing the same file.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim package As String = Path.Combine(folder, "package.msi")
        ' msibuild takes the package path, then one -q query per statement; each row's name and
        ' value are pasted between single quotes.
        Dim args As String = package & " -q ""CREATE TABLE `Property` (`Property` CHAR(72) NOT NULL, `Value` LONGCHAR NOT NULL PRIMARY KEY `Property`)"""
        For Each row() As String In rows
            args &= " -q ""INSERT INTO `Property` (`Property`, `Value`) VALUES ('" & row(0) & "', '" & row(1) & "')"""
        Next
        ' WaitForExit must come before ExitCode is read; asserting 0 makes a failed build stop the
        ' test here instead of surfacing later as a wrong menu.
        Using msibuild As Process = Process.Start(New ProcessStartInfo("msibuild", args) With {.UseShellExecute = False})
            msibuild.WaitForExit()
            Assert.Equal(0, msibuild.ExitCode)
        End Using
        Return package
    End Function

    Private Shared Sub ToProperties(ByVal form As Main1, ByVal package As String)
        form.txtfilename.Text = package
        ' BtnNext4, BtnNext5 and Btnnext3 leave the logging, restart and display pages in that
        ' order, so this lands on the properties page.
        Click(form.BtnNext, form.BtnNext2, form.BtnNext4, form.BtnNext5, form.Btnnext3)
    End Sub

    Private Shared Function MenuNames(ByVal form As Main1) As String()
        ' Texts come back in menu order, so callers compare order as well as content.
        Return form.InstallationPropertyToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(item) item.Text).ToArray()
    End Function

    <Fact>
    Public Sub ManufacturerMenuListsUppercasePropertiesAndAddsTheChosenValue()
        ' The mixed-case and lower-case names are expected to be left out, while the upper-case
        ' names with a digit or underscore are kept, in table order.
        Dim package As String = MakePackage({"PRODUCTNAME", "Demo App"}, {"INSTALLDIR", "C:\Demo"},
                                            {"SecureProps", "x"}, {"lower_case", "y"}, {"MY_PROP2", "z"})
        Using form As Main1 = Start()
            ToProperties(form, package)
            Assert.True(form.InstallationPropertyToolStripMenuItem.Enabled)
            Assert.Equal({"PRODUCTNAME", "INSTALLDIR", "MY_PROP2"}, MenuNames(form))
            ' Index 1 is INSTALLDIR in the order just asserted; the click should add one grid row
            ' holding the name in column 0 and the value in column 1.
            form.InstallationPropertyToolStripMenuItem.DropDownItems(1).PerformClick()
            Assert.Equal(1, form.Propertytable.Rows.Count)
            Assert.Equal("INSTALLDIR", form.Propertytable.Item(0, 0).Value)
            Assert.Equal("C:\Demo", form.Propertytable.Item(1, 0).Value)
        End Using
    End Sub

    <Fact>
    Public Sub PathToNoFileLeavesTheMenuDisabled()
        Using form As Main1 = Start()
            ToProperties(form, MakePackage({"PRODUCTNAME", "Demo App"}))
            Assert.True(form.InstallationPropertyToolStripMenuItem.Enabled)
            ' The back buttons retrace the forward path to the file page, so ToProperties can run
            ' again on the same form.
            Click(form.Btnback7, form.BtnBack3, form.btnBack5, form.BtnBack4, form.BtnBack2)
            ToProperties(form, Path.Combine(Path.GetTempPath(), "no-such-folder", "missing.msi"))
            Assert.False(form.InstallationPropertyToolStripMenuItem.Enabled)
            Assert.Empty(MenuNames(form))
        End Using
    End Sub

    <Fact>
    Public Sub PatchLeavesTheMenuDisabled()
        Dim patch As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".msp")
        ' Only the .msp extension matters here, so an empty file is enough; the patch route leaves
        ' the file page through btnnext10 instead of BtnNext2.
        File.WriteAllText(patch, "")
        Using form As Main1 = Start()
            form.txtfilename.Text = patch
            Click(form.BtnNext, form.btnnext10, form.BtnNext4, form.BtnNext5, form.Btnnext3)
            Assert.False(form.InstallationPropertyToolStripMenuItem.Enabled)
        End Using
    End Sub

End Class
