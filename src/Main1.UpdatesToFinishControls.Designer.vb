Partial Class Main1
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnupdateadd As System.Windows.Forms.Button
    Friend WithEvents btnback10 As System.Windows.Forms.Button
    Friend WithEvents btnnext10 As System.Windows.Forms.Button
    Friend WithEvents Btnbrowse3 As System.Windows.Forms.Button
    Friend WithEvents txtupdate As System.Windows.Forms.TextBox
    Friend WithEvents chkadditionalupdates As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dlgupdate As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnbrowse4 As System.Windows.Forms.Button
    Friend WithEvents dlgsavelog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents pnloriginalmsi As System.Windows.Forms.Panel
    Friend WithEvents BtnBack11 As System.Windows.Forms.Button
    Friend WithEvents BtnNext11 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Btnbrowse5 As System.Windows.Forms.Button
    Friend WithEvents txtoriginalmsi As System.Windows.Forms.TextBox
    Friend WithEvents dlgoriginalmsi As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pnlfinish As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblwarning As System.Windows.Forms.Label
    Friend WithEvents chkremovefilepaths As System.Windows.Forms.CheckBox
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents btnback12 As System.Windows.Forms.Button
    Friend WithEvents BtnClipboard As System.Windows.Forms.Button
    Friend WithEvents BtnRun As System.Windows.Forms.Button
    Friend WithEvents richcommand As System.Windows.Forms.RichTextBox
    Friend WithEvents CommonPropertyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListFeaturesToBeInstalledLocallyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListFeaturesToBeAdvertisedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListFeaturesToBeInstalledInTheirDefaultConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListFeaturesToRunFromSourceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListFeaturesToBeRemovedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListFeaturesToBeReinstalledToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetReinstallModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListComponentsIDsToBeInstalledLocallyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListComponentIDsToRunFromSourceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListFileKeysToBeInstalledLocallyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListFileKeysToBeRunFromSourceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetInitialActionAfterTheInstallerIsInitialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstallForAllUsersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstallForIndividualUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
