' Drives the mode page of a wizard that builds Windows Installer command lines. A file chosen by
' browsing or typing, or an installed product picked from a list, decides which operation radio
' buttons are enabled and which one is preselected. The shared msi flag records whether the target
' counts as a package, which is how uninstall is told apart. BtnNext_Click turns the checked radio
' into a command-line switch and stores the quoted path, or the product code found through WMI, in
' class fields. It then swaps the mode panel for the panel of the next step.
Partial Public Class Main1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by CheckFilename and RadioUse_CheckedChanged and read by BtnNext_Click. True makes
    ''' uninstall "/x" and lead to the logging panel; False makes it "/uninstall" and lead to the
    ''' original-package panel.
    ''' </summary>
    Public Shared msi As Boolean = False

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        ' Cleared so the dialog does not open with the previous pick.
        DlgOpen.FileName = ""
        If DlgOpen.ShowDialog() = DialogResult.OK Then
            ' The last four characters, lower-cased, give the extension, so "C:\Lib\A.OCX" yields
            ' ".ocx". A name shorter than four characters would make Substring throw.
            Dim filetype As String = LCase(DlgOpen.FileName.Substring(DlgOpen.FileName.Length - 4))
            If filetype = ".dll" Or filetype = ".ocx" Then
                EnableModule()
                txtfilename.Text = DlgOpen.FileName
                Exit Sub
            End If
            If filetype = ".msi" Then
                EnableMSI()
                txtfilename.Text = DlgOpen.FileName
                Exit Sub
            End If
            If filetype = ".msp" Then
                EnableMSP()
                txtfilename.Text = DlgOpen.FileName
                Exit Sub
            End If
            ' Any other extension leaves the text box unchanged and turns off every mode and the
            ' Next button.
            MsgBox("Incorrect filetype", MsgBoxStyle.Exclamation, "Windows Installer Command Builder")
            DisableAll()
        End If
    End Sub
    ''' <summary>
    ''' DLL and OCX files offer only register or unregister.
    ''' </summary>
    Private Sub EnableModule()
        RadioInstall.Enabled = False
        RadioAdministrative.Enabled = False
        RadioRepair.Enabled = False
        RadioUninstall.Enabled = False
        RadioAdvertise.Enabled = False
        RadioUpdate.Enabled = False
        RadioRegister.Enabled = True
        RadioUnregister.Enabled = True

        ' The radio is enabled before PerformClick, since a click on a radio button takes effect
        ' only when it can be selected; checking a default means Next always has a mode.
        RadioRegister.PerformClick()
        BtnNext.Enabled = True
    End Sub
    Private Sub EnableMSI()
        RadioInstall.Enabled = True
        RadioAdministrative.Enabled = True
        RadioRepair.Enabled = True
        RadioUninstall.Enabled = True
        RadioAdvertise.Enabled = True
        RadioUpdate.Enabled = False
        RadioRegister.Enabled = False
        RadioUnregister.Enabled = False

        RadioInstall.PerformClick()
        BtnNext.Enabled = True
    End Sub
    ''' <summary>
    ''' Patch files offer update or uninstall, with update preselected.
    ''' </summary>
    Private Sub EnableMSP()
        RadioInstall.Enabled = False
        RadioAdministrative.Enabled = False
        RadioRepair.Enabled = False
        RadioUninstall.Enabled = True
        RadioAdvertise.Enabled = False
        RadioUpdate.Enabled = True
        RadioRegister.Enabled = False
        RadioUnregister.Enabled = False

        RadioUpdate.PerformClick()
        BtnNext.Enabled = True
    End Sub

    Private Sub DisableAll()
        RadioInstall.Enabled = False
        RadioAdministrative.Enabled = False
        RadioRepair.Enabled = False
        RadioUninstall.Enabled = False
        RadioAdvertise.Enabled = False
        RadioUpdate.Enabled = False
        RadioRegister.Enabled = False
        RadioUnregister.Enabled = False

        BtnNext.Enabled = False
    End Sub

    ''' <summary>
    ''' For an installed product, install, repair and uninstall apply, with uninstall preselected.
    ''' </summary>
    Private Sub enableinstalled()
        RadioInstall.Enabled = True
        RadioAdministrative.Enabled = False
        RadioRepair.Enabled = True
        RadioUninstall.Enabled = True
        RadioAdvertise.Enabled = False
        RadioUpdate.Enabled = False
        RadioRegister.Enabled = False
        RadioUnregister.Enabled = False

        RadioUninstall.PerformClick()
        BtnNext.Enabled = True
    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The chain is tested in order; if no radio is checked, strmode keeps its earlier value.
        If RadioInstall.Checked = True Then
            strmode = "/i"
        ElseIf RadioAdministrative.Checked = True Then
            strmode = "/a"
        ElseIf RadioRepair.Checked = True Then
            strmode = "/f"
        ElseIf RadioUninstall.Checked = True And msi = True Then
            strmode = "/x"
        ElseIf RadioUninstall.Checked = True And msi = False Then
            strmode = "/uninstall"
        ElseIf RadioAdvertise.Checked = True Then
            strmode = "/j"
        ElseIf RadioUpdate.Checked = True Then
            strmode = "/update"
        ElseIf RadioRegister.Checked = True Then
            strmode = "/y"
        ElseIf RadioUnregister.Checked = True Then
            strmode = "/z"
        End If

        If RadioNew.Checked = True Then
            ' The quotes keep a path with spaces as one argument; the short name holds only the
            ' file name, also quoted.
            strfilename = """" & txtfilename.Text & """"
            strshortfilename = """" & System.IO.Path.GetFileName(txtfilename.Text) & """"
        Else
            Dim objWMIService As Object
            Dim colproducts As Object
            Dim objitem As Object
            ' "." names the local computer in the WMI moniker.
            Dim strcomputer As String = "."
            objWMIService = GetObject("winmgmts:\\" & strcomputer & "\root\cimv2")

            ' Backslashes and single quotes are escaped for the WQL string literal, so a caption
            ' A\B's becomes 'A\\B\'s'.
            colproducts = objWMIService.ExecQuery("Select identifyingnumber from Win32_Product where caption = '" & ComboProducts.Text.Replace("\", "\\").Replace("'", "\'") & "'")
            ' If several products share the caption, the last match wins. If none match, the
            ' command has no product rather than one chosen earlier.
            strfilename = ""
            strshortfilename = ""
            For Each objitem In colproducts
                ' When an installed product is the target, its product code fills both file name
                ' fields.
                strfilename = objitem.identifyingnumber
                strshortfilename = strfilename
            Next
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Each mode shows the panel for its next step and hides the mode page. Register and
        ' unregister need no further options and go straight to the finish panel.
        If RadioInstall.Checked = True Or RadioAdministrative.Checked = True Then
            Pnltransform.BringToFront()
            Pnltransform.Visible = True
            PnlMode.Visible = False
        End If
        If RadioRepair.Checked = True Then
            pnlrepair.BringToFront()
            pnlrepair.Visible = True
            PnlMode.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = True Then
            PnlLogging.BringToFront()
            PnlLogging.Visible = True
            PnlMode.Visible = False
        End If
        If RadioAdvertise.Checked = True Then
            pnladvertiseto.BringToFront()
            pnladvertiseto.Visible = True
            PnlMode.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = False Then
            pnloriginalmsi.BringToFront()
            pnloriginalmsi.Visible = True
            PnlMode.Visible = False
        End If
        If RadioUpdate.Checked = True Then
            pnladditionalupdates.BringToFront()
            pnladditionalupdates.Visible = True
            PnlMode.Visible = False
        End If
        If RadioRegister.Checked = True Or RadioUnregister.Checked = True Then
            pnlfinish.BringToFront()
            pnlfinish.Visible = True
            PnlMode.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the same extension test as browsing but also sets msi; only .msi counts as a
    ''' package.
    ''' </summary>
    Private Sub CheckFilename()
        Dim filetype As String = LCase(txtfilename.Text.Substring(txtfilename.Text.Length - 4))
        If filetype = ".dll" Or filetype = ".ocx" Then
            EnableModule()
            msi = False
            Exit Sub
        End If
        If filetype = ".msi" Then
            EnableMSI()
            msi = True
            Exit Sub
        End If
        If filetype = ".msp" Then
            EnableMSP()
            msi = False
            Exit Sub
        End If
        DisableAll()
        msi = False
    End Sub

    ''' <summary>
    ''' Choosing an installed product treats the target as a package, so uninstall becomes "/x".
    ''' </summary>
    Private Sub RadioUse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioUse.CheckedChanged
        'use existing
        ComboProducts.Enabled = True
        BtnBrowse.Enabled = False
        txtfilename.Enabled = False
        enableinstalled()
        msi = True
    End Sub

    Private Sub RadioNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioNew.CheckedChanged
        'use new
        BtnBrowse.Enabled = True
        txtfilename.Enabled = True
        ComboProducts.Enabled = False
        ' The length check keeps Substring from failing on short text; otherwise all modes and
        ' Next stay off until a file is given.
        If RadioNew.Checked = True And txtfilename.Text.Length > 4 Then
            CheckFilename()
        Else
            BtnNext.Enabled = False
            DisableAll()
        End If

    End Sub
End Class
