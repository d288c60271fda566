' This code drives the later pages of a wizard that builds a Windows Installer command line. Each
' Next handler stores a command fragment in a shared field (strlanguage, stradvertiseto,
' strupdates and strshortupdates, stroriginalmsi). It then uses the checked mode radio button to
' decide which panel to hide and which to bring forward, and the Back handlers reverse those
' steps. The patch and package pickers accept a path by its last four characters alone, and that
' check decides whether the Add or Next button is enabled. Showing the property panel rebuilds the
' Insert Property menu from the package's Property table through the Windows Installer COM object.
' The finish page copies or runs the command text and flags commands longer than 255 characters.
Imports System.IO
Partial Public Class Main1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets propertiesvalid for its caller in two passes. The first pass stops at the first row
    ''' whose name (column 0) or value (column 1) is empty. The second pass joins all the names with
    ''' no separator and tests each character, so the names "INSTALLDIR" and "My-Prop" become
    ''' "INSTALLDIRMy-Prop", and the '-' fails the check.
    ''' </summary>
    Private Sub CheckProperties()
        Dim c As Integer = -1
        Dim propertynames As String = ""
        Dim x As Integer
        Dim character As String
        propertiesvalid = True
        For x = 0 To Propertytable.Rows.Count - 1
            ' No separator is needed because only the set of characters matters, not where one
            ' name ends.
            propertynames = propertynames & Propertytable.Item(0, x).Value
            If Propertytable.Item(0, x).Value = "" Or Propertytable.Item(1, x).Value = "" Then
                MsgBox("Properties cannot be NULL or have a NULL value", MsgBoxStyle.Exclamation, "Windows Installer Command Builder")
                propertiesvalid = False
                Exit Sub
            End If
        Next
        ' With no rows, propertynames is "" and Len - 1 is -1, which equals c's start value, so
        ' the loop never runs and the table counts as valid.
        While Not c = Len(propertynames) - 1
            ' c starts at -1, so the first pass reads index 0 and the last pass reads index Len -
            ' 1.
            c = c + 1
            ' Upper-casing first lets lowercase letters pass the same cases as capitals.
            character = UCase(propertynames.Substring(c, 1))
            ' Every listed case is empty and only Case Else changes state, so one bad character
            ' marks the table invalid while the scan still runs to the end.
            Select Case character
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
                Case Else
                    propertiesvalid = False
            End Select
        End While
        ' The message appears once after the full scan, not once per bad character. An empty name
        ' or value has already returned with its own message.
        If propertiesvalid = False Then
            MsgBox("Properties can only contain charaters A-Z,0-9 and underscore", MsgBoxStyle.Exclamation, "Windows Installer Command Builder")
        End If
    End Sub

    ''' <summary>
    ''' A checked default-language box disables the combo, and BtnNext8 then leaves strlanguage as
    ''' Nothing so no /g switch is produced.
    ''' </summary>
    Private Sub Chkdefaultlang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chkdefaultlang.CheckedChanged
        If Chkdefaultlang.Checked = True Then
            combolang.Enabled = False
        Else
            combolang.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Back acts only in advertise mode, where the language page follows the transform page.
    ''' </summary>
    Private Sub BtnBack8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack8.Click
        If RadioAdvertise.Checked = True Then
            Pnltransform.BringToFront()
            Pnltransform.Visible = True
            pnllanguage.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The menu is emptied on every visibility change and refilled only when the panel is shown, so
    ''' items never pile up across visits.
    ''' </summary>
    Private Sub PnlProperty_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlProperty.VisibleChanged
        While Not InstallationPropertyToolStripMenuItem.DropDownItems.Count = 0
            InstallationPropertyToolStripMenuItem.DropDownItems.RemoveAt(0)
        End While
        If PnlProperty.Visible = True Then
            InsertPropertyToolStripMenuItem.Visible = True
            populatepropertymenu()
        Else
            InsertPropertyToolStripMenuItem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' strlanguage is reset first so a language from an earlier pass cannot leak into the command.
    ''' The combo text must exactly match one of the names below to get its numeric language ID.
    ''' </summary>
    Private Sub BtnNext8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext8.Click
        strlanguage = Nothing
        If Chkdefaultlang.Checked = False Then
            If combolang.Text = "Arabic (Saudi Arabia)" Then
                strlanguage = "1025"
            End If

            If combolang.Text = "Basque" Then
                strlanguage = "1069"
            End If

            If combolang.Text = "Bulgarian" Then
                strlanguage = "1026"
            End If

            If combolang.Text = "Catalan" Then
                strlanguage = "1027"
            End If

            If combolang.Text = "Chinese (Simplified)" Then
                strlanguage = "2052"
            End If

            If combolang.Text = "Chinese (Traditional)" Then
                strlanguage = "1028"
            End If

            If combolang.Text = "Croatian" Then
                strlanguage = "1050"
            End If

            If combolang.Text = "Czech" Then
                strlanguage = "1029"
            End If

            If combolang.Text = "Danish" Then
                strlanguage = "1030"
            End If

            If combolang.Text = "Dutch (Standard)" Then
                strlanguage = "1043"
            End If

            If combolang.Text = "English" Then
                strlanguage = "1033"
            End If

            If combolang.Text = "Finnish" Then
                strlanguage = "1035"
            End If

            If combolang.Text = "French (Canadian)" Then
                strlanguage = "3084"
            End If

            If combolang.Text = "French (Standard)" Then
                strlanguage = "1036"
            End If

            If combolang.Text = "German" Then
                strlanguage = "1031"
            End If

            If combolang.Text = "Greek" Then
                strlanguage = "1032"
            End If

            If combolang.Text = "Hebrew" Then
                strlanguage = "1037"
            End If

            If combolang.Text = "Hungarian" Then
                strlanguage = "1038"
            End If

            If combolang.Text = "Indonesian" Then
                strlanguage = "1057"
            End If

            If combolang.Text = "Italian (Standard)" Then
                strlanguage = "1040"
            End If

            If combolang.Text = "Japanese" Then
                strlanguage = "1041"
            End If

            If combolang.Text = "Korean" Then
                strlanguage = "1042"
            End If

            If combolang.Text = "Norwegian (Bokmal)" Then
                strlanguage = "1044"
            End If

            If combolang.Text = "Polish" Then
                strlanguage = "1045"
            End If

            If combolang.Text = "Portuguese (Brazilian)" Then
                strlanguage = "1046"
            End If

            If combolang.Text = "Portuguese (Standard)" Then
                strlanguage = "2070"
            End If

            If combolang.Text = "Romanian" Then
                strlanguage = "1048"
            End If

            If combolang.Text = "Russian" Then
                strlanguage = "1049"
            End If

            If combolang.Text = "Slovak" Then
                strlanguage = "1051"
            End If

            If combolang.Text = "Slovene" Then
                strlanguage = "1060"
            End If


            If combolang.Text = "Spanish (Traditional Sort)" Then
                strlanguage = "1034"
            End If

            If combolang.Text = "Swedish" Then
                strlanguage = "1053"
            End If

            If combolang.Text = "Thai" Then
                strlanguage = "1054"
            End If


            If combolang.Text = "Turkish" Then
                strlanguage = "1055"
            End If

            ' For example, choosing "German" gives "1031" above and "/g 1031" here.
            strlanguage = "/g" + " " + strlanguage
        End If


        ' Only advertise mode moves on to the logging panel from this page.
        If RadioAdvertise.Checked = True Then
            PnlLogging.BringToFront()
            PnlLogging.Visible = True
            pnllanguage.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' In advertise mode the advertise-to page returns to the mode panel.
    ''' </summary>
    Private Sub BtnBack9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack9.Click
        If RadioAdvertise.Checked = True Then
            PnlMode.BringToFront()
            PnlMode.Visible = True
            pnladvertiseto.Visible = False
        End If
    End Sub

    Private Sub chkadditionalupdates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkadditionalupdates.CheckedChanged
        If chkadditionalupdates.Checked = True Then
            Btnbrowse3.Enabled = True
            txtupdate.Enabled = True
            Dataupdate.Enabled = True
            ' An empty list keeps Next disabled until a patch is added. Otherwise Remove is
            ' enabled. Add stays governed by the text box through checkupdate.
            If Dataupdate.Rows.Count = 0 Then
                btnnext10.Enabled = False
            Else
                btnupdateremove.Enabled = True
            End If
        Else
            Btnbrowse3.Enabled = False
            txtupdate.Enabled = False
            Dataupdate.Enabled = False
            ' With the box cleared, Next is always allowed, and btnnext10 then applies the chosen
            ' patch alone.
            btnnext10.Enabled = True
            btnupdateadd.Enabled = False
            btnupdateremove.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Requiring more than four characters keeps Substring(Length - 4) valid and demands at least
    ''' one character before the extension, as in "a.msp".
    ''' </summary>
    Private Sub txtupdate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtupdate.TextChanged
        If txtupdate.Text.Length > 4 Then
            checkupdate()
        Else
            btnupdateadd.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Only the last four characters are compared after lower-casing, so ".MSP" is accepted.
    ''' Whether the file exists is not checked.
    ''' </summary>
    Private Sub checkupdate()
        Dim filetype As String = LCase(txtupdate.Text.Substring(txtupdate.Text.Length - 4))
        If filetype = ".msp" Then
            btnupdateadd.Enabled = True
        Else
            btnupdateadd.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The picker starts where the main open dialog was. Any failure in copying that directory is
    ''' ignored so the dialog still opens.
    ''' </summary>
    Private Sub Btnbrowse3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnbrowse3.Click
        Try
            dlgupdate.InitialDirectory = DlgOpen.InitialDirectory
        Catch ex As Exception
            'do nothing
        End Try
        If dlgupdate.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' A wrong extension leaves txtupdate unchanged and Add disabled.
            Dim filetype As String = LCase(dlgupdate.FileName.Substring(dlgupdate.FileName.Length - 4))
            If filetype = ".msp" Then
                btnupdateadd.Enabled = True
                txtupdate.Text = dlgupdate.FileName
            Else
                btnupdateadd.Enabled = False
                MsgBox("Incorrect Filetype", MsgBoxStyle.Exclamation, "Windows Installer Command Builder")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends the typed path as a new row. Clearing the text box afterwards also fires
    ''' txtupdate_TextChanged, which disables Add again.
    ''' </summary>
    Private Sub btnupdateadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnupdateadd.Click
        Dataupdate.Rows.Add()
        ' Making the new cell current also makes its row CurrentRow, which is the row
        ' btnupdateremove deletes unless the user selects another.
        Dataupdate.CurrentCell = Dataupdate.Item(0, Dataupdate.Rows.Count - 1)
        Dataupdate.CurrentCell.Value = txtupdate.Text
        btnnext10.Enabled = True
        txtupdate.Text = ""
        btnupdateadd.Enabled = False
        btnupdateremove.Enabled = True
    End Sub

    Private Sub btnupdateremove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnupdateremove.Click
        ' Once the last row is gone, Remove and Next are both disabled, matching the state
        ' chkadditionalupdates sets for an empty list.
        Dataupdate.Rows.RemoveAt(Dataupdate.CurrentRow.Index)
        If Dataupdate.Rows.Count = 0 Then
            btnupdateremove.Enabled = False
            btnnext10.Enabled = False
        End If
    End Sub

    Private Sub BtnNext9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext9.Click
        ' The value is "m" for all users and "u" for the current user. If neither button is
        ' checked it stays Nothing.
        stradvertiseto = Nothing
        If radioallusers.Checked = True Then
            stradvertiseto = "m"
        End If
        If Radiocurrentuser.Checked = True Then
            stradvertiseto = "u"
        End If

        If RadioAdvertise.Checked = True Then
            Pnltransform.BringToFront()
            Pnltransform.Visible = True
            pnladvertiseto.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' In update mode the additional-updates page returns to the mode panel.
    ''' </summary>
    Private Sub btnback10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnback10.Click
        If RadioUpdate.Checked = True Then
            PnlMode.BringToFront()
            PnlMode.Visible = True
            pnladditionalupdates.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Chooses where the log is saved, starting in the main dialog's directory. Cancel leaves
    ''' txtlogpath unchanged.
    ''' </summary>
    Private Sub btnbrowse4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowse4.Click
        Try
            dlgsavelog.InitialDirectory = DlgOpen.InitialDirectory
        Catch ex As Exception
            'do nothing
        End Try
        If dlgsavelog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtlogpath.Text = dlgsavelog.FileName
        End If
    End Sub

    ''' <summary>
    ''' This mirrors txtupdate_TextChanged but checks for ".msi" and gates BtnNext11 directly.
    ''' </summary>
    Private Sub txtoriginalmsi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtoriginalmsi.TextChanged
        If txtoriginalmsi.Text.Length > 4 Then
            checkoriginalmsi()
        Else
            BtnNext11.Enabled = False
        End If
    End Sub

    Private Sub checkoriginalmsi()
        Dim filetype As String = LCase(txtoriginalmsi.Text.Substring(txtoriginalmsi.Text.Length - 4))
        If filetype = ".msi" Then
            BtnNext11.Enabled = True
        Else
            BtnNext11.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unlike Btnbrowse3, a wrong extension shows a message but leaves BtnNext11's state as it was.
    ''' </summary>
    Private Sub Btnbrowse5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnbrowse5.Click
        Try
            dlgoriginalmsi.InitialDirectory = DlgOpen.InitialDirectory
        Catch ex As Exception
            'do Nothing
        End Try
        If dlgoriginalmsi.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim filetype As String = LCase(dlgoriginalmsi.FileName.Substring(dlgoriginalmsi.FileName.Length - 4))
            If filetype = ".msi" Then
                txtoriginalmsi.Text = dlgoriginalmsi.FileName
                BtnNext11.Enabled = True
            Else
                MsgBox("Incorrect filetype", MsgBoxStyle.Exclamation, "Windows Installer Command Builder")
            End If
        End If
    End Sub

    ''' <summary>
    ''' strupdates and strshortupdates are reset first to the chosen patch alone, and hold the
    ''' full list only when the box is checked and the list has rows. Otherwise they would carry
    ''' values from an earlier pass.
    ''' </summary>
    Private Sub btnnext10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnext10.Click
        strupdates = strfilename
        strshortupdates = strshortfilename
        If Dataupdate.Rows.Count > 0 And chkadditionalupdates.Checked = True Then
            ' The list opens with a quote and the main file from txtfilename, then adds each row
            ' with ';' after it. For example, main C:\a\p1.msp and row C:\b\p2.msp give
            ' "C:\a\p1.msp;C:\b\p2.msp; before the trim below.
            strupdates = Chr(34) + txtfilename.Text + ";"
            strshortupdates = Chr(34) + Path.GetFileName(txtfilename.Text) + ";"
            Dim x As Integer = -1
            While Not x = Dataupdate.Rows.Count - 1
                x = x + 1
                strupdates = strupdates & Dataupdate.Item(0, x).Value & ";"
                ' Only the file names go into the short form, so the example gives "p1.msp;p2.msp.
                strshortupdates = strshortupdates & Path.GetFileName(Dataupdate.Item(0, x).Value) & ";"
            End While
            ' The final ';' is cut and replaced by the closing quote, giving
            ' "C:\a\p1.msp;C:\b\p2.msp" in the example.
            strupdates = strupdates.Substring(0, strupdates.Length - 1) + Chr(34)
            strshortupdates = strshortupdates.Substring(0, strshortupdates.Length - 1) & Chr(34)
        End If


        ' Update mode moves on to the logging panel.
        If RadioUpdate.Checked = True Then
            PnlLogging.BringToFront()
            PnlLogging.Visible = True
            pnladditionalupdates.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' This page is reached only when uninstalling with msi False, so Back acts only in that case.
    ''' </summary>
    Private Sub BtnBack11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack11.Click
        If RadioUninstall.Checked = True And msi = False Then
            PnlMode.BringToFront()
            PnlMode.Visible = True
            pnloriginalmsi.Visible = False
        End If
    End Sub

    Private Sub BtnNext11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext11.Click
        ' The path is stored before the mode check, so it is kept even when no navigation follows.
        stroriginalmsi = txtoriginalmsi.Text
        If RadioUninstall.Checked = True And msi = False Then
            PnlLogging.BringToFront()
            PnlLogging.Visible = True
            pnloriginalmsi.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Every mode except register and unregister returns to the property panel, whose
    ''' VisibleChanged handler rebuilds the property menu. Register and unregister return to the
    ''' mode panel. If no mode is checked, nothing moves.
    ''' </summary>
    Private Sub btnback12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnback12.Click
        If RadioInstall.Checked = True Or RadioAdministrative.Checked = True Then
            PnlProperty.BringToFront()
            PnlProperty.Visible = True
            pnlfinish.Visible = False
        End If

        If RadioRepair.Checked = True Then
            PnlProperty.BringToFront()
            PnlProperty.Visible = True
            pnlfinish.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = True Then
            PnlProperty.BringToFront()
            PnlProperty.Visible = True
            pnlfinish.Visible = False
        End If
        If RadioAdvertise.Checked = True Then
            PnlProperty.BringToFront()
            PnlProperty.Visible = True
            pnlfinish.Visible = False
        End If
        If RadioUninstall.Checked = True And msi = False Then
            PnlProperty.BringToFront()
            PnlProperty.Visible = True
            pnlfinish.Visible = False
        End If
        If RadioUpdate.Checked = True Then
            PnlProperty.BringToFront()
            PnlProperty.Visible = True
            pnlfinish.Visible = False
        End If
        If RadioRegister.Checked = True Or RadioUnregister.Checked = True Then
            PnlMode.BringToFront()
            PnlMode.Visible = True
            pnlfinish.Visible = False
        End If
    End Sub

    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        Application.Exit()
    End Sub

    Private Sub BtnClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClipboard.Click
        ' This copies the rich text box as it stands, including any edits the user typed into the
        ' command.
        Clipboard.SetDataObject(richcommand.Text)
        MsgBox("Command copied to clipboard", MsgBoxStyle.Information, "Windows Installer Command Builder")
    End Sub
    Private Sub BtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRun.Click
        ' Shell starts the text as a command line and returns without waiting for it to finish.
        Shell(richcommand.Text, AppWinStyle.NormalFocus)
    End Sub

    Private Sub richcommand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles richcommand.TextChanged
        ' A command of exactly 255 characters still counts as short.
        If richcommand.Text.Length <= 255 Then
            lblwarning.ForeColor = Color.Black
            lblwarning.Text = "Your command has 255 characters or less and will work with most deployment systems"
        Else
            lblwarning.ForeColor = Color.DarkRed
            lblwarning.Text = "Your command has more than 255 characters and may not work with some deployment systems"
        End If
    End Sub

    ''' <summary>
    ''' Lists the package's property names in the Insert Property menu, through the handler
    ''' NewMenu_Click. The menu is left untouched when RadioUse is checked.
    ''' </summary>
    Private Sub populatepropertymenu()
        If Not RadioUse.Checked = True Then
            Dim oFileInfo As New System.IO.FileInfo(txtfilename.Text)
            Dim installer As Object
            Dim database As Object
            Dim rec As Object
            Dim view As Object
            ' A patch has no Property table, so only an .msi package (msi is True) is read.
            If oFileInfo.Exists And msi Then
                InstallationPropertyToolStripMenuItem.Enabled = True
                installer = CreateObject("WindowsInstaller.Installer")
                ' Mode 0 opens the database read-only, so the package is not modified.
                database = installer.OpenDatabase(txtfilename.Text, 0)
                view = database.OpenView("SELECT `Property` FROM `Property`")
                view.Execute()
                Do
                    Try
                        ' The loop has no end test of its own. When fetch has no more records,
                        ' reading stringdata fails, and the catch leaves the loop.
                        rec = view.fetch
                        ' Only names that checkvendorprop accepts are offered in the menu.
                        If checkvendorprop(rec.stringdata(1)) = True Then
                            InstallationPropertyToolStripMenuItem.DropDownItems.Add(rec.stringdata(1), Nothing, AddressOf NewMenu_Click)
                        End If
                    Catch ex As Exception
                        Exit Do
                    End Try
                Loop
                ' The view is closed only after the fetch loop ends.
                view.Close()
            Else
                InstallationPropertyToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub
End Class
