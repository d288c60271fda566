' Drives a step-by-step form that turns the user's choices into Windows Installer (msiexec)
' command-line switches. On load it checks registration, fills the product list from WMI and shows
' the mode page. After that, each Next handler reads its page's controls into a shared string
' field (strtransforms, strdisplay, strlog, strrestart, strrepair, strproperties) and then moves
' to the next page. The Back and Next handlers pick the next panel from the checked mode radio
' button and, for uninstall, from the msi flag, so the page order lives only in these handlers.
' Each Next handler first resets its field to Nothing, so going back and forward rebuilds the
' value from the current controls instead of adding to it.
Imports System.IO

Partial Public Class Main1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks registration, then fills the product list and shows the first page. Application.Exit
    ''' does not return from this handler, so the lines after it still run before the form closes.
    ''' </summary>
    Private Sub Main1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim regres
        Dim rr As RedRegistration3.RedReg3 = New RedRegistration3.RedReg3Class()
        regres = rr.InitRegistration("Example Developer", "Example Developer", "REGISTRATION-KEY-PLACEHOLDER")
        ' Any result other than 2810 from InitRegistration ends the application.
        If regres <> 2810 Then
            Application.Exit()
        End If
        ' The licence file is read from the folder that holds the executable.
        Dim lpathtolic As String = Application.StartupPath() & "\wicb.lic"
        rr.LoadRegistrationFromFile(lpathtolic)
        ' When the loaded registration is not valid, the licence file is deleted so a rejected
        ' file is not loaded again, and the registration dialog is shown modally. Run, Clipboard
        ' and the command box shortcuts are enabled only in the registered branch.
        If rr.Registered() = False Then
            If File.Exists(lpathtolic) = True Then File.Delete(lpathtolic)
            registrationsplash.ShowDialog()
        Else
            AboutBox1.lblregisteredto.Text = "Registered To:  " & rr.UserName
            AboutBox1.lblcompany.Text = "Company:  " & rr.CompanyName
            AboutBox1.lblregistration.Text = "Registration Key:  " & rr.RegCode
            BtnClipboard.Enabled = True
            BtnRun.Enabled = True
            richcommand.ShortcutsEnabled = True
        End If

        ' Update forces the splash to paint, because populateproducts blocks the UI thread while
        ' the WMI query runs.
        SplashScreen1.Show()
        SplashScreen1.Update()
        populateproducts()
        SplashScreen1.Close()
        ' The form starts on the mode page with the other panels hidden.
        PnlMode.Visible = True
        Pnltransform.Visible = False
        pnldisplay.Visible = False
        PnlLogging.Visible = False
        PnlMode.BringToFront()
    End Sub

    ''' <summary>
    ''' Fills ComboProducts with the Caption of every Win32_Product instance from the local
    ''' machine's root\cimv2 WMI namespace ("." is the local computer). The untyped variables rely
    ''' on late binding to the COM objects that GetObject returns.
    ''' </summary>
    Private Sub populateproducts()
        Dim objwmiService, colitems, objitem
        Dim strcomputer As String = "."
        objwmiService = GetObject("winmgmts:\\" & strcomputer & "\root\cimv2")
        colitems = objwmiService.ExecQuery("Select Caption from Win32_Product")
        For Each objitem In colitems
            ComboProducts.Items.Add(objitem.caption)
        Next
        ' The first product found is preselected, when one is found.
        If ComboProducts.Items.Count > 0 Then ComboProducts.Text = ComboProducts.Items.Item(0)
    End Sub

    ''' <summary>
    ''' Enables the transform controls only while transforms are wanted. With the box checked and no
    ''' rows, Next is blocked until a transform is added. With rows present, only Remove is enabled
    ''' here and Next keeps its current state. Unchecking the box always allows Next, because no
    ''' transform list is needed then.
    ''' </summary>
    Private Sub chktransform_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chktransform.CheckedChanged
        If chktransform.Checked = True Then
            BtnBrowse2.Enabled = True
            txttransform.Enabled = True
            DataTransform.Enabled = True
            If DataTransform.Rows.Count = 0 Then
                BtnNext2.Enabled = False
            Else
                BtnRemove.Enabled = True
            End If
        Else
            BtnBrowse2.Enabled = False
            txttransform.Enabled = False
            DataTransform.Enabled = False
            BtnNext2.Enabled = True
            BtnAdd.Enabled = False
            BtnRemove.Enabled = False
        End If
    End Sub

    Private Sub BtnBrowse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse2.Click
        ' The transform dialog opens in the folder used by the main open dialog, and any failure
        ' to set it is ignored so browsing still works.
        Try
            Me.DlgTransform.InitialDirectory = DlgOpen.InitialDirectory
        Catch ex As Exception
        End Try
        If DlgTransform.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim filetype As String
            ' The extension is the last four characters in lower case, so "C:\t\Base.MST" gives
            ' ".mst" and is accepted. Any other extension disables Add and shows a warning.
            filetype = LCase(DlgTransform.FileName.Substring(DlgTransform.FileName.Length - 4))
            If filetype = ".mst" Then
                Me.BtnAdd.Enabled = True
                Me.txttransform.Text = DlgTransform.FileName
            Else
                BtnAdd.Enabled = False
                MsgBox("Incorrect Filetype", MsgBoxStyle.Exclamation, "Windows Installer Command Builder")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaves the transform page by going back to where it was entered from: the mode page for
    ''' install or administrative mode, or the advertise-target page for advertise mode.
    ''' </summary>
    Private Sub BtnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack2.Click
        If RadioInstall.Checked = True Or RadioAdministrative.Checked = True Then
            Me.PnlMode.BringToFront()
            Me.PnlMode.Visible = True
            Me.Pnltransform.Visible = False
        End If
        If RadioAdvertise.Checked = True Then
            Me.pnladvertiseto.BringToFront()
            Me.pnladvertiseto.Visible = True
            Me.Pnltransform.Visible = False
        End If
    End Sub

    Private Sub AboutCommandLineBuilderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutCommandLineBuilderToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub AboutWindowsInstallerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutWindowsInstallerToolStripMenuItem.Click
        ' "/h" shows the msiexec help.
        Shell("msiexec.exe /h", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Builds two quoted, semicolon-separated transform lists: strtransforms with full paths and
    ''' strshorttransforms with file names only. For rows "C:\t\a.mst" and "D:\b.mst" they become
    ''' "C:\t\a.mst;D:\b.mst" and "a.mst;b.mst", each wrapped in double quotes. When the box is
    ''' unchecked or the grid is empty, both stay Nothing.
    ''' </summary>
    Private Sub BtnNext2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext2.Click
        Dim counter As Integer
        strtransforms = Nothing
        strshorttransforms = Nothing
        If DataTransform.Rows.Count > 0 And chktransform.Checked = True Then
            ' Counter starts at -1 and is raised before use, so the loop reads rows 0 through
            ' Count - 1 exactly once each.
            counter = -1
            strtransforms = Chr(34)
            strshorttransforms = Chr(34)
            Do Until counter = Me.DataTransform.Rows.Count - 1
                counter = counter + 1
                strtransforms = strtransforms & Me.DataTransform(0, counter).Value & ";"
                strshorttransforms = strshorttransforms & System.IO.Path.GetFileName(DataTransform(0, counter).Value) & ";"
            Loop
            ' Drops the trailing semicolon added after the last entry, then closes the quote.
            strtransforms = strtransforms.Substring(0, strtransforms.Length - 1)
            strtransforms = strtransforms & Chr(34)
            strshorttransforms = strshorttransforms.Substring(0, strshorttransforms.Length - 1)
            strshorttransforms = strshorttransforms & Chr(34)
        End If
        ' Install and administrative modes go on to logging; advertise mode goes to the language
        ' page first.
        If RadioInstall.Checked = True Or RadioAdministrative.Checked = True Then
            Me.PnlLogging.BringToFront()
            Me.PnlLogging.Visible = True
            Me.Pnltransform.Visible = False
        End If
        If RadioAdvertise.Checked = True Then
            Me.pnllanguage.BringToFront()
            Me.pnllanguage.Visible = True
            Me.Pnltransform.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Leaves the display page. Administrative mode goes back to logging because BtnNext4 sends
    ''' that mode straight past the restart page. Every other mode, including both uninstall paths,
    ''' goes back to the restart page.
    ''' </summary>
    Private Sub BtnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack3.Click
        If RadioInstall.Checked = True Then
            Me.Pnlrestart.BringToFront()
            Me.Pnlrestart.Visible = True
            Me.pnldisplay.Visible = False
        End If
        If RadioRepair.Checked = True Then
            Me.Pnlrestart.BringToFront()
            Me.Pnlrestart.Visible = True
            Me.pnldisplay.Visible = False
        End If
        If RadioAdministrative.Checked = True Then
            Me.PnlLogging.BringToFront()
            Me.PnlLogging.Visible = True
            Me.pnldisplay.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = True Then
            Me.Pnlrestart.BringToFront()
            Me.Pnlrestart.Visible = True
            Me.pnldisplay.Visible = False
        End If
        If RadioAdvertise.Checked = True Then
            Me.Pnlrestart.BringToFront()
            Me.Pnlrestart.Visible = True
            Me.pnldisplay.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = False Then
            Me.Pnlrestart.BringToFront()
            Me.Pnlrestart.Visible = True
            Me.pnldisplay.Visible = False
        End If
        If RadioUpdate.Checked = True Then
            Me.Pnlrestart.BringToFront()
            Me.Pnlrestart.Visible = True
            Me.pnldisplay.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Adds the typed or browsed path as a new last row and selects it. Clearing the text box
    ''' raises txttransform_TextChanged, which also leaves Add disabled until a new valid path is
    ''' entered.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        DataTransform.Rows.Add()
        DataTransform.CurrentCell = DataTransform.Item(0, DataTransform.Rows.Count - 1)
        DataTransform.CurrentCell.Value = txttransform.Text
        BtnNext2.Enabled = True
        txttransform.Text = ""
        BtnAdd.Enabled = False
        BtnRemove.Enabled = True
    End Sub

    ''' <summary>
    ''' Text of four characters or fewer is treated as no file name: Next is disabled and DisableAll
    ''' runs. Longer text is passed to CheckFilename.
    ''' </summary>
    Private Sub txtfilename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfilename.TextChanged
        If txtfilename.Text.Length > 4 Then
            CheckFilename()
        Else
            BtnNext.Enabled = False
            DisableAll()
        End If
    End Sub

    ''' <summary>
    ''' The length check of more than four characters keeps the Substring in checktransform in range
    ''' and means at least one character comes before ".mst".
    ''' </summary>
    Private Sub txttransform_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttransform.TextChanged
        If txttransform.Text.Length > 4 Then
            checktransform()
        Else
            BtnAdd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the same ".mst" rule as the browse dialog to typed text, without showing a message.
    ''' </summary>
    Private Sub checktransform()
        Dim filetype As String
        filetype = LCase(txttransform.Text.Substring(txttransform.Text.Length - 4))
        If filetype = ".mst" Then
            BtnAdd.Enabled = True
        Else
            BtnAdd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected row, so a current row must exist. An empty grid disables Next, matching
    ''' the rule in chktransform_CheckedChanged that checked transforms need at least one row.
    ''' </summary>
    Private Sub BtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemove.Click
        DataTransform.Rows.RemoveAt(DataTransform.CurrentRow.Index)
        If DataTransform.Rows.Count = 0 Then
            BtnRemove.Enabled = False
            BtnNext2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected transform up one place. It inserts a row above, copies the value into it,
    ''' selects it and removes the old row. With rows A,B,C and C selected at index 2: the insert at
    ''' 1 gives A,new,B,C and the current row moves to 3. Index 3 - 2 = 1 gets "C" and becomes
    ''' current, and removing index 1 + 2 = 3 leaves A,C,B. DataTransform_CellEnter keeps Up
    ''' disabled on row 0, so the insert index is never negative.
    ''' </summary>
    Private Sub BtnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUp.Click
        DataTransform.Rows.InsertCopy(DataTransform.CurrentRow.Index, DataTransform.CurrentRow.Index - 1)
        DataTransform.Item(0, DataTransform.CurrentRow.Index - 2).Value = DataTransform.Item(0, DataTransform.CurrentRow.Index).Value
        DataTransform.CurrentCell = DataTransform.Item(0, DataTransform.CurrentRow.Index - 2)
        DataTransform.Rows.RemoveAt(DataTransform.CurrentRow.Index + 2)
    End Sub

    ''' <summary>
    ''' Up is offered only below the first row and Down only above the last. These are the
    ''' preconditions that BtnUp_Click and BtnDown_Click rely on for their index arithmetic.
    ''' </summary>
    Private Sub DataTransform_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataTransform.CellEnter
        If DataTransform.CurrentRow.Index > 0 Then
            BtnUp.Enabled = True
        Else
            BtnUp.Enabled = False
        End If
        If DataTransform.CurrentRow.Index < DataTransform.Rows.Count - 1 Then
            BtnDown.Enabled = True
        Else
            BtnDown.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected transform down one place using the same insert, copy, select and remove
    ''' steps as BtnUp_Click. The new row must go two places below the current one. When the current
    ''' row is second to last, that position is past the end, so Rows.Add appends instead. With
    ''' A,B,C and B selected at index 1 = Count - 2: append gives A,B,C,new, index 3 gets "B" and
    ''' becomes current, and removing 3 - 2 = 1 leaves A,C,B. With A selected at index 0, InsertCopy
    ''' at 2 leads to B,A,C.
    ''' </summary>
    Private Sub BtnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDown.Click
        If DataTransform.CurrentRow.Index = DataTransform.Rows.Count - 2 Then
            DataTransform.Rows.Add()
        Else
            DataTransform.Rows.InsertCopy(DataTransform.CurrentRow.Index, DataTransform.CurrentRow.Index + 2)
        End If
        DataTransform.Item(0, DataTransform.CurrentRow.Index + 2).Value = DataTransform.Item(0, DataTransform.CurrentRow.Index).Value
        DataTransform.CurrentCell = DataTransform.Item(0, DataTransform.CurrentRow.Index + 2)
        DataTransform.Rows.RemoveAt(DataTransform.CurrentRow.Index - 2)
    End Sub

    ''' <summary>
    ''' The disable-cancel option is offered only for the /qb and /qb+ levels, because
    ''' Btnnext3_Click appends "!" only to those.
    ''' </summary>
    Private Sub RadioQB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioQB.CheckedChanged
        If RadioQB.Checked = True Then
            Chkdisablecancel.Enabled = True
        End If
    End Sub

    Private Sub RadioQBplus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioQBplus.CheckedChanged
        If RadioQBplus.Checked = True Then
            Chkdisablecancel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The full-UI, reduced-UI and no-UI levels turn the disable-cancel option off.
    ''' </summary>
    Private Sub RadioQF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioQF.CheckedChanged
        If RadioQF.Checked = True Then
            Chkdisablecancel.Enabled = False
        End If
    End Sub

    Private Sub RadioQR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioQR.CheckedChanged
        If RadioQR.Checked = True Then
            Chkdisablecancel.Enabled = False
        End If
    End Sub

    Private Sub RadioNoUI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioNoUI.CheckedChanged
        If RadioNoUI.Checked = True Then
            Chkdisablecancel.Enabled = False
        End If
    End Sub

    Private Sub RadioQnplus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioQnplus.CheckedChanged
        If RadioQnplus.Checked = True Then
            Chkdisablecancel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Maps the checked UI-level radio button to strdisplay. For example, basic UI with cancel
    ''' disabled gives "/qb!" and basic UI with the modal dialog gives "/qb+!". When no level is
    ''' checked, strdisplay stays Nothing. Every mode then moves to the property page.
    ''' </summary>
    Private Sub Btnnext3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnnext3.Click
        strdisplay = Nothing
        If RadioQF.Checked = True Then
            strdisplay = "/qf"
        End If
        If RadioNoUI.Checked = True Then
            strdisplay = "/qn"
        End If
        If RadioQnplus.Checked = True Then
            strdisplay = "/qn+"
        End If
        If RadioQB.Checked = True Then
            strdisplay = "/qb"
            If Chkdisablecancel.Checked = True Then
                strdisplay = strdisplay & "!"
            End If
        End If
        If RadioQBplus.Checked = True Then
            strdisplay = "/qb+"
            If Chkdisablecancel.Checked = True Then
                strdisplay = strdisplay & "!"
            End If
        End If
        If RadioQR.Checked = True Then
            strdisplay = "/qr"
        End If
        If RadioInstall.Checked = True Or RadioAdministrative.Checked = True Then
            Me.PnlProperty.BringToFront()
            Me.PnlProperty.Visible = True
            Me.pnldisplay.Visible = False
        End If
        If RadioRepair.Checked = True Then
            Me.PnlProperty.BringToFront()
            Me.PnlProperty.Visible = True
            Me.pnldisplay.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = True Then
            Me.PnlProperty.BringToFront()
            Me.PnlProperty.Visible = True
            Me.pnldisplay.Visible = False
        End If
        If RadioAdvertise.Checked = True Then
            Me.PnlProperty.BringToFront()
            Me.PnlProperty.Visible = True
            Me.pnldisplay.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = False Then
            Me.PnlProperty.BringToFront()
            Me.PnlProperty.Visible = True
            Me.pnldisplay.Visible = False
        End If
        If RadioUpdate.Checked = True Then
            Me.PnlProperty.BringToFront()
            Me.PnlProperty.Visible = True
            Me.pnldisplay.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Leaves the logging page for the page each mode came from: transforms for install or
    ''' administrative mode, repair options for repair, the mode page for uninstall when msi is
    ''' True, the original-package page when msi is False, language for advertise and additional
    ''' updates for update.
    ''' </summary>
    Private Sub BtnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack4.Click
        If RadioInstall.Checked = True Or RadioAdministrative.Checked = True Then
            Me.Pnltransform.BringToFront()
            Me.Pnltransform.Visible = True
            Me.PnlLogging.Visible = False
        End If
        If RadioRepair.Checked = True Then
            Me.pnlrepair.BringToFront()
            Me.pnlrepair.Visible = True
            Me.PnlLogging.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = True Then
            Me.PnlMode.BringToFront()
            Me.PnlMode.Visible = True
            Me.PnlLogging.Visible = False
        End If
        If RadioAdvertise.Checked = True Then
            Me.pnllanguage.BringToFront()
            Me.pnllanguage.Visible = True
            Me.PnlLogging.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = False Then
            Me.pnloriginalmsi.BringToFront()
            Me.pnloriginalmsi.Visible = True
            Me.PnlLogging.Visible = False
        End If
        If RadioUpdate.Checked = True Then
            Me.pnladditionalupdates.BringToFront()
            Me.pnladditionalupdates.Visible = True
            Me.PnlLogging.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Choosing no log disables every logging control. Turning logging back on re-enables the
    ''' per-category group only when log-all is unchecked, which keeps the same rule as
    ''' Chklogall_CheckedChanged.
    ''' </summary>
    Private Sub chkLogNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLogNo.CheckedChanged
        If chkLogNo.Checked = False Then
            Chklogall.Enabled = True
            chklogverbose.Enabled = True
            Chklogdebug.Enabled = True
            txtlogpath.Enabled = True
            grplogwrite.Enabled = True
            If Chklogall.Checked = False Then
                grplogging.Enabled = True
            End If
            btnbrowse4.Enabled = True
        Else
            Chklogall.Enabled = False
            chklogverbose.Enabled = False
            Chklogdebug.Enabled = False
            txtlogpath.Enabled = False
            grplogwrite.Enabled = False
            grplogging.Enabled = False
            btnbrowse4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Log-all replaces the individual categories, so their group is disabled while it is checked.
    ''' </summary>
    Private Sub Chklogall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chklogall.CheckedChanged
        If Chklogall.Checked = False Then
            grplogging.Enabled = True
        Else
            grplogging.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds strlog, or leaves it Nothing when no log is wanted. Log-all adds "*" in place of the
    ''' category letters. Verbose "v", extra debug "x", flush "!" and append "+" are added in either
    ''' case, followed by a space and the quoted log path. For example, status, warnings, verbose
    ''' and append with an empty path give /liwv+ followed by the quoted temp path plus
    ''' "\setup.log".
    ''' </summary>
    Private Sub BtnNext4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext4.Click
        strlog = Nothing
        If chkLogNo.Checked = False Then
            strlog = "/l"
            If Chklogall.Checked = True Then
                strlog = strlog & "*"
            Else
                If Chklogstatus.Checked = True Then
                    strlog = strlog & "i"
                End If
                If chklogterminal.Checked = True Then
                    strlog = strlog & "p"
                End If
                If chkfatalexit.Checked = True Then
                    strlog = strlog & "m"
                End If
                If chklogstartup.Checked = True Then
                    strlog = strlog & "a"
                End If
                If chklognonfatal.Checked = True Then
                    strlog = strlog & "w"
                End If
                If chkuserrequests.Checked = True Then
                    strlog = strlog & "u"
                End If
                If chklogactionspecific.Checked = True Then
                    strlog = strlog & "r"
                End If
                If chkallerror.Checked = True Then
                    strlog = strlog & "e"
                End If
                If chklogoutofspace.Checked = True Then
                    strlog = strlog & "o"
                End If
                If ChkloginitialUI.Checked = True Then
                    strlog = strlog & "c"
                End If
            End If
            If chklogverbose.Checked = True Then
                strlog = strlog & "v"
            End If
            If Chklogdebug.Checked = True Then
                strlog = strlog & "x"
            End If
            If RadioFlush.Checked = True Then
                strlog = strlog & "!"
            End If
            If radioappend.Checked = True Then
                strlog = strlog & "+"
            End If
            ' In Visual Basic, comparing a string to Nothing with = also matches an empty string,
            ' so an empty path box uses the default log file.
            If txtlogpath.Text = Nothing Then
                Dim tmppath As String = Path.GetTempPath()
                ' GetTempPath normally ends with a backslash. It is trimmed so that adding
                ' "\setup.log" does not produce a doubled separator.
                If tmppath.Substring(tmppath.Length - 1, 1) = "\" Then
                    tmppath = tmppath.Substring(0, tmppath.Length - 1)
                End If
                strlog = strlog & " " & Chr(34) & tmppath & "\setup.log" & Chr(34)
            Else
                strlog = strlog & " " & Chr(34) & txtlogpath.Text & Chr(34)
            End If
        End If
        ' Administrative mode goes straight to the display page. Every other mode goes to the
        ' restart page first.
        If RadioInstall.Checked = True Then
            Me.Pnlrestart.BringToFront()
            Me.Pnlrestart.Visible = True
            Me.PnlLogging.Visible = False
        End If
        If RadioAdministrative.Checked = True Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.PnlLogging.Visible = False
        End If
        If RadioRepair.Checked = True Then
            Me.Pnlrestart.BringToFront()
            Me.Pnlrestart.Visible = True
            Me.PnlLogging.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = True Then
            Me.Pnlrestart.BringToFront()
            Me.Pnlrestart.Visible = True
            Me.PnlLogging.Visible = False
        End If
        If RadioAdvertise.Checked = True Then
            Me.Pnlrestart.BringToFront()
            Me.Pnlrestart.Visible = True
            Me.PnlLogging.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = False Then
            Me.Pnlrestart.BringToFront()
            Me.Pnlrestart.Visible = True
            Me.PnlLogging.Visible = False
        End If
        If RadioUpdate.Checked = True Then
            Me.Pnlrestart.BringToFront()
            Me.Pnlrestart.Visible = True
            Me.PnlLogging.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Leaves the restart page back to logging for each mode that reaches it. Administrative mode
    ''' never reaches this page, so it has no branch.
    ''' </summary>
    Private Sub btnBack5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack5.Click
        If RadioInstall.Checked = True Then
            Me.PnlLogging.BringToFront()
            Me.PnlLogging.Visible = True
            Me.Pnlrestart.Visible = False
        End If
        If RadioRepair.Checked = True Then
            Me.PnlLogging.BringToFront()
            Me.PnlLogging.Visible = True
            Me.Pnlrestart.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = True Then
            Me.PnlLogging.BringToFront()
            Me.PnlLogging.Visible = True
            Me.Pnlrestart.Visible = False
        End If
        If RadioAdvertise.Checked = True Then
            Me.PnlLogging.BringToFront()
            Me.PnlLogging.Visible = True
            Me.Pnlrestart.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = False Then
            Me.PnlLogging.BringToFront()
            Me.PnlLogging.Visible = True
            Me.Pnlrestart.Visible = False
        End If
        If RadioUpdate.Checked = True Then
            Me.PnlLogging.BringToFront()
            Me.PnlLogging.Visible = True
            Me.Pnlrestart.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The file-repair choices apply only while file repair is checked; btnnext6_Click reads them
    ''' only in that case.
    ''' </summary>
    Private Sub Chkrepairfile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chkrepairfile.CheckedChanged
        If Chkrepairfile.Checked = True Then
            grprepairfile.Enabled = True
        Else
            grprepairfile.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Maps the restart radio buttons to one switch, or Nothing when none is checked, then moves
    ''' every mode to the display page.
    ''' </summary>
    Private Sub BtnNext5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext5.Click
        strrestart = Nothing
        If radionorestart.Checked = True Then
            strrestart = "/norestart"
        End If
        If RadioPromptRestart.Checked = True Then
            strrestart = "/promptrestart"
        End If
        If RadioRestart.Checked = True Then
            strrestart = "/forcerestart"
        End If
        If RadioInstall.Checked = True Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.Pnlrestart.Visible = False
        End If
        If RadioRepair.Checked = True Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.Pnlrestart.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = True Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.Pnlrestart.Visible = False
        End If
        If RadioAdvertise.Checked = True Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.Pnlrestart.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = False Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.Pnlrestart.Visible = False
        End If
        If RadioUpdate.Checked = True Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.Pnlrestart.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The repair page is reached only in repair mode, so Back returns to the mode page only for
    ''' that mode.
    ''' </summary>
    Private Sub btnback6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnback6.Click
        If RadioRepair.Checked = True Then
            Me.PnlMode.BringToFront()
            Me.PnlMode.Visible = True
            Me.pnlrepair.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Adds an empty property row for the user to fill in and allows removal.
    ''' </summary>
    Private Sub Btnpropertyadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnpropertyadd.Click
        Propertytable.Rows.Add()
        BtnPropertyRemove.Enabled = True
    End Sub

    ''' <summary>
    ''' Removes the selected property row; Remove is disabled again once the table is empty.
    ''' </summary>
    Private Sub BtnPropertyRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPropertyRemove.Click
        Propertytable.Rows.RemoveAt(Propertytable.CurrentRow.Index)
        If Propertytable.Rows.Count = 0 Then
            BtnPropertyRemove.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds strrepair from the checked repair options. Visual Basic's &amp; treats the initial
    ''' Nothing as an empty string, so the letters collect from the start. File-level letters (p, o,
    ''' e, d, c, a) are added only when file repair is checked; the cache, shortcut and registry
    ''' letters are added independently. For example, cache, missing files and shortcuts give "vps".
    ''' If nothing is checked, strrepair stays Nothing.
    ''' </summary>
    Private Sub btnnext6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnext6.Click
        strrepair = Nothing
        If chkrepaircache.Checked = True Then
            strrepair = strrepair & "v"
        End If
        If Chkrepairfile.Checked = True Then
            If radiorepairmissing.Checked = True Then
                strrepair = strrepair & "p"
            End If
            If chkrepairmissingold.Checked = True Then
                strrepair = strrepair & "o"
            End If
            If chkrepairoldmissequal.Checked = True Then
                strrepair = strrepair & "e"
            End If
            If chkrepairdiff.Checked = True Then
                strrepair = strrepair & "d"
            End If
            If chkrepairchecksum.Checked = True Then
                strrepair = strrepair & "c"
            End If
            If chkrepairallfiles.Checked = True Then
                strrepair = strrepair & "a"
            End If
        End If
        If chkrepairshortcuts.Checked = True Then
            strrepair = strrepair & "s"
        End If
        If chkmachineregistry.Checked = True Then
            strrepair = strrepair & "m"
        End If
        If chkuserregistry.Checked = True Then
            strrepair = strrepair & "u"
        End If
        If RadioRepair.Checked = True Then
            Me.PnlLogging.BringToFront()
            Me.PnlLogging.Visible = True
            Me.pnlrepair.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Leaves the property page back to the display page for every mode.
    ''' </summary>
    Private Sub Btnback7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnback7.Click
        If RadioInstall.Checked = True Or RadioAdministrative.Checked = True Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.PnlProperty.Visible = False
        End If
        If RadioRepair.Checked = True Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.PnlProperty.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = True Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.PnlProperty.Visible = False
        End If
        If RadioAdvertise.Checked = True Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.PnlProperty.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = False Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.PnlProperty.Visible = False
        End If
        If RadioUpdate.Checked = True Then
            Me.pnldisplay.BringToFront()
            Me.pnldisplay.Visible = True
            Me.PnlProperty.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Column 0 shows property names in upper case; only the displayed text changes here. In column
    ''' 1, double quotes are removed from the stored value because btnnext7_Click wraps each value
    ''' in quotes itself. Any exception is ignored, for example from calling ToString on an empty
    ''' cell whose value is Nothing.
    ''' </summary>
    Private Sub Propertytable_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles Propertytable.CellFormatting
        Try
            If e.ColumnIndex = 0 Then
                e.Value = e.Value.ToString.ToUpper
            End If
            If e.ColumnIndex = 1 Then
                If InStr(e.Value, Chr(34)) > 0 Then
                    Propertytable.Item(e.ColumnIndex, e.RowIndex).Value = Replace(e.Value.ToString, Chr(34), "")
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds strproperties as space-separated NAME="value" pairs. Rows (INSTALLDIR, C:\App) and
    ''' (REBOOT, ReallySuppress) give INSTALLDIR="C:\App" REBOOT="ReallySuppress", with the trailing
    ''' space trimmed off.
    ''' </summary>
    Private Sub btnnext7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnext7.Click
        strproperties = Nothing
        ' propertiesvalid is reset to True first, so only CheckProperties can stop the move to the
        ' finish page. When it is left False, the form stays on the property page.
        propertiesvalid = True
        If Propertytable.Rows.Count > 0 Then
            CheckProperties()
        End If
        If propertiesvalid = True Then
            If Propertytable.Rows.Count > 0 Then
                Dim counter As Integer = -1
                ' Counter starts at -1 and is raised before use, so each row is read once, from 0
                ' through Count - 1.
                Do Until counter = Me.Propertytable.Rows.Count - 1
                    counter = counter + 1
                    strproperties = strproperties & Propertytable.Item(0, counter).Value & "=" & Chr(34) & Propertytable.Item(1, counter).Value & Chr(34) & " "
                Loop
                strproperties = strproperties.Substring(0, strproperties.Length - 1)
            End If
            ' Every mode moves from the property page to the finish page.
            If RadioInstall.Checked = True Or RadioAdministrative.Checked = True Then
                Me.pnlfinish.BringToFront()
                Me.pnlfinish.Visible = True
                Me.PnlProperty.Visible = False
            End If
            If RadioRepair.Checked = True Then
                Me.pnlfinish.BringToFront()
                Me.pnlfinish.Visible = True
                Me.PnlProperty.Visible = False
            End If
            If RadioUninstall.Checked = True And msi = True Then
                Me.pnlfinish.BringToFront()
                Me.pnlfinish.Visible = True
                Me.PnlProperty.Visible = False
            End If
            If RadioAdvertise.Checked = True Then
                Me.pnlfinish.BringToFront()
                Me.pnlfinish.Visible = True
                Me.PnlProperty.Visible = False
            End If
            If RadioUninstall.Checked = True And msi = False Then
                Me.pnlfinish.BringToFront()
                Me.pnlfinish.Visible = True
                Me.PnlProperty.Visible = False
            End If
            If RadioUpdate.Checked = True Then
                Me.pnlfinish.BringToFront()
                Me.pnlfinish.Visible = True
                Me.PnlProperty.Visible = False
            End If
        End If
    End Sub

End Class
