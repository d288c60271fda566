Imports Windows_Installer_Command_Builder

''' <summary>Next walks each mode's pages in order, and Back on each page returns to the page
''' before it for that mode, with that page alone showing.</summary>
Public Class BackTests

    ''' <summary>Each page with its Next and Back buttons.</summary>
    Private Shared ReadOnly Buttons As New Dictionary(Of String, String()) From {
        {"PnlMode", {"BtnNext", Nothing}}, {"pnladvertiseto", {"BtnNext9", "BtnBack9"}},
        {"pnlrepair", {"btnnext6", "btnback6"}}, {"pnladditionalupdates", {"btnnext10", "btnback10"}},
        {"pnloriginalmsi", {"BtnNext11", "BtnBack11"}}, {"Pnltransform", {"BtnNext2", "BtnBack2"}},
        {"pnllanguage", {"BtnNext8", "BtnBack8"}}, {"PnlLogging", {"BtnNext4", "BtnBack4"}},
        {"Pnlrestart", {"BtnNext5", "btnBack5"}}, {"pnldisplay", {"Btnnext3", "BtnBack3"}},
        {"PnlProperty", {"btnnext7", "Btnback7"}}, {"pnlfinish", {Nothing, "btnback12"}}}

    ''' <summary>
    ''' Joins the names of every visible page, so the result equals one page's name only when that
    ''' page alone is shown; two visible pages give a space-separated pair and fail the comparison.
    ''' </summary>
    Private Shared Function ShownPages(ByVal form As Main1) As String
        Return String.Join(" ", Buttons.Keys.Where(Function(page) form.Controls(page).Visible))
    End Function

    ''' <summary>
    ''' Each row lists the pages visited for one file and mode; a .dll with RadioRegister jumps from
    ''' PnlMode straight to pnlfinish, and an .msp uninstall goes through pnloriginalmsi.
    ''' </summary>
    <Theory>
    <InlineData("C:\p\app.msi", "RadioInstall", "PnlMode Pnltransform PnlLogging Pnlrestart pnldisplay PnlProperty pnlfinish")>
    <InlineData("C:\p\app.msi", "RadioAdministrative", "PnlMode Pnltransform PnlLogging pnldisplay PnlProperty pnlfinish")>
    <InlineData("C:\p\app.msi", "RadioRepair", "PnlMode pnlrepair PnlLogging Pnlrestart pnldisplay PnlProperty pnlfinish")>
    <InlineData("C:\p\app.msi", "RadioUninstall", "PnlMode PnlLogging Pnlrestart pnldisplay PnlProperty pnlfinish")>
    <InlineData("C:\p\app.msi", "RadioAdvertise", "PnlMode pnladvertiseto Pnltransform pnllanguage PnlLogging Pnlrestart pnldisplay PnlProperty pnlfinish")>
    <InlineData("C:\p\fix.msp", "RadioUpdate", "PnlMode pnladditionalupdates PnlLogging Pnlrestart pnldisplay PnlProperty pnlfinish")>
    <InlineData("C:\p\fix.msp", "RadioUninstall", "PnlMode pnloriginalmsi PnlLogging Pnlrestart pnldisplay PnlProperty pnlfinish")>
    <InlineData("C:\p\comp.dll", "RadioRegister", "PnlMode pnlfinish")>
    Public Sub BackReturnsToThePageBefore(ByVal file As String, ByVal mode As String, ByVal pages As String)
        Dim order() As String = pages.Split(" "c)
        Using form As Main1 = Start()
            form.txtfilename.Text = file
            ' Set in every case, though only the .msp uninstall row visits pnloriginalmsi.
            form.txtoriginalmsi.Text = "C:\p\app.msi"
            DirectCast(form.GboxMode.Controls(mode), RadioButton).Checked = True
            ' Stops one short of the end because pnlfinish has no Next button; its entry holds
            ' Nothing.
            For page As Integer = 0 To order.Length - 2
                Assert.Equal(order(page), ShownPages(form))
                ' The button is looked up among the page panel's own controls, so each Next and
                ' Back must sit directly on its panel.
                Click(DirectCast(form.Controls(order(page)).Controls(Buttons(order(page))(0)), Button))
            Next
            ' Stops at 1 because PnlMode has no Back button; the last Back click should return to
            ' PnlMode, which is checked after the loop.
            For page As Integer = order.Length - 1 To 1 Step -1
                Assert.Equal(order(page), ShownPages(form))
                Click(DirectCast(form.Controls(order(page)).Controls(Buttons(order(page))(1)), Button))
            Next
            Assert.Equal("PnlMode", ShownPages(form))
        End Using
    End Sub

End Class
