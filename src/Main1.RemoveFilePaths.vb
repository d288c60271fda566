' Rebuilds the msiexec command line shown in richcommand whenever the remove-file-paths checkbox
' is toggled, and exits the application from a menu item. The handler reads form-level strings set
' elsewhere (mode, file names, transforms, properties, log, restart and display switches) and
' picks one block per selected operation radio button. When the box is checked it mostly uses the
' short file, transforms and update names; when unchecked, the full ones. Every block overwrites
' richcommand.Text, so the result depends only on the current fields and radios, not on the text
' shown before.
Partial Public Class Main1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each operation block starts by assigning richcommand.Text rather than appending, and the
    ''' blocks are separate If statements, not ElseIf, so if more than one operation radio were
    ''' checked the last matching block would decide the text. Optional parts are appended only when
    ''' non-empty, while the restart and display switches are always appended, so an empty one
    ''' leaves a trailing space.
    ''' </summary>
    Private Sub chkremovefilepaths_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkremovefilepaths.CheckedChanged

        If chkremovefilepaths.Checked = True Then

            ' Cleared first so that, when no operation radio is checked, the box ends up empty
            ' instead of keeping the previous command.
            richcommand.Text = Nothing

            ' Example: with strmode "/i", strshortfilename "a.msi" and no transforms, properties
            ' or log, the text becomes "msiexec /i a.msi" followed by a space, strrestart, a space
            ' and strdisplay.
            If RadioInstall.Checked = True Then

                ' In this branch RadioUse chooses the full name over the short one; only Install,
                ' Administrative and Uninstall with msi True consult it.
                If RadioUse.Checked = False Then
                    richcommand.Text = "msiexec " + strmode + " " & strshortfilename
                Else
                    richcommand.Text = "msiexec " + strmode + " " & strfilename
                End If

                ' VB compares a String with Nothing as if Nothing were "", so these tests skip
                ' values that are unset or empty. The short transforms name is used here even when
                ' RadioUse selects the full file name.
                If strshorttransforms <> Nothing Then

                    richcommand.Text = richcommand.Text & " TRANSFORMS=" & strshorttransforms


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

            ' Administrative builds like Install but appends no restart switch.
            If RadioAdministrative.Checked = True Then

                If RadioUse.Checked = False Then

                    richcommand.Text = "msiexec " + strmode + " " & strshortfilename

                Else

                    richcommand.Text = "msiexec " + strmode + " " & strfilename

                End If

                If strshorttransforms <> Nothing Then

                    richcommand.Text = richcommand.Text & " TRANSFORMS=" & strshorttransforms

                End If

                If strproperties <> Nothing Then

                    richcommand.Text = richcommand.Text & " " & strproperties

                End If

                If strlog <> Nothing Then
                    richcommand.Text = richcommand.Text & " " & strlog

                End If


                richcommand.Text = richcommand.Text & " " & strdisplay

            End If
            ' strrepair is joined to strmode with no space between them, and the short file name
            ' is used regardless of RadioUse; no transforms are added.
            If RadioRepair.Checked = True Then


                richcommand.Text = "msiexec " + strmode + strrepair + " " & strshortfilename

                If strproperties <> Nothing Then

                    richcommand.Text = richcommand.Text & " " & strproperties


                End If

                If strlog <> Nothing Then

                    richcommand.Text = richcommand.Text & " " & strlog

                End If

                richcommand.Text = richcommand.Text & " " & strrestart


                richcommand.Text = richcommand.Text & " " & strdisplay


            End If

            ' The msi flag splits uninstall into two cases, and since it is either True or False
            ' exactly one of them runs when RadioUninstall is checked.
            If RadioUninstall.Checked = True And msi = True Then
                If RadioUse.Checked = False Then

                    richcommand.Text = "msiexec " + strmode + " " & strshortfilename

                Else

                    richcommand.Text = "msiexec " + strmode + " " + strfilename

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

            ' The short file name is followed by /package with stroriginalmsi wrapped in ChrW(34)
            ' double quotes, so a path containing spaces stays one argument; that path is quoted
            ' in full even in this short-path branch.
            If RadioUninstall.Checked = True And msi = False Then

                richcommand.Text = "msiexec " + strmode + " " & strshortfilename

                richcommand.Text = richcommand.Text & " /package " & ChrW(34) & stroriginalmsi & ChrW(34)

                If strproperties <> Nothing Then

                    richcommand.Text = richcommand.Text & " " & strproperties

                End If

                If strlog <> Nothing Then

                    richcommand.Text = richcommand.Text & " " & strlog

                End If

                richcommand.Text = richcommand.Text & " " & strrestart

                richcommand.Text = richcommand.Text & " " & strdisplay
            End If

            ' stradvertiseto is joined to strmode without a space, transforms are passed with " /t
            ' " rather than TRANSFORMS=, and the optional language part follows them.
            If RadioAdvertise.Checked = True Then

                richcommand.Text = "msiexec " + strmode + stradvertiseto + " " & strshortfilename

                If strshorttransforms <> Nothing Then

                    richcommand.Text = richcommand.Text & " /t " & strshorttransforms

                End If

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

            ' Update puts the short update list in place of the package file name and adds no
            ' transforms.
            If RadioUpdate.Checked = True Then

                richcommand.Text = "msiexec " + strmode + " " & strshortupdates

                If strproperties <> Nothing Then

                    richcommand.Text = richcommand.Text & " " & strproperties


                End If

                If strlog <> Nothing Then

                    richcommand.Text = richcommand.Text & " " & strlog

                End If

                richcommand.Text = richcommand.Text & " " & strrestart

                richcommand.Text = richcommand.Text & " " & strdisplay
            End If

            ' Register and Unregister build only mode and file name; properties, log, restart and
            ' display are not appended.
            If RadioRegister.Checked = True Then

                richcommand.Text = "msiexec " + strmode + " " & strshortfilename

            End If

            If RadioUnregister.Checked = True Then

                richcommand.Text = "msiexec " + strmode + " " & strshortfilename

            End If


        Else

            ' This branch mirrors the checked one but always uses the full strfilename,
            ' strtransforms and strupdates, and does not consult RadioUse.
            richcommand.Text = Nothing

            If RadioInstall.Checked = True Then

                richcommand.Text = "msiexec " + strmode + " " + strfilename

                If strtransforms <> Nothing Then

                    richcommand.Text = richcommand.Text & " TRANSFORMS=" & strtransforms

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

            If RadioAdministrative.Checked = True Then

                ' Same shape as the checked Administrative block: transforms, properties and log
                ' if present, then display, without restart.
                richcommand.Text = "msiexec " + strmode + " " + strfilename

                If strtransforms <> Nothing Then

                    richcommand.Text = richcommand.Text & " TRANSFORMS=" & strtransforms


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

                ' Repair here uses the full file name; strrepair still attaches directly to
                ' strmode.
                richcommand.Text = "msiexec " + strmode + strrepair + " " + strfilename

                If strproperties <> Nothing Then

                    richcommand.Text = richcommand.Text & " " & strproperties

                End If

                If strlog <> Nothing Then

                    richcommand.Text = richcommand.Text & " " & strlog

                End If

                richcommand.Text = richcommand.Text & " " & strrestart

                richcommand.Text = richcommand.Text & " " & strdisplay

            End If

            ' With msi True, uninstall targets the full file name and adds no /package part.
            If RadioUninstall.Checked = True And msi = True Then

                richcommand.Text = "msiexec " + strmode + " " + strfilename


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

                richcommand.Text = "msiexec " + strmode + " " + strfilename


                ' Same quoting as the checked branch: stroriginalmsi is enclosed in double quotes
                ' after /package, behind the full file name.
                richcommand.Text = richcommand.Text & " /package " & ChrW(34) & stroriginalmsi & ChrW(34)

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

                ' Transforms again use " /t " here, now with the full strtransforms, followed by
                ' the language part when set.
                richcommand.Text = "msiexec " + strmode + stradvertiseto + " " + strfilename

                If strtransforms <> Nothing Then

                    richcommand.Text = richcommand.Text & " /t " & strtransforms

                End If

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

                ' strupdates, the full update list, replaces the package file name.
                richcommand.Text = "msiexec " + strmode + " " & strupdates

                If strproperties <> Nothing Then

                    richcommand.Text = richcommand.Text & " " & strproperties


                End If

                If strlog <> Nothing Then

                    richcommand.Text = richcommand.Text & " " & strlog

                End If

                richcommand.Text = richcommand.Text & " " & strrestart

                richcommand.Text = richcommand.Text & " " & strdisplay

            End If

            ' Only mode and full file name, matching the reduced form of the checked branch.
            If RadioRegister.Checked = True Then

                richcommand.Text = "msiexec " + strmode + " " + strfilename

            End If

            If RadioUnregister.Checked = True Then

                richcommand.Text = "msiexec " + strmode + " " + strfilename

            End If


        End If

    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click

        ' Application.Exit closes all open forms and ends the application's message loops, so the
        ' program stops rather than just this window.
        Application.Exit()
    End Sub
End Class
