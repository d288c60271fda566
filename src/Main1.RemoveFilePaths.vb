Imports System.io


Partial Public Class Main1
    Inherits System.Windows.Forms.Form


    Private Sub chkremovefilepaths_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkremovefilepaths.CheckedChanged

        If chkremovefilepaths.Checked = True Then

            ' Cleared first so the box stays empty when no operation is checked, since every block
            ' below replaces the text rather than adding to an earlier build.
            Richcommand.Text = Nothing

            ' These are separate If blocks, not ElseIf, and each one assigns the text afresh. They
            ' assume only one operation radio button is checked. If more than one were, the text
            ' from the last matching block would be shown.
            If RadioInstall.Checked = True Then

                '************* Radio Install Real

                If RadioUse.Checked = False Then
                    ' Even with short paths on, RadioUse checked keeps the full file name here.
                    ' Repair, Advertise, Update, Register, Unregister and the msi = False
                    ' uninstall have no such check and always use the short form.
                    Richcommand.Text = "msiexec " + strmode + " " & (strshortfilename)
                Else
                    Richcommand.Text = "msiexec " + strmode + " " & strfilename
                End If

                If strshorttransforms <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " TRANSFORMS=" & strshorttransforms


                End If

                ' In a VB string comparison an empty string equals Nothing, so blank properties
                ' are skipped just as unset ones are.
                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties

                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                ' Restart and display are appended without a check, so an unset value still adds a
                ' separating space.
                Richcommand.Text = Richcommand.Text & " " & strrestart

                Richcommand.Text = Richcommand.Text & " " & strdisplay


            End If

            '************* Radio Administrative Real

            If RadioAdministrative.Checked = True Then

                If RadioUse.Checked = False Then

                    Richcommand.Text = "msiexec " + strmode + " " & (strshortfilename)

                Else

                    Richcommand.Text = "msiexec " + strmode + " " & strfilename

                End If

                If strshorttransforms <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " TRANSFORMS=" & strshorttransforms

                End If

                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties

                End If

                If strlog <> Nothing Then
                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If


                ' The administrative form takes no restart option; only the display option follows
                ' the log.
                Richcommand.Text = Richcommand.Text & " " & strdisplay

            End If
            '***********RADIO REPAIR
            If RadioRepair.Checked = True Then


                ' strrepair is joined to strmode with no space between them, so the two form a
                ' single switch ahead of the file name.
                Richcommand.Text = "msiexec " + strmode + strrepair + " " & (strshortfilename)

                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties


                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                Richcommand.Text = Richcommand.Text & " " & strrestart


                Richcommand.Text = Richcommand.Text & " " & strdisplay


            End If

            ' msi picks between the two uninstall forms. Both blocks test it, so exactly one of
            ' them runs when Uninstall is checked.
            If RadioUninstall.Checked = True And msi = True Then
                If RadioUse.Checked = False Then

                    Richcommand.Text = "msiexec " + strmode + " " & (strshortfilename)

                Else

                    Richcommand.Text = "msiexec " + strmode + " " + strfilename

                End If

                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties

                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                Richcommand.Text = Richcommand.Text & " " & strrestart

                Richcommand.Text = Richcommand.Text & " " & strdisplay
            End If

            If RadioUninstall.Checked = True And msi = False Then

                Richcommand.Text = "msiexec " + strmode + " " & (strshortfilename)

                ' The package from stroriginalmsi is always wrapped in double quotes (ChrW(34))
                ' and is never shortened, whichever path mode is chosen.
                Richcommand.Text = Richcommand.Text & " /package " & ChrW(34) & (stroriginalmsi) & ChrW(34)

                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties

                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                Richcommand.Text = Richcommand.Text & " " & strrestart

                Richcommand.Text = Richcommand.Text & " " & strdisplay
            End If

            If RadioAdvertise.Checked = True Then

                ' stradvertiseto is joined to strmode with no space, so together they make one
                ' switch.
                Richcommand.Text = "msiexec " + strmode + stradvertiseto + " " & (strshortfilename)

                If strshorttransforms <> Nothing Then

                    ' Advertising passes transforms with the /t switch rather than TRANSFORMS=,
                    ' and any language part comes after them.
                    Richcommand.Text = Richcommand.Text & " /t " & strshorttransforms

                End If

                If strlanguage <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlanguage

                End If

                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties


                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                Richcommand.Text = Richcommand.Text & " " & strrestart

                Richcommand.Text = Richcommand.Text & " " & strdisplay
            End If

            If RadioUpdate.Checked = True Then

                ' Update puts the update list where the file name would go, and RadioUse is not
                ' consulted.
                Richcommand.Text = "msiexec " + strmode + " " & strshortupdates

                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties


                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                Richcommand.Text = Richcommand.Text & " " & strrestart

                Richcommand.Text = Richcommand.Text & " " & strdisplay
            End If

            If RadioRegister.Checked = True Then

                ' Register and unregister take only the mode and the file name. Transforms,
                ' properties, log, restart and display are left out.
                Richcommand.Text = "msiexec " + strmode + " " & strshortfilename

            End If

            If RadioUnregister.Checked = True Then

                Richcommand.Text = "msiexec " + strmode + " " & strshortfilename

            End If


        Else '**************If Checkbox Remove File Paths = Not Checked

            ' Without short paths, every operation uses strfilename, strtransforms and strupdates
            ' as stored, with no RadioUse check.
            Richcommand.Text = Nothing

            If RadioInstall.Checked = True Then

                Richcommand.Text = "msiexec " + strmode + " " + strfilename

                If strtransforms <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " TRANSFORMS=" & strtransforms

                End If

                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties


                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                Richcommand.Text = Richcommand.Text & " " & strrestart

                Richcommand.Text = Richcommand.Text & " " & strdisplay
            End If

            If RadioAdministrative.Checked = True Then

                Richcommand.Text = "msiexec " + strmode + " " + strfilename

                If strtransforms <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " TRANSFORMS=" & strtransforms


                End If

                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties


                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                Richcommand.Text = Richcommand.Text & " " & strdisplay


            End If

            If RadioRepair.Checked = True Then

                Richcommand.Text = "msiexec " + strmode + strrepair + " " + strfilename

                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties

                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                Richcommand.Text = Richcommand.Text & " " & strrestart

                Richcommand.Text = Richcommand.Text & " " & strdisplay

            End If

            If RadioUninstall.Checked = True And msi = True Then

                Richcommand.Text = "msiexec " + strmode + " " + strfilename


                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties

                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                Richcommand.Text = Richcommand.Text & " " & strrestart

                Richcommand.Text = Richcommand.Text & " " & strdisplay

            End If

            If RadioUninstall.Checked = True And msi = False Then

                Richcommand.Text = "msiexec " + strmode + " " + strfilename


                Richcommand.Text = Richcommand.Text & " /package " & ChrW(34) & (stroriginalmsi) & ChrW(34)

                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties

                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                Richcommand.Text = Richcommand.Text & " " & strrestart

                Richcommand.Text = Richcommand.Text & " " & strdisplay

            End If

            If RadioAdvertise.Checked = True Then

                Richcommand.Text = "msiexec " + strmode + stradvertiseto + " " + strfilename

                If strtransforms <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " /t " & strtransforms

                End If

                If strlanguage <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlanguage


                End If


                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties


                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                Richcommand.Text = Richcommand.Text & " " & strrestart

                Richcommand.Text = Richcommand.Text & " " & strdisplay

            End If

            If RadioUpdate.Checked = True Then

                Richcommand.Text = "msiexec " + strmode + " " & strupdates

                If strproperties <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strproperties


                End If

                If strlog <> Nothing Then

                    Richcommand.Text = Richcommand.Text & " " & strlog

                End If

                Richcommand.Text = Richcommand.Text & " " & strrestart

                Richcommand.Text = Richcommand.Text & " " & strdisplay

            End If

            If RadioRegister.Checked = True Then

                Richcommand.Text = "msiexec " + strmode + " " + strfilename

            End If

            If RadioUnregister.Checked = True Then

                Richcommand.Text = "msiexec " + strmode + " " + strfilename

            End If


        End If

    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click

        Application.Exit()
    End Sub
End Class
