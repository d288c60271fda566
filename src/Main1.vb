' Declares part of a Windows Forms window class: a set of menu items bound with WithEvents, and a
' group of public shared fields holding strings, three untyped values and a validity flag.
' Construction only calls InitializeComponent. Disposal releases the components container before
' the base form cleans up. Because the fields are Shared, every instance of the form and any other
' code read and write the same values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in this class attach to these items through Handles clauses;
    ''' assigning a new object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents SetURLForTheUpdateChannelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetInstallationCommentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetInstallationContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OverrideTheEstimatedSizeOfTheInstallationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreventInstallationFromAppearingInAddRemoveProgramsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetURLForProgramsHomePageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetURLForProgramUpdateInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisableModificationOfInstallationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisableRemoveButtonInAddRemoveProgramsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstallAdvertisedShortcutsAsStandardShortcutsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisableRollbackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetInstallationLevelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetActionsToLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetRootDriveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UseShortFilenameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmulateRunningViaSetupExecutableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsInstallerHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsInstallerPropertyReferenceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisableRepairButtonInAddRemoveProgramsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetInstallationDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' None of these shared fields has an initializer, so the flag starts False and the strings
    ''' start as Nothing until code assigns them; they last for the whole program, not per form.
    ''' </summary>
    Public Shared propertiesvalid As Boolean
    Public Shared strmode As String
    Public Shared strfilename As String
    Public Shared strrepair As String
    Public Shared strlog As String
    Public Shared strrestart As String
    Public Shared stradvertiseto As String
    Public Shared strtransforms As String
    Public Shared strdisplay As String
    Public Shared stroriginalmsi As String
    Public Shared strproperties As String
    Public Shared strupdates As String
    Public Shared strlanguage As String
    ''' <summary>
    ''' Typed Object rather than String, so these three can hold any value and need runtime
    ''' conversion when used as text.
    ''' </summary>
    Public Shared strshortfilename As Object
    Public Shared strshorttransforms As Object
    Public Shared strshortupdates As Object

    ''' <summary>
    ''' No shared field is reset here, so a second form sees values set earlier.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing True), and only if it
        ' was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every path, so the base form's own cleanup always happens.
        MyBase.Dispose(disposing)
    End Sub
End Class
