Imports System.IO
Imports Windows_Installer_Command_Builder

''' <summary>
''' Checks the main form's start state: the registration splash, the disabled run and clipboard
''' controls, and the product list the form reads from products.txt in the test output folder. Start
''' is the only entry used. The list test empties products.txt and restores it afterwards. The
''' uninstall theory picks a product by its caption and expects its identifying number in the
''' finished command.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartsUnregisteredWithTheInstalledProductsListed()
        Using form As Main1 = Start()
            Assert.True(RegistrationSplashShown)
            Assert.False(form.BtnClipboard.Enabled)
            Assert.False(form.BtnRun.Enabled)
            Assert.False(form.richcommand.ShortcutsEnabled)
            ' The expected captions and their order are the contents of products.txt; the first
            ' one is also expected as the combo's initial text.
            Assert.Equal({"Demo Runtime Library 4.0", "Example Office Suite 2.1", "O'Brien\Tools Utility", "Sample Media Player"},
                         form.ComboProducts.Items.Cast(Of String)())
            Assert.Equal("Demo Runtime Library 4.0", form.ComboProducts.Text)
            Assert.True(form.PnlMode.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub StartsWithNoInstalledProducts()
        Dim dataFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "products.txt")
        Dim products() As String = File.ReadAllLines(dataFile)
        ' Emptying the file shared by all tests is undone in Finally, so later tests still see the
        ' full list even when an assert here fails.
        File.WriteAllText(dataFile, "")
        Try
            Using form As Main1 = Start()
                Assert.Empty(form.ComboProducts.Items)
                Assert.False(form.Pnltransform.Visible)
                ' With no products, no SplashScreen1 is expected to remain open.
                Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(open) TypeOf open Is SplashScreen1)
            End Using
        Finally
            File.WriteAllLines(dataFile, products)
        End Try
    End Sub

    <Theory>
    <InlineData("Sample Media Player", "{A7D41B90-2C5E-4F38-B6A1-0E9C3D72F845}")>
    <InlineData("O'Brien\Tools Utility", "{5C8E2F47-91A3-4D6B-8E05-B2F7A14C9D30}")>
    Public Sub UninstallsAnInstalledProductByItsIdentifyingNumber(ByVal caption As String, ByVal identifyingNumber As String)
        Using form As Main1 = Start()
            ' PerformClick raises the Click event, which plain setting of Checked would not;
            ' choosing a caption is then expected to select uninstall by itself.
            form.RadioUse.PerformClick()
            form.ComboProducts.Text = caption
            Assert.True(form.RadioUninstall.Checked)
            Click(form.BtnNext)
            ToFinish(form)
            ' The identifying number stands unquoted where a package path would be quoted.
            Assert.Equal("msiexec /x " & identifyingNumber & " /norestart /qn", form.richcommand.Text)
        End Using
    End Sub

End Class
