Partial Public Class Main1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    '''<summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main1))
        Me.DlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.txtfilename = New System.Windows.Forms.TextBox
        Me.BtnBrowse = New System.Windows.Forms.Button
        Me.GboxMode = New System.Windows.Forms.GroupBox
        Me.RadioRegister = New System.Windows.Forms.RadioButton
        Me.RadioUnregister = New System.Windows.Forms.RadioButton
        Me.RadioAdvertise = New System.Windows.Forms.RadioButton
        Me.RadioUninstall = New System.Windows.Forms.RadioButton
        Me.RadioUpdate = New System.Windows.Forms.RadioButton
        Me.RadioRepair = New System.Windows.Forms.RadioButton
        Me.RadioAdministrative = New System.Windows.Forms.RadioButton
        Me.RadioInstall = New System.Windows.Forms.RadioButton
        Me.BtnNext = New System.Windows.Forms.Button
        Me.PnlMode = New System.Windows.Forms.Panel
        Me.GrpSource = New System.Windows.Forms.GroupBox
        Me.ComboProducts = New System.Windows.Forms.ComboBox
        Me.RadioUse = New System.Windows.Forms.RadioButton
        Me.RadioNew = New System.Windows.Forms.RadioButton
        Me.Pnltransform = New System.Windows.Forms.Panel
        Me.BtnDown = New System.Windows.Forms.Button
        Me.BtnUp = New System.Windows.Forms.Button
        Me.DataTransform = New System.Windows.Forms.DataGridView
        Me.TransformsAdded = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BtnRemove = New System.Windows.Forms.Button
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.BtnBack2 = New System.Windows.Forms.Button
        Me.BtnNext2 = New System.Windows.Forms.Button
        Me.BtnBrowse2 = New System.Windows.Forms.Button
        Me.txttransform = New System.Windows.Forms.TextBox
        Me.chktransform = New System.Windows.Forms.CheckBox
        Me.DlgTransform = New System.Windows.Forms.OpenFileDialog
        Me.MenuMain = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertPropertyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommonPropertyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetInstallationDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListFeaturesToBeInstalledLocallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListFeaturesToBeAdvertisedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListFeaturesToBeInstalledInTheirDefaultConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListFeaturesToRunFromSourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListFeaturesToBeRemovedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListFeaturesToBeReinstalledToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetReinstallModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListComponentsIDsToBeInstalledLocallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListComponentIDsToRunFromSourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListFileKeysToBeInstalledLocallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListFileKeysToBeRunFromSourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetInitialActionAfterTheInstallerIsInitialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstallForAllUsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstallForIndividualUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetURLForTheUpdateChannelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetInstallationCommentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetInstallationContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisableRepairButtonInAddRemoveProgramsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OverrideTheEstimatedSizeOfTheInstallationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreventInstallationFromAppearingInAddRemoveProgramsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetURLForProgramsHomePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetURLForProgramUpdateInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisableModificationOfInstallationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisableRemoveButtonInAddRemoveProgramsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstallAdvertisedShortcutsAsStandardShortcutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisableRollbackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetInstallationLevelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetActionsToLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetRootDriveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UseShortFilenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmulateRunningViaSetupExecutableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstallationPropertyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowsInstallerHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowsInstallerPropertyReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutWindowsInstallerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutCommandLineBuilderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pnldisplay = New System.Windows.Forms.Panel
        Me.BtnBack3 = New System.Windows.Forms.Button
        Me.Btnnext3 = New System.Windows.Forms.Button
        Me.grpdisplay = New System.Windows.Forms.GroupBox
        Me.Chkdisablecancel = New System.Windows.Forms.CheckBox
        Me.RadioQF = New System.Windows.Forms.RadioButton
        Me.RadioQR = New System.Windows.Forms.RadioButton
        Me.RadioQBplus = New System.Windows.Forms.RadioButton
        Me.RadioQB = New System.Windows.Forms.RadioButton
        Me.RadioQnplus = New System.Windows.Forms.RadioButton
        Me.RadioNoUI = New System.Windows.Forms.RadioButton
        Me.grplogging = New System.Windows.Forms.GroupBox
        Me.chklogterminal = New System.Windows.Forms.CheckBox
        Me.chklogactionspecific = New System.Windows.Forms.CheckBox
        Me.ChkloginitialUI = New System.Windows.Forms.CheckBox
        Me.chklogstartup = New System.Windows.Forms.CheckBox
        Me.chkallerror = New System.Windows.Forms.CheckBox
        Me.chklogoutofspace = New System.Windows.Forms.CheckBox
        Me.chkfatalexit = New System.Windows.Forms.CheckBox
        Me.chkuserrequests = New System.Windows.Forms.CheckBox
        Me.Chklogstatus = New System.Windows.Forms.CheckBox
        Me.chklognonfatal = New System.Windows.Forms.CheckBox
        Me.PnlLogging = New System.Windows.Forms.Panel
        Me.btnbrowse4 = New System.Windows.Forms.Button
        Me.grplogwrite = New System.Windows.Forms.GroupBox
        Me.RadioFlush = New System.Windows.Forms.RadioButton
        Me.radioappend = New System.Windows.Forms.RadioButton
        Me.chkLogNo = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtlogpath = New System.Windows.Forms.TextBox
        Me.Chklogdebug = New System.Windows.Forms.CheckBox
        Me.chklogverbose = New System.Windows.Forms.CheckBox
        Me.Chklogall = New System.Windows.Forms.CheckBox
        Me.BtnNext4 = New System.Windows.Forms.Button
        Me.BtnBack4 = New System.Windows.Forms.Button
        Me.Pnlrestart = New System.Windows.Forms.Panel
        Me.GrpRestart = New System.Windows.Forms.GroupBox
        Me.RadioRestart = New System.Windows.Forms.RadioButton
        Me.RadioPromptRestart = New System.Windows.Forms.RadioButton
        Me.radionorestart = New System.Windows.Forms.RadioButton
        Me.BtnNext5 = New System.Windows.Forms.Button
        Me.btnBack5 = New System.Windows.Forms.Button
        Me.pnlrepair = New System.Windows.Forms.Panel
        Me.grprepairfile = New System.Windows.Forms.GroupBox
        Me.chkrepairallfiles = New System.Windows.Forms.RadioButton
        Me.chkrepairchecksum = New System.Windows.Forms.RadioButton
        Me.chkrepairdiff = New System.Windows.Forms.RadioButton
        Me.chkrepairoldmissequal = New System.Windows.Forms.RadioButton
        Me.chkrepairmissingold = New System.Windows.Forms.RadioButton
        Me.radiorepairmissing = New System.Windows.Forms.RadioButton
        Me.grprepair = New System.Windows.Forms.GroupBox
        Me.Chkrepairfile = New System.Windows.Forms.CheckBox
        Me.chkrepaircache = New System.Windows.Forms.CheckBox
        Me.chkuserregistry = New System.Windows.Forms.CheckBox
        Me.chkrepairshortcuts = New System.Windows.Forms.CheckBox
        Me.chkmachineregistry = New System.Windows.Forms.CheckBox
        Me.btnnext6 = New System.Windows.Forms.Button
        Me.btnback6 = New System.Windows.Forms.Button
        Me.PnlProperty = New System.Windows.Forms.Panel
        Me.BtnPropertyRemove = New System.Windows.Forms.Button
        Me.Btnpropertyadd = New System.Windows.Forms.Button
        Me.btnnext7 = New System.Windows.Forms.Button
        Me.Btnback7 = New System.Windows.Forms.Button
        Me.Propertytable = New System.Windows.Forms.DataGridView
        Me.datagridproperty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridvalue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnllanguage = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Chkdefaultlang = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.combolang = New System.Windows.Forms.ComboBox
        Me.BtnBack8 = New System.Windows.Forms.Button
        Me.BtnNext8 = New System.Windows.Forms.Button
        Me.pnladvertiseto = New System.Windows.Forms.Panel
        Me.grpadvertiseto = New System.Windows.Forms.GroupBox
        Me.radioallusers = New System.Windows.Forms.RadioButton
        Me.Radiocurrentuser = New System.Windows.Forms.RadioButton
        Me.BtnBack9 = New System.Windows.Forms.Button
        Me.BtnNext9 = New System.Windows.Forms.Button
        Me.pnladditionalupdates = New System.Windows.Forms.Panel
        Me.Dataupdate = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnupdateremove = New System.Windows.Forms.Button
        Me.btnupdateadd = New System.Windows.Forms.Button
        Me.btnback10 = New System.Windows.Forms.Button
        Me.btnnext10 = New System.Windows.Forms.Button
        Me.Btnbrowse3 = New System.Windows.Forms.Button
        Me.txtupdate = New System.Windows.Forms.TextBox
        Me.chkadditionalupdates = New System.Windows.Forms.CheckBox
        Me.dlgupdate = New System.Windows.Forms.OpenFileDialog
        Me.dlgsavelog = New System.Windows.Forms.SaveFileDialog
        Me.pnloriginalmsi = New System.Windows.Forms.Panel
        Me.BtnBack11 = New System.Windows.Forms.Button
        Me.BtnNext11 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Btnbrowse5 = New System.Windows.Forms.Button
        Me.txtoriginalmsi = New System.Windows.Forms.TextBox
        Me.dlgoriginalmsi = New System.Windows.Forms.OpenFileDialog
        Me.pnlfinish = New System.Windows.Forms.Panel
        Me.richcommand = New System.Windows.Forms.RichTextBox
        Me.chkremovefilepaths = New System.Windows.Forms.CheckBox
        Me.btnFinish = New System.Windows.Forms.Button
        Me.btnback12 = New System.Windows.Forms.Button
        Me.BtnClipboard = New System.Windows.Forms.Button
        Me.BtnRun = New System.Windows.Forms.Button
        Me.lblwarning = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GboxMode.SuspendLayout()
        Me.PnlMode.SuspendLayout()
        Me.GrpSource.SuspendLayout()
        Me.Pnltransform.SuspendLayout()
        CType(Me.DataTransform, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuMain.SuspendLayout()
        Me.pnldisplay.SuspendLayout()
        Me.grpdisplay.SuspendLayout()
        Me.grplogging.SuspendLayout()
        Me.PnlLogging.SuspendLayout()
        Me.grplogwrite.SuspendLayout()
        Me.Pnlrestart.SuspendLayout()
        Me.GrpRestart.SuspendLayout()
        Me.pnlrepair.SuspendLayout()
        Me.grprepairfile.SuspendLayout()
        Me.grprepair.SuspendLayout()
        Me.PnlProperty.SuspendLayout()
        CType(Me.Propertytable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllanguage.SuspendLayout()
        Me.pnladvertiseto.SuspendLayout()
        Me.grpadvertiseto.SuspendLayout()
        Me.pnladditionalupdates.SuspendLayout()
        CType(Me.Dataupdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnloriginalmsi.SuspendLayout()
        Me.pnlfinish.SuspendLayout()
        Me.SuspendLayout()
        '
        'DlgOpen
        '
        Me.DlgOpen.AddExtension = False
        Me.DlgOpen.CheckFileExists = False
        Me.DlgOpen.CheckPathExists = False
        Me.DlgOpen.Filter = "Windows Installer Files (*.msi;*.msp;*.dll;*.ocx)|*.msi;*.msp;*.dll;*.ocx|Instal" & _
            "lation Files (*.msi)|*.msi|Patch Files (*.msp)|*.msp|Modules (*.dll;*.ocx)|*.ocx" & _
            ";*.dll"
        Me.DlgOpen.SupportMultiDottedExtensions = True
        Me.DlgOpen.Title = "Select Windows Installer File"
        '
        'txtfilename
        '
        Me.txtfilename.Location = New System.Drawing.Point(132, 15)
        Me.txtfilename.Name = "txtfilename"
        Me.txtfilename.Size = New System.Drawing.Size(245, 20)
        Me.txtfilename.TabIndex = 1
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Location = New System.Drawing.Point(381, 13)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.BtnBrowse.TabIndex = 0
        Me.BtnBrowse.Text = "&Browse..."
        Me.BtnBrowse.UseVisualStyleBackColor = True
        '
        'GboxMode
        '
        Me.GboxMode.Controls.Add(Me.RadioRegister)
        Me.GboxMode.Controls.Add(Me.RadioUnregister)
        Me.GboxMode.Controls.Add(Me.RadioAdvertise)
        Me.GboxMode.Controls.Add(Me.RadioUninstall)
        Me.GboxMode.Controls.Add(Me.RadioUpdate)
        Me.GboxMode.Controls.Add(Me.RadioRepair)
        Me.GboxMode.Controls.Add(Me.RadioAdministrative)
        Me.GboxMode.Controls.Add(Me.RadioInstall)
        Me.GboxMode.Location = New System.Drawing.Point(9, 79)
        Me.GboxMode.Name = "GboxMode"
        Me.GboxMode.Size = New System.Drawing.Size(377, 119)
        Me.GboxMode.TabIndex = 3
        Me.GboxMode.TabStop = False
        Me.GboxMode.Text = "Mode"
        '
        'RadioRegister
        '
        Me.RadioRegister.AutoSize = True
        Me.RadioRegister.Enabled = False
        Me.RadioRegister.Location = New System.Drawing.Point(132, 65)
        Me.RadioRegister.Name = "RadioRegister"
        Me.RadioRegister.Size = New System.Drawing.Size(102, 17)
        Me.RadioRegister.TabIndex = 7
        Me.RadioRegister.TabStop = True
        Me.RadioRegister.Text = "Register Module"
        Me.RadioRegister.UseVisualStyleBackColor = True
        '
        'RadioUnregister
        '
        Me.RadioUnregister.AutoSize = True
        Me.RadioUnregister.Enabled = False
        Me.RadioUnregister.Location = New System.Drawing.Point(132, 88)
        Me.RadioUnregister.Name = "RadioUnregister"
        Me.RadioUnregister.Size = New System.Drawing.Size(111, 17)
        Me.RadioUnregister.TabIndex = 6
        Me.RadioUnregister.TabStop = True
        Me.RadioUnregister.Text = "Unregister Module"
        Me.RadioUnregister.UseVisualStyleBackColor = True
        '
        'RadioAdvertise
        '
        Me.RadioAdvertise.AutoSize = True
        Me.RadioAdvertise.Enabled = False
        Me.RadioAdvertise.Location = New System.Drawing.Point(132, 19)
        Me.RadioAdvertise.Name = "RadioAdvertise"
        Me.RadioAdvertise.Size = New System.Drawing.Size(69, 17)
        Me.RadioAdvertise.TabIndex = 5
        Me.RadioAdvertise.TabStop = True
        Me.RadioAdvertise.Text = "Advertise"
        Me.RadioAdvertise.UseVisualStyleBackColor = True
        '
        'RadioUninstall
        '
        Me.RadioUninstall.AutoSize = True
        Me.RadioUninstall.Enabled = False
        Me.RadioUninstall.Location = New System.Drawing.Point(6, 88)
        Me.RadioUninstall.Name = "RadioUninstall"
        Me.RadioUninstall.Size = New System.Drawing.Size(65, 17)
        Me.RadioUninstall.TabIndex = 4
        Me.RadioUninstall.TabStop = True
        Me.RadioUninstall.Text = "Uninstall"
        Me.RadioUninstall.UseVisualStyleBackColor = True
        '
        'RadioUpdate
        '
        Me.RadioUpdate.AutoSize = True
        Me.RadioUpdate.Enabled = False
        Me.RadioUpdate.Location = New System.Drawing.Point(132, 42)
        Me.RadioUpdate.Name = "RadioUpdate"
        Me.RadioUpdate.Size = New System.Drawing.Size(60, 17)
        Me.RadioUpdate.TabIndex = 3
        Me.RadioUpdate.TabStop = True
        Me.RadioUpdate.Text = "Update"
        Me.RadioUpdate.UseVisualStyleBackColor = True
        '
        'RadioRepair
        '
        Me.RadioRepair.AutoSize = True
        Me.RadioRepair.Enabled = False
        Me.RadioRepair.Location = New System.Drawing.Point(6, 65)
        Me.RadioRepair.Name = "RadioRepair"
        Me.RadioRepair.Size = New System.Drawing.Size(56, 17)
        Me.RadioRepair.TabIndex = 2
        Me.RadioRepair.TabStop = True
        Me.RadioRepair.Text = "Repair"
        Me.RadioRepair.UseVisualStyleBackColor = True
        '
        'RadioAdministrative
        '
        Me.RadioAdministrative.AutoSize = True
        Me.RadioAdministrative.Enabled = False
        Me.RadioAdministrative.Location = New System.Drawing.Point(6, 42)
        Me.RadioAdministrative.Name = "RadioAdministrative"
        Me.RadioAdministrative.Size = New System.Drawing.Size(120, 17)
        Me.RadioAdministrative.TabIndex = 1
        Me.RadioAdministrative.TabStop = True
        Me.RadioAdministrative.Text = "Administrative Install"
        Me.RadioAdministrative.UseVisualStyleBackColor = True
        '
        'RadioInstall
        '
        Me.RadioInstall.AutoSize = True
        Me.RadioInstall.Enabled = False
        Me.RadioInstall.Location = New System.Drawing.Point(6, 19)
        Me.RadioInstall.Name = "RadioInstall"
        Me.RadioInstall.Size = New System.Drawing.Size(102, 17)
        Me.RadioInstall.TabIndex = 0
        Me.RadioInstall.TabStop = True
        Me.RadioInstall.Text = "Install/Configure"
        Me.RadioInstall.UseVisualStyleBackColor = True
        '
        'BtnNext
        '
        Me.BtnNext.Enabled = False
        Me.BtnNext.Location = New System.Drawing.Point(390, 175)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(75, 23)
        Me.BtnNext.TabIndex = 4
        Me.BtnNext.Text = "&Next >"
        Me.BtnNext.UseVisualStyleBackColor = True
        '
        'PnlMode
        '
        Me.PnlMode.Controls.Add(Me.GrpSource)
        Me.PnlMode.Controls.Add(Me.BtnNext)
        Me.PnlMode.Controls.Add(Me.GboxMode)
        Me.PnlMode.Location = New System.Drawing.Point(3, 27)
        Me.PnlMode.Name = "PnlMode"
        Me.PnlMode.Size = New System.Drawing.Size(481, 206)
        Me.PnlMode.TabIndex = 6
        '
        'GrpSource
        '
        Me.GrpSource.Controls.Add(Me.ComboProducts)
        Me.GrpSource.Controls.Add(Me.txtfilename)
        Me.GrpSource.Controls.Add(Me.RadioUse)
        Me.GrpSource.Controls.Add(Me.BtnBrowse)
        Me.GrpSource.Controls.Add(Me.RadioNew)
        Me.GrpSource.Location = New System.Drawing.Point(9, 3)
        Me.GrpSource.Name = "GrpSource"
        Me.GrpSource.Size = New System.Drawing.Size(462, 70)
        Me.GrpSource.TabIndex = 5
        Me.GrpSource.TabStop = False
        Me.GrpSource.Text = "Source"
        '
        'ComboProducts
        '
        Me.ComboProducts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboProducts.Enabled = False
        Me.ComboProducts.FormattingEnabled = True
        Me.ComboProducts.Location = New System.Drawing.Point(132, 43)
        Me.ComboProducts.Name = "ComboProducts"
        Me.ComboProducts.Size = New System.Drawing.Size(324, 21)
        Me.ComboProducts.Sorted = True
        Me.ComboProducts.TabIndex = 5
        '
        'RadioUse
        '
        Me.RadioUse.AutoSize = True
        Me.RadioUse.Location = New System.Drawing.Point(6, 43)
        Me.RadioUse.Name = "RadioUse"
        Me.RadioUse.Size = New System.Drawing.Size(124, 17)
        Me.RadioUse.TabIndex = 1
        Me.RadioUse.Text = "Use installed product"
        Me.RadioUse.UseVisualStyleBackColor = True
        '
        'RadioNew
        '
        Me.RadioNew.AutoSize = True
        Me.RadioNew.Checked = True
        Me.RadioNew.Location = New System.Drawing.Point(6, 16)
        Me.RadioNew.Name = "RadioNew"
        Me.RadioNew.Size = New System.Drawing.Size(91, 17)
        Me.RadioNew.TabIndex = 0
        Me.RadioNew.TabStop = True
        Me.RadioNew.Text = "Browse for file"
        Me.RadioNew.UseVisualStyleBackColor = True
        '
        'Pnltransform
        '
        Me.Pnltransform.Controls.Add(Me.BtnDown)
        Me.Pnltransform.Controls.Add(Me.BtnUp)
        Me.Pnltransform.Controls.Add(Me.DataTransform)
        Me.Pnltransform.Controls.Add(Me.BtnRemove)
        Me.Pnltransform.Controls.Add(Me.BtnAdd)
        Me.Pnltransform.Controls.Add(Me.BtnBack2)
        Me.Pnltransform.Controls.Add(Me.BtnNext2)
        Me.Pnltransform.Controls.Add(Me.BtnBrowse2)
        Me.Pnltransform.Controls.Add(Me.txttransform)
        Me.Pnltransform.Controls.Add(Me.chktransform)
        Me.Pnltransform.Location = New System.Drawing.Point(3, 27)
        Me.Pnltransform.Name = "Pnltransform"
        Me.Pnltransform.Size = New System.Drawing.Size(481, 206)
        Me.Pnltransform.TabIndex = 7
        '
        'BtnDown
        '
        Me.BtnDown.AutoSize = True
        Me.BtnDown.Enabled = False
        Me.BtnDown.Font = New System.Drawing.Font("Wingdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.BtnDown.Location = New System.Drawing.Point(433, 138)
        Me.BtnDown.Name = "BtnDown"
        Me.BtnDown.Size = New System.Drawing.Size(32, 27)
        Me.BtnDown.TabIndex = 10
        Me.BtnDown.Text = "â"
        Me.BtnDown.UseVisualStyleBackColor = True
        '
        'BtnUp
        '
        Me.BtnUp.AutoSize = True
        Me.BtnUp.Enabled = False
        Me.BtnUp.Font = New System.Drawing.Font("Wingdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.BtnUp.Location = New System.Drawing.Point(433, 88)
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(32, 27)
        Me.BtnUp.TabIndex = 9
        Me.BtnUp.Text = "á"
        Me.BtnUp.UseVisualStyleBackColor = True
        '
        'DataTransform
        '
        Me.DataTransform.AllowUserToAddRows = False
        Me.DataTransform.AllowUserToDeleteRows = False
        Me.DataTransform.AllowUserToOrderColumns = True
        Me.DataTransform.AllowUserToResizeColumns = False
        Me.DataTransform.AllowUserToResizeRows = False
        Me.DataTransform.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataTransform.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TransformsAdded})
        Me.DataTransform.Enabled = False
        Me.DataTransform.Location = New System.Drawing.Point(9, 63)
        Me.DataTransform.MultiSelect = False
        Me.DataTransform.Name = "DataTransform"
        Me.DataTransform.RowHeadersVisible = False
        Me.DataTransform.Size = New System.Drawing.Size(418, 105)
        Me.DataTransform.TabIndex = 8
        '
        'TransformsAdded
        '
        Me.TransformsAdded.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TransformsAdded.HeaderText = "Transforms added"
        Me.TransformsAdded.Name = "TransformsAdded"
        Me.TransformsAdded.ReadOnly = True
        Me.TransformsAdded.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TransformsAdded.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BtnRemove
        '
        Me.BtnRemove.Enabled = False
        Me.BtnRemove.Location = New System.Drawing.Point(90, 175)
        Me.BtnRemove.Name = "BtnRemove"
        Me.BtnRemove.Size = New System.Drawing.Size(75, 23)
        Me.BtnRemove.TabIndex = 7
        Me.BtnRemove.Text = "&Remove"
        Me.BtnRemove.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.Enabled = False
        Me.BtnAdd.Location = New System.Drawing.Point(9, 175)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(75, 23)
        Me.BtnAdd.TabIndex = 5
        Me.BtnAdd.Text = "A&dd"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'BtnBack2
        '
        Me.BtnBack2.Location = New System.Drawing.Point(309, 175)
        Me.BtnBack2.Name = "BtnBack2"
        Me.BtnBack2.Size = New System.Drawing.Size(75, 23)
        Me.BtnBack2.TabIndex = 4
        Me.BtnBack2.Text = "< Ba&ck"
        Me.BtnBack2.UseVisualStyleBackColor = True
        '
        'BtnNext2
        '
        Me.BtnNext2.Location = New System.Drawing.Point(390, 175)
        Me.BtnNext2.Name = "BtnNext2"
        Me.BtnNext2.Size = New System.Drawing.Size(75, 23)
        Me.BtnNext2.TabIndex = 3
        Me.BtnNext2.Text = "&Next >"
        Me.BtnNext2.UseVisualStyleBackColor = True
        '
        'BtnBrowse2
        '
        Me.BtnBrowse2.Enabled = False
        Me.BtnBrowse2.Location = New System.Drawing.Point(390, 30)
        Me.BtnBrowse2.Name = "BtnBrowse2"
        Me.BtnBrowse2.Size = New System.Drawing.Size(75, 23)
        Me.BtnBrowse2.TabIndex = 2
        Me.BtnBrowse2.Text = "&Browse..."
        Me.BtnBrowse2.UseVisualStyleBackColor = True
        '
        'txttransform
        '
        Me.txttransform.Enabled = False
        Me.txttransform.Location = New System.Drawing.Point(9, 33)
        Me.txttransform.Name = "txttransform"
        Me.txttransform.Size = New System.Drawing.Size(375, 20)
        Me.txttransform.TabIndex = 1
        '
        'chktransform
        '
        Me.chktransform.AutoSize = True
        Me.chktransform.Location = New System.Drawing.Point(9, 10)
        Me.chktransform.Name = "chktransform"
        Me.chktransform.Size = New System.Drawing.Size(116, 17)
        Me.chktransform.TabIndex = 0
        Me.chktransform.Text = "Use a transform file"
        Me.chktransform.UseVisualStyleBackColor = True
        '
        'DlgTransform
        '
        Me.DlgTransform.AddExtension = False
        Me.DlgTransform.CheckFileExists = False
        Me.DlgTransform.CheckPathExists = False
        Me.DlgTransform.Filter = "Transform files (*.mst)|*.mst"
        Me.DlgTransform.SupportMultiDottedExtensions = True
        Me.DlgTransform.Title = "Select Transform File"
        '
        'MenuMain
        '
        Me.MenuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.InsertPropertyToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuMain.Location = New System.Drawing.Point(0, 0)
        Me.MenuMain.Name = "MenuMain"
        Me.MenuMain.Size = New System.Drawing.Size(498, 24)
        Me.MenuMain.TabIndex = 8
        Me.MenuMain.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem1.Text = "E&xit"
        '
        'InsertPropertyToolStripMenuItem
        '
        Me.InsertPropertyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommonPropertyToolStripMenuItem, Me.InstallationPropertyToolStripMenuItem})
        Me.InsertPropertyToolStripMenuItem.Name = "InsertPropertyToolStripMenuItem"
        Me.InsertPropertyToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.InsertPropertyToolStripMenuItem.Text = "&Insert property"
        Me.InsertPropertyToolStripMenuItem.Visible = False
        '
        'CommonPropertyToolStripMenuItem
        '
        Me.CommonPropertyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetInstallationDirectoryToolStripMenuItem, Me.ListFeaturesToBeInstalledLocallyToolStripMenuItem, Me.ListFeaturesToBeAdvertisedToolStripMenuItem, Me.ListFeaturesToBeInstalledInTheirDefaultConfigurationToolStripMenuItem, Me.ListFeaturesToRunFromSourceToolStripMenuItem, Me.ListFeaturesToBeRemovedToolStripMenuItem, Me.ListFeaturesToBeReinstalledToolStripMenuItem, Me.SetReinstallModeToolStripMenuItem, Me.ListComponentsIDsToBeInstalledLocallyToolStripMenuItem, Me.ListComponentIDsToRunFromSourceToolStripMenuItem, Me.ListFileKeysToBeInstalledLocallyToolStripMenuItem, Me.ListFileKeysToBeRunFromSourceToolStripMenuItem, Me.SetInitialActionAfterTheInstallerIsInitialToolStripMenuItem, Me.InstallForAllUsersToolStripMenuItem, Me.InstallForIndividualUserToolStripMenuItem, Me.SetURLForTheUpdateChannelToolStripMenuItem, Me.SetInstallationCommentsToolStripMenuItem, Me.SetInstallationContactToolStripMenuItem, Me.DisableRepairButtonInAddRemoveProgramsToolStripMenuItem, Me.OverrideTheEstimatedSizeOfTheInstallationToolStripMenuItem, Me.PreventInstallationFromAppearingInAddRemoveProgramsToolStripMenuItem, Me.SetURLForProgramsHomePageToolStripMenuItem, Me.SetURLForProgramUpdateInformationToolStripMenuItem, Me.DisableModificationOfInstallationToolStripMenuItem, Me.DisableRemoveButtonInAddRemoveProgramsToolStripMenuItem, Me.InstallAdvertisedShortcutsAsStandardShortcutsToolStripMenuItem, Me.DisableRollbackToolStripMenuItem, Me.SetInstallationLevelToolStripMenuItem, Me.SetActionsToLogToolStripMenuItem, Me.SetRootDriveToolStripMenuItem, Me.UseShortFilenameToolStripMenuItem, Me.EmulateRunningViaSetupExecutableToolStripMenuItem})
        Me.CommonPropertyToolStripMenuItem.Name = "CommonPropertyToolStripMenuItem"
        Me.CommonPropertyToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.CommonPropertyToolStripMenuItem.Text = "&Common property"
        '
        'SetInstallationDirectoryToolStripMenuItem
        '
        Me.SetInstallationDirectoryToolStripMenuItem.Name = "SetInstallationDirectoryToolStripMenuItem"
        Me.SetInstallationDirectoryToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.SetInstallationDirectoryToolStripMenuItem.Text = "Set installation directory"
        '
        'ListFeaturesToBeInstalledLocallyToolStripMenuItem
        '
        Me.ListFeaturesToBeInstalledLocallyToolStripMenuItem.Name = "ListFeaturesToBeInstalledLocallyToolStripMenuItem"
        Me.ListFeaturesToBeInstalledLocallyToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.ListFeaturesToBeInstalledLocallyToolStripMenuItem.Text = "List features to be installed locally"
        '
        'ListFeaturesToBeAdvertisedToolStripMenuItem
        '
        Me.ListFeaturesToBeAdvertisedToolStripMenuItem.Name = "ListFeaturesToBeAdvertisedToolStripMenuItem"
        Me.ListFeaturesToBeAdvertisedToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.ListFeaturesToBeAdvertisedToolStripMenuItem.Text = "List features to be advertised"
        '
        'ListFeaturesToBeInstalledInTheirDefaultConfigurationToolStripMenuItem
        '
        Me.ListFeaturesToBeInstalledInTheirDefaultConfigurationToolStripMenuItem.Name = "ListFeaturesToBeInstalledInTheirDefaultConfigurationToolStripMenuItem"
        Me.ListFeaturesToBeInstalledInTheirDefaultConfigurationToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.ListFeaturesToBeInstalledInTheirDefaultConfigurationToolStripMenuItem.Text = "List features to be installed in their default configuration"
        '
        'ListFeaturesToRunFromSourceToolStripMenuItem
        '
        Me.ListFeaturesToRunFromSourceToolStripMenuItem.Name = "ListFeaturesToRunFromSourceToolStripMenuItem"
        Me.ListFeaturesToRunFromSourceToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.ListFeaturesToRunFromSourceToolStripMenuItem.Text = "List features to run from source"
        '
        'ListFeaturesToBeRemovedToolStripMenuItem
        '
        Me.ListFeaturesToBeRemovedToolStripMenuItem.Name = "ListFeaturesToBeRemovedToolStripMenuItem"
        Me.ListFeaturesToBeRemovedToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.ListFeaturesToBeRemovedToolStripMenuItem.Text = "List features to be removed"
        '
        'ListFeaturesToBeReinstalledToolStripMenuItem
        '
        Me.ListFeaturesToBeReinstalledToolStripMenuItem.Name = "ListFeaturesToBeReinstalledToolStripMenuItem"
        Me.ListFeaturesToBeReinstalledToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.ListFeaturesToBeReinstalledToolStripMenuItem.Text = "List features to be reinstalled"
        '
        'SetReinstallModeToolStripMenuItem
        '
        Me.SetReinstallModeToolStripMenuItem.Name = "SetReinstallModeToolStripMenuItem"
        Me.SetReinstallModeToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.SetReinstallModeToolStripMenuItem.Text = "Set reinstall mode"
        '
        'ListComponentsIDsToBeInstalledLocallyToolStripMenuItem
        '
        Me.ListComponentsIDsToBeInstalledLocallyToolStripMenuItem.Name = "ListComponentsIDsToBeInstalledLocallyToolStripMenuItem"
        Me.ListComponentsIDsToBeInstalledLocallyToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.ListComponentsIDsToBeInstalledLocallyToolStripMenuItem.Text = "List components IDs to be installed locally"
        '
        'ListComponentIDsToRunFromSourceToolStripMenuItem
        '
        Me.ListComponentIDsToRunFromSourceToolStripMenuItem.Name = "ListComponentIDsToRunFromSourceToolStripMenuItem"
        Me.ListComponentIDsToRunFromSourceToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.ListComponentIDsToRunFromSourceToolStripMenuItem.Text = "List component IDs to run from source"
        '
        'ListFileKeysToBeInstalledLocallyToolStripMenuItem
        '
        Me.ListFileKeysToBeInstalledLocallyToolStripMenuItem.Name = "ListFileKeysToBeInstalledLocallyToolStripMenuItem"
        Me.ListFileKeysToBeInstalledLocallyToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.ListFileKeysToBeInstalledLocallyToolStripMenuItem.Text = "List file keys to be installed locally"
        '
        'ListFileKeysToBeRunFromSourceToolStripMenuItem
        '
        Me.ListFileKeysToBeRunFromSourceToolStripMenuItem.Name = "ListFileKeysToBeRunFromSourceToolStripMenuItem"
        Me.ListFileKeysToBeRunFromSourceToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.ListFileKeysToBeRunFromSourceToolStripMenuItem.Text = "List file keys to be run from source"
        '
        'SetInitialActionAfterTheInstallerIsInitialToolStripMenuItem
        '
        Me.SetInitialActionAfterTheInstallerIsInitialToolStripMenuItem.Name = "SetInitialActionAfterTheInstallerIsInitialToolStripMenuItem"
        Me.SetInitialActionAfterTheInstallerIsInitialToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.SetInitialActionAfterTheInstallerIsInitialToolStripMenuItem.Text = "Set initial action after the installer is initialized"
        '
        'InstallForAllUsersToolStripMenuItem
        '
        Me.InstallForAllUsersToolStripMenuItem.Name = "InstallForAllUsersToolStripMenuItem"
        Me.InstallForAllUsersToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.InstallForAllUsersToolStripMenuItem.Text = "Install for all users"
        '
        'InstallForIndividualUserToolStripMenuItem
        '
        Me.InstallForIndividualUserToolStripMenuItem.Name = "InstallForIndividualUserToolStripMenuItem"
        Me.InstallForIndividualUserToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.InstallForIndividualUserToolStripMenuItem.Text = "Install for individual user"
        '
        'SetURLForTheUpdateChannelToolStripMenuItem
        '
        Me.SetURLForTheUpdateChannelToolStripMenuItem.Name = "SetURLForTheUpdateChannelToolStripMenuItem"
        Me.SetURLForTheUpdateChannelToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.SetURLForTheUpdateChannelToolStripMenuItem.Text = "Set URL for the update of the application"
        '
        'SetInstallationCommentsToolStripMenuItem
        '
        Me.SetInstallationCommentsToolStripMenuItem.Name = "SetInstallationCommentsToolStripMenuItem"
        Me.SetInstallationCommentsToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.SetInstallationCommentsToolStripMenuItem.Text = "Set installation comments"
        '
        'SetInstallationContactToolStripMenuItem
        '
        Me.SetInstallationContactToolStripMenuItem.Name = "SetInstallationContactToolStripMenuItem"
        Me.SetInstallationContactToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.SetInstallationContactToolStripMenuItem.Text = "Set installation contact"
        '
        'DisableRepairButtonInAddRemoveProgramsToolStripMenuItem
        '
        Me.DisableRepairButtonInAddRemoveProgramsToolStripMenuItem.Name = "DisableRepairButtonInAddRemoveProgramsToolStripMenuItem"
        Me.DisableRepairButtonInAddRemoveProgramsToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.DisableRepairButtonInAddRemoveProgramsToolStripMenuItem.Text = "Disable repair button in Add/Remove programs"
        '
        'OverrideTheEstimatedSizeOfTheInstallationToolStripMenuItem
        '
        Me.OverrideTheEstimatedSizeOfTheInstallationToolStripMenuItem.Name = "OverrideTheEstimatedSizeOfTheInstallationToolStripMenuItem"
        Me.OverrideTheEstimatedSizeOfTheInstallationToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.OverrideTheEstimatedSizeOfTheInstallationToolStripMenuItem.Text = "Override the estimated size of the installation"
        '
        'PreventInstallationFromAppearingInAddRemoveProgramsToolStripMenuItem
        '
        Me.PreventInstallationFromAppearingInAddRemoveProgramsToolStripMenuItem.Name = "PreventInstallationFromAppearingInAddRemoveProgramsToolStripMenuItem"
        Me.PreventInstallationFromAppearingInAddRemoveProgramsToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.PreventInstallationFromAppearingInAddRemoveProgramsToolStripMenuItem.Text = "Prevent installation from appearing in Add/Remove Programs"
        '
        'SetURLForProgramsHomePageToolStripMenuItem
        '
        Me.SetURLForProgramsHomePageToolStripMenuItem.Name = "SetURLForProgramsHomePageToolStripMenuItem"
        Me.SetURLForProgramsHomePageToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.SetURLForProgramsHomePageToolStripMenuItem.Text = "Set URL for program's home page"
        '
        'SetURLForProgramUpdateInformationToolStripMenuItem
        '
        Me.SetURLForProgramUpdateInformationToolStripMenuItem.Name = "SetURLForProgramUpdateInformationToolStripMenuItem"
        Me.SetURLForProgramUpdateInformationToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.SetURLForProgramUpdateInformationToolStripMenuItem.Text = "Set URL for program update information"
        '
        'DisableModificationOfInstallationToolStripMenuItem
        '
        Me.DisableModificationOfInstallationToolStripMenuItem.Name = "DisableModificationOfInstallationToolStripMenuItem"
        Me.DisableModificationOfInstallationToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.DisableModificationOfInstallationToolStripMenuItem.Text = "Disable modify button in Add/Remove Programs"
        '
        'DisableRemoveButtonInAddRemoveProgramsToolStripMenuItem
        '
        Me.DisableRemoveButtonInAddRemoveProgramsToolStripMenuItem.Name = "DisableRemoveButtonInAddRemoveProgramsToolStripMenuItem"
        Me.DisableRemoveButtonInAddRemoveProgramsToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.DisableRemoveButtonInAddRemoveProgramsToolStripMenuItem.Text = "Disable remove button in Add/Remove Programs"
        '
        'InstallAdvertisedShortcutsAsStandardShortcutsToolStripMenuItem
        '
        Me.InstallAdvertisedShortcutsAsStandardShortcutsToolStripMenuItem.Name = "InstallAdvertisedShortcutsAsStandardShortcutsToolStripMenuItem"
        Me.InstallAdvertisedShortcutsAsStandardShortcutsToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.InstallAdvertisedShortcutsAsStandardShortcutsToolStripMenuItem.Text = "Install advertised shortcuts as standard shortcuts"
        '
        'DisableRollbackToolStripMenuItem
        '
        Me.DisableRollbackToolStripMenuItem.Name = "DisableRollbackToolStripMenuItem"
        Me.DisableRollbackToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.DisableRollbackToolStripMenuItem.Text = "Disable rollback"
        '
        'SetInstallationLevelToolStripMenuItem
        '
        Me.SetInstallationLevelToolStripMenuItem.Name = "SetInstallationLevelToolStripMenuItem"
        Me.SetInstallationLevelToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.SetInstallationLevelToolStripMenuItem.Text = "Set installation level"
        '
        'SetActionsToLogToolStripMenuItem
        '
        Me.SetActionsToLogToolStripMenuItem.Name = "SetActionsToLogToolStripMenuItem"
        Me.SetActionsToLogToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.SetActionsToLogToolStripMenuItem.Text = "Set actions to log"
        '
        'SetRootDriveToolStripMenuItem
        '
        Me.SetRootDriveToolStripMenuItem.Name = "SetRootDriveToolStripMenuItem"
        Me.SetRootDriveToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.SetRootDriveToolStripMenuItem.Text = "Set root drive"
        '
        'UseShortFilenameToolStripMenuItem
        '
        Me.UseShortFilenameToolStripMenuItem.Name = "UseShortFilenameToolStripMenuItem"
        Me.UseShortFilenameToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.UseShortFilenameToolStripMenuItem.Text = "Use short filename"
        '
        'EmulateRunningViaSetupExecutableToolStripMenuItem
        '
        Me.EmulateRunningViaSetupExecutableToolStripMenuItem.Name = "EmulateRunningViaSetupExecutableToolStripMenuItem"
        Me.EmulateRunningViaSetupExecutableToolStripMenuItem.Size = New System.Drawing.Size(377, 22)
        Me.EmulateRunningViaSetupExecutableToolStripMenuItem.Text = "Emulate running via setup executable"
        '
        'InstallationPropertyToolStripMenuItem
        '
        Me.InstallationPropertyToolStripMenuItem.Enabled = False
        Me.InstallationPropertyToolStripMenuItem.Name = "InstallationPropertyToolStripMenuItem"
        Me.InstallationPropertyToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.InstallationPropertyToolStripMenuItem.Text = "&Manufacturer's property"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.ToolStripMenuItem1, Me.AboutWindowsInstallerToolStripMenuItem, Me.AboutCommandLineBuilderToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.AboutToolStripMenuItem.Text = "&Help"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WindowsInstallerHelpToolStripMenuItem, Me.WindowsInstallerPropertyReferenceToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'WindowsInstallerHelpToolStripMenuItem
        '
        Me.WindowsInstallerHelpToolStripMenuItem.Name = "WindowsInstallerHelpToolStripMenuItem"
        Me.WindowsInstallerHelpToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.WindowsInstallerHelpToolStripMenuItem.Text = "Windows &Installer command line options"
        '
        'WindowsInstallerPropertyReferenceToolStripMenuItem
        '
        Me.WindowsInstallerPropertyReferenceToolStripMenuItem.Name = "WindowsInstallerPropertyReferenceToolStripMenuItem"
        Me.WindowsInstallerPropertyReferenceToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.WindowsInstallerPropertyReferenceToolStripMenuItem.Text = "Windows &Installer property reference"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(284, 6)
        '
        'AboutWindowsInstallerToolStripMenuItem
        '
        Me.AboutWindowsInstallerToolStripMenuItem.Name = "AboutWindowsInstallerToolStripMenuItem"
        Me.AboutWindowsInstallerToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.AboutWindowsInstallerToolStripMenuItem.Text = "About Windows &Installer"
        '
        'AboutCommandLineBuilderToolStripMenuItem
        '
        Me.AboutCommandLineBuilderToolStripMenuItem.Name = "AboutCommandLineBuilderToolStripMenuItem"
        Me.AboutCommandLineBuilderToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.AboutCommandLineBuilderToolStripMenuItem.Text = "&About Windows Installer Command Builder"
        '
        'pnldisplay
        '
        Me.pnldisplay.Controls.Add(Me.BtnBack3)
        Me.pnldisplay.Controls.Add(Me.Btnnext3)
        Me.pnldisplay.Controls.Add(Me.grpdisplay)
        Me.pnldisplay.Location = New System.Drawing.Point(3, 27)
        Me.pnldisplay.Name = "pnldisplay"
        Me.pnldisplay.Size = New System.Drawing.Size(481, 206)
        Me.pnldisplay.TabIndex = 9
        '
        'BtnBack3
        '
        Me.BtnBack3.Location = New System.Drawing.Point(309, 175)
        Me.BtnBack3.Name = "BtnBack3"
        Me.BtnBack3.Size = New System.Drawing.Size(75, 23)
        Me.BtnBack3.TabIndex = 3
        Me.BtnBack3.Text = "< Ba&ck"
        Me.BtnBack3.UseVisualStyleBackColor = True
        '
        'Btnnext3
        '
        Me.Btnnext3.Location = New System.Drawing.Point(390, 175)
        Me.Btnnext3.Name = "Btnnext3"
        Me.Btnnext3.Size = New System.Drawing.Size(75, 23)
        Me.Btnnext3.TabIndex = 2
        Me.Btnnext3.Text = "&Next >"
        Me.Btnnext3.UseVisualStyleBackColor = True
        '
        'grpdisplay
        '
        Me.grpdisplay.Controls.Add(Me.Chkdisablecancel)
        Me.grpdisplay.Controls.Add(Me.RadioQF)
        Me.grpdisplay.Controls.Add(Me.RadioQR)
        Me.grpdisplay.Controls.Add(Me.RadioQBplus)
        Me.grpdisplay.Controls.Add(Me.RadioQB)
        Me.grpdisplay.Controls.Add(Me.RadioQnplus)
        Me.grpdisplay.Controls.Add(Me.RadioNoUI)
        Me.grpdisplay.Location = New System.Drawing.Point(9, 3)
        Me.grpdisplay.Name = "grpdisplay"
        Me.grpdisplay.Size = New System.Drawing.Size(462, 166)
        Me.grpdisplay.TabIndex = 0
        Me.grpdisplay.TabStop = False
        Me.grpdisplay.Text = "Display Options"
        '
        'Chkdisablecancel
        '
        Me.Chkdisablecancel.AutoSize = True
        Me.Chkdisablecancel.Location = New System.Drawing.Point(6, 88)
        Me.Chkdisablecancel.Name = "Chkdisablecancel"
        Me.Chkdisablecancel.Size = New System.Drawing.Size(129, 17)
        Me.Chkdisablecancel.TabIndex = 6
        Me.Chkdisablecancel.Text = "Disable cancel button"
        Me.Chkdisablecancel.UseVisualStyleBackColor = True
        '
        'RadioQF
        '
        Me.RadioQF.AutoSize = True
        Me.RadioQF.Location = New System.Drawing.Point(6, 19)
        Me.RadioQF.Name = "RadioQF"
        Me.RadioQF.Size = New System.Drawing.Size(85, 17)
        Me.RadioQF.TabIndex = 5
        Me.RadioQF.TabStop = True
        Me.RadioQF.Text = "Full interface"
        Me.RadioQF.UseVisualStyleBackColor = True
        '
        'RadioQR
        '
        Me.RadioQR.AutoSize = True
        Me.RadioQR.Location = New System.Drawing.Point(6, 42)
        Me.RadioQR.Name = "RadioQR"
        Me.RadioQR.Size = New System.Drawing.Size(233, 17)
        Me.RadioQR.TabIndex = 4
        Me.RadioQR.TabStop = True
        Me.RadioQR.Text = "Reduced Interface (Standard automated UI)"
        Me.RadioQR.UseVisualStyleBackColor = True
        '
        'RadioQBplus
        '
        Me.RadioQBplus.AutoSize = True
        Me.RadioQBplus.Location = New System.Drawing.Point(248, 19)
        Me.RadioQBplus.Name = "RadioQBplus"
        Me.RadioQBplus.Size = New System.Drawing.Size(204, 17)
        Me.RadioQBplus.TabIndex = 3
        Me.RadioQBplus.TabStop = True
        Me.RadioQBplus.Text = "Basic interface with an end dialog box"
        Me.RadioQBplus.UseVisualStyleBackColor = True
        '
        'RadioQB
        '
        Me.RadioQB.AutoSize = True
        Me.RadioQB.Location = New System.Drawing.Point(6, 65)
        Me.RadioQB.Name = "RadioQB"
        Me.RadioQB.Size = New System.Drawing.Size(174, 17)
        Me.RadioQB.TabIndex = 2
        Me.RadioQB.TabStop = True
        Me.RadioQB.Text = "Basic interface (Status bar only)"
        Me.RadioQB.UseVisualStyleBackColor = True
        '
        'RadioQnplus
        '
        Me.RadioQnplus.AutoSize = True
        Me.RadioQnplus.Location = New System.Drawing.Point(248, 65)
        Me.RadioQnplus.Name = "RadioQnplus"
        Me.RadioQnplus.Size = New System.Drawing.Size(192, 17)
        Me.RadioQnplus.TabIndex = 1
        Me.RadioQnplus.TabStop = True
        Me.RadioQnplus.Text = "No interface with an end dialog box"
        Me.RadioQnplus.UseVisualStyleBackColor = True
        '
        'RadioNoUI
        '
        Me.RadioNoUI.AutoSize = True
        Me.RadioNoUI.Checked = True
        Me.RadioNoUI.Location = New System.Drawing.Point(248, 42)
        Me.RadioNoUI.Name = "RadioNoUI"
        Me.RadioNoUI.Size = New System.Drawing.Size(179, 17)
        Me.RadioNoUI.TabIndex = 0
        Me.RadioNoUI.TabStop = True
        Me.RadioNoUI.Text = "No interface (no user interaction)"
        Me.RadioNoUI.UseVisualStyleBackColor = True
        '
        'grplogging
        '
        Me.grplogging.Controls.Add(Me.chklogterminal)
        Me.grplogging.Controls.Add(Me.chklogactionspecific)
        Me.grplogging.Controls.Add(Me.ChkloginitialUI)
        Me.grplogging.Controls.Add(Me.chklogstartup)
        Me.grplogging.Controls.Add(Me.chkallerror)
        Me.grplogging.Controls.Add(Me.chklogoutofspace)
        Me.grplogging.Controls.Add(Me.chkfatalexit)
        Me.grplogging.Controls.Add(Me.chkuserrequests)
        Me.grplogging.Controls.Add(Me.Chklogstatus)
        Me.grplogging.Controls.Add(Me.chklognonfatal)
        Me.grplogging.Enabled = False
        Me.grplogging.Location = New System.Drawing.Point(15, 121)
        Me.grplogging.Name = "grplogging"
        Me.grplogging.Size = New System.Drawing.Size(456, 118)
        Me.grplogging.TabIndex = 1
        Me.grplogging.TabStop = False
        Me.grplogging.Text = "Logging Options"
        '
        'chklogterminal
        '
        Me.chklogterminal.AutoSize = True
        Me.chklogterminal.Location = New System.Drawing.Point(5, 46)
        Me.chklogterminal.Name = "chklogterminal"
        Me.chklogterminal.Size = New System.Drawing.Size(115, 17)
        Me.chklogterminal.TabIndex = 14
        Me.chklogterminal.Text = "Terminal properties"
        Me.chklogterminal.UseVisualStyleBackColor = True
        '
        'chklogactionspecific
        '
        Me.chklogactionspecific.AutoSize = True
        Me.chklogactionspecific.Location = New System.Drawing.Point(131, 92)
        Me.chklogactionspecific.Name = "chklogactionspecific"
        Me.chklogactionspecific.Size = New System.Drawing.Size(133, 17)
        Me.chklogactionspecific.TabIndex = 8
        Me.chklogactionspecific.Text = "Action-specific records"
        Me.chklogactionspecific.UseVisualStyleBackColor = True
        '
        'ChkloginitialUI
        '
        Me.ChkloginitialUI.AutoSize = True
        Me.ChkloginitialUI.Location = New System.Drawing.Point(258, 69)
        Me.ChkloginitialUI.Name = "ChkloginitialUI"
        Me.ChkloginitialUI.Size = New System.Drawing.Size(119, 17)
        Me.ChkloginitialUI.TabIndex = 7
        Me.ChkloginitialUI.Text = "Initial UI parameters"
        Me.ChkloginitialUI.UseVisualStyleBackColor = True
        '
        'chklogstartup
        '
        Me.chklogstartup.AutoSize = True
        Me.chklogstartup.Location = New System.Drawing.Point(5, 92)
        Me.chklogstartup.Name = "chklogstartup"
        Me.chklogstartup.Size = New System.Drawing.Size(112, 17)
        Me.chklogstartup.TabIndex = 6
        Me.chklogstartup.Text = "Start up of actions"
        Me.chklogstartup.UseVisualStyleBackColor = True
        '
        'chkallerror
        '
        Me.chkallerror.AutoSize = True
        Me.chkallerror.Location = New System.Drawing.Point(258, 23)
        Me.chkallerror.Name = "chkallerror"
        Me.chkallerror.Size = New System.Drawing.Size(111, 17)
        Me.chkallerror.TabIndex = 5
        Me.chkallerror.Text = "All error messages"
        Me.chkallerror.UseVisualStyleBackColor = True
        '
        'chklogoutofspace
        '
        Me.chklogoutofspace.AutoSize = True
        Me.chklogoutofspace.Location = New System.Drawing.Point(258, 46)
        Me.chklogoutofspace.Name = "chklogoutofspace"
        Me.chklogoutofspace.Size = New System.Drawing.Size(183, 17)
        Me.chklogoutofspace.TabIndex = 4
        Me.chklogoutofspace.Text = "Out-of-disk-space error messages"
        Me.chklogoutofspace.UseVisualStyleBackColor = True
        '
        'chkfatalexit
        '
        Me.chkfatalexit.AutoSize = True
        Me.chkfatalexit.Location = New System.Drawing.Point(5, 69)
        Me.chkfatalexit.Name = "chkfatalexit"
        Me.chkfatalexit.Size = New System.Drawing.Size(202, 17)
        Me.chkfatalexit.TabIndex = 3
        Me.chkfatalexit.Text = "Out-of-memory or fatal exit information"
        Me.chkfatalexit.UseVisualStyleBackColor = True
        '
        'chkuserrequests
        '
        Me.chkuserrequests.AutoSize = True
        Me.chkuserrequests.Location = New System.Drawing.Point(131, 46)
        Me.chkuserrequests.Name = "chkuserrequests"
        Me.chkuserrequests.Size = New System.Drawing.Size(91, 17)
        Me.chkuserrequests.TabIndex = 2
        Me.chkuserrequests.Text = "User requests"
        Me.chkuserrequests.UseVisualStyleBackColor = True
        '
        'Chklogstatus
        '
        Me.Chklogstatus.AutoSize = True
        Me.Chklogstatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chklogstatus.Location = New System.Drawing.Point(6, 23)
        Me.Chklogstatus.Name = "Chklogstatus"
        Me.Chklogstatus.Size = New System.Drawing.Size(106, 17)
        Me.Chklogstatus.TabIndex = 1
        Me.Chklogstatus.Text = "Status messages"
        Me.Chklogstatus.UseVisualStyleBackColor = True
        '
        'chklognonfatal
        '
        Me.chklognonfatal.AutoSize = True
        Me.chklognonfatal.Location = New System.Drawing.Point(131, 23)
        Me.chklognonfatal.Name = "chklognonfatal"
        Me.chklognonfatal.Size = New System.Drawing.Size(111, 17)
        Me.chklognonfatal.TabIndex = 0
        Me.chklognonfatal.Text = "Nonfatal warnings"
        Me.chklognonfatal.UseVisualStyleBackColor = True
        '
        'PnlLogging
        '
        Me.PnlLogging.Controls.Add(Me.btnbrowse4)
        Me.PnlLogging.Controls.Add(Me.grplogwrite)
        Me.PnlLogging.Controls.Add(Me.chkLogNo)
        Me.PnlLogging.Controls.Add(Me.Label1)
        Me.PnlLogging.Controls.Add(Me.txtlogpath)
        Me.PnlLogging.Controls.Add(Me.Chklogdebug)
        Me.PnlLogging.Controls.Add(Me.grplogging)
        Me.PnlLogging.Controls.Add(Me.chklogverbose)
        Me.PnlLogging.Controls.Add(Me.Chklogall)
        Me.PnlLogging.Controls.Add(Me.BtnNext4)
        Me.PnlLogging.Controls.Add(Me.BtnBack4)
        Me.PnlLogging.Location = New System.Drawing.Point(3, 27)
        Me.PnlLogging.Name = "PnlLogging"
        Me.PnlLogging.Size = New System.Drawing.Size(481, 278)
        Me.PnlLogging.TabIndex = 10
        '
        'btnbrowse4
        '
        Me.btnbrowse4.Enabled = False
        Me.btnbrowse4.Location = New System.Drawing.Point(392, 45)
        Me.btnbrowse4.Name = "btnbrowse4"
        Me.btnbrowse4.Size = New System.Drawing.Size(75, 23)
        Me.btnbrowse4.TabIndex = 11
        Me.btnbrowse4.Text = "&Browse..."
        Me.btnbrowse4.UseVisualStyleBackColor = True
        '
        'grplogwrite
        '
        Me.grplogwrite.Controls.Add(Me.RadioFlush)
        Me.grplogwrite.Controls.Add(Me.radioappend)
        Me.grplogwrite.Enabled = False
        Me.grplogwrite.Location = New System.Drawing.Point(15, 73)
        Me.grplogwrite.Name = "grplogwrite"
        Me.grplogwrite.Size = New System.Drawing.Size(457, 42)
        Me.grplogwrite.TabIndex = 10
        Me.grplogwrite.TabStop = False
        Me.grplogwrite.Text = "Log creation options"
        '
        'RadioFlush
        '
        Me.RadioFlush.AutoSize = True
        Me.RadioFlush.Checked = True
        Me.RadioFlush.Location = New System.Drawing.Point(6, 19)
        Me.RadioFlush.Name = "RadioFlush"
        Me.RadioFlush.Size = New System.Drawing.Size(143, 17)
        Me.RadioFlush.TabIndex = 1
        Me.RadioFlush.TabStop = True
        Me.RadioFlush.Text = "Flush each line to the log"
        Me.RadioFlush.UseVisualStyleBackColor = True
        '
        'radioappend
        '
        Me.radioappend.AutoSize = True
        Me.radioappend.Location = New System.Drawing.Point(155, 18)
        Me.radioappend.Name = "radioappend"
        Me.radioappend.Size = New System.Drawing.Size(145, 17)
        Me.radioappend.TabIndex = 0
        Me.radioappend.Text = "Append to existing log file"
        Me.radioappend.UseVisualStyleBackColor = True
        '
        'chkLogNo
        '
        Me.chkLogNo.AutoSize = True
        Me.chkLogNo.Checked = True
        Me.chkLogNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLogNo.Location = New System.Drawing.Point(15, 10)
        Me.chkLogNo.Name = "chkLogNo"
        Me.chkLogNo.Size = New System.Drawing.Size(77, 17)
        Me.chkLogNo.TabIndex = 9
        Me.chkLogNo.Text = "No logging"
        Me.chkLogNo.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(279, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Logfile path: (leave blank for default ""%temp%\setup.log"")"
        '
        'txtlogpath
        '
        Me.txtlogpath.Enabled = False
        Me.txtlogpath.Location = New System.Drawing.Point(15, 46)
        Me.txtlogpath.Name = "txtlogpath"
        Me.txtlogpath.Size = New System.Drawing.Size(369, 20)
        Me.txtlogpath.TabIndex = 7
        '
        'Chklogdebug
        '
        Me.Chklogdebug.AutoSize = True
        Me.Chklogdebug.Enabled = False
        Me.Chklogdebug.Location = New System.Drawing.Point(310, 10)
        Me.Chklogdebug.Name = "Chklogdebug"
        Me.Chklogdebug.Size = New System.Drawing.Size(157, 17)
        Me.Chklogdebug.TabIndex = 6
        Me.Chklogdebug.Text = "Extra debugging information"
        Me.Chklogdebug.UseVisualStyleBackColor = True
        '
        'chklogverbose
        '
        Me.chklogverbose.AutoSize = True
        Me.chklogverbose.Checked = True
        Me.chklogverbose.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chklogverbose.Enabled = False
        Me.chklogverbose.Location = New System.Drawing.Point(213, 10)
        Me.chklogverbose.Name = "chklogverbose"
        Me.chklogverbose.Size = New System.Drawing.Size(98, 17)
        Me.chklogverbose.TabIndex = 5
        Me.chklogverbose.Text = "&Verbose output"
        Me.chklogverbose.UseVisualStyleBackColor = True
        '
        'Chklogall
        '
        Me.Chklogall.AutoSize = True
        Me.Chklogall.Checked = True
        Me.Chklogall.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chklogall.Enabled = False
        Me.Chklogall.Location = New System.Drawing.Point(96, 10)
        Me.Chklogall.Name = "Chklogall"
        Me.Chklogall.Size = New System.Drawing.Size(111, 17)
        Me.Chklogall.TabIndex = 4
        Me.Chklogall.Text = "Log &all information"
        Me.Chklogall.UseVisualStyleBackColor = True
        '
        'BtnNext4
        '
        Me.BtnNext4.Location = New System.Drawing.Point(390, 245)
        Me.BtnNext4.Name = "BtnNext4"
        Me.BtnNext4.Size = New System.Drawing.Size(75, 23)
        Me.BtnNext4.TabIndex = 3
        Me.BtnNext4.Text = "&Next >"
        Me.BtnNext4.UseVisualStyleBackColor = True
        '
        'BtnBack4
        '
        Me.BtnBack4.Location = New System.Drawing.Point(309, 245)
        Me.BtnBack4.Name = "BtnBack4"
        Me.BtnBack4.Size = New System.Drawing.Size(75, 23)
        Me.BtnBack4.TabIndex = 2
        Me.BtnBack4.Text = "< Ba&ck"
        Me.BtnBack4.UseVisualStyleBackColor = True
        '
        'Pnlrestart
        '
        Me.Pnlrestart.Controls.Add(Me.GrpRestart)
        Me.Pnlrestart.Controls.Add(Me.BtnNext5)
        Me.Pnlrestart.Controls.Add(Me.btnBack5)
        Me.Pnlrestart.Location = New System.Drawing.Point(3, 27)
        Me.Pnlrestart.Name = "Pnlrestart"
        Me.Pnlrestart.Size = New System.Drawing.Size(481, 206)
        Me.Pnlrestart.TabIndex = 11
        Me.Pnlrestart.Visible = False
        '
        'GrpRestart
        '
        Me.GrpRestart.Controls.Add(Me.RadioRestart)
        Me.GrpRestart.Controls.Add(Me.RadioPromptRestart)
        Me.GrpRestart.Controls.Add(Me.radionorestart)
        Me.GrpRestart.Location = New System.Drawing.Point(9, 3)
        Me.GrpRestart.Name = "GrpRestart"
        Me.GrpRestart.Size = New System.Drawing.Size(456, 163)
        Me.GrpRestart.TabIndex = 2
        Me.GrpRestart.TabStop = False
        Me.GrpRestart.Text = "Restart Options"
        '
        'RadioRestart
        '
        Me.RadioRestart.AutoSize = True
        Me.RadioRestart.Location = New System.Drawing.Point(6, 65)
        Me.RadioRestart.Name = "RadioRestart"
        Me.RadioRestart.Size = New System.Drawing.Size(200, 17)
        Me.RadioRestart.TabIndex = 2
        Me.RadioRestart.Text = "Restart the computer after installation"
        Me.RadioRestart.UseVisualStyleBackColor = True
        '
        'RadioPromptRestart
        '
        Me.RadioPromptRestart.AutoSize = True
        Me.RadioPromptRestart.Location = New System.Drawing.Point(6, 42)
        Me.RadioPromptRestart.Name = "RadioPromptRestart"
        Me.RadioPromptRestart.Size = New System.Drawing.Size(205, 17)
        Me.RadioPromptRestart.TabIndex = 1
        Me.RadioPromptRestart.Text = "Prompt the user for restart if necessary"
        Me.RadioPromptRestart.UseVisualStyleBackColor = True
        '
        'radionorestart
        '
        Me.radionorestart.AutoSize = True
        Me.radionorestart.Checked = True
        Me.radionorestart.Location = New System.Drawing.Point(6, 19)
        Me.radionorestart.Name = "radionorestart"
        Me.radionorestart.Size = New System.Drawing.Size(239, 17)
        Me.radionorestart.TabIndex = 0
        Me.radionorestart.TabStop = True
        Me.radionorestart.Text = "Do not restart after the installation is complete"
        Me.radionorestart.UseVisualStyleBackColor = True
        '
        'BtnNext5
        '
        Me.BtnNext5.Location = New System.Drawing.Point(390, 172)
        Me.BtnNext5.Name = "BtnNext5"
        Me.BtnNext5.Size = New System.Drawing.Size(75, 23)
        Me.BtnNext5.TabIndex = 1
        Me.BtnNext5.Text = "&Next >"
        Me.BtnNext5.UseVisualStyleBackColor = True
        '
        'btnBack5
        '
        Me.btnBack5.Location = New System.Drawing.Point(311, 172)
        Me.btnBack5.Name = "btnBack5"
        Me.btnBack5.Size = New System.Drawing.Size(75, 23)
        Me.btnBack5.TabIndex = 0
        Me.btnBack5.Text = "< Ba&ck"
        Me.btnBack5.UseVisualStyleBackColor = True
        '
        'pnlrepair
        '
        Me.pnlrepair.Controls.Add(Me.grprepairfile)
        Me.pnlrepair.Controls.Add(Me.grprepair)
        Me.pnlrepair.Controls.Add(Me.btnnext6)
        Me.pnlrepair.Controls.Add(Me.btnback6)
        Me.pnlrepair.Location = New System.Drawing.Point(3, 27)
        Me.pnlrepair.Name = "pnlrepair"
        Me.pnlrepair.Size = New System.Drawing.Size(481, 281)
        Me.pnlrepair.TabIndex = 12
        Me.pnlrepair.Visible = False
        '
        'grprepairfile
        '
        Me.grprepairfile.Controls.Add(Me.chkrepairallfiles)
        Me.grprepairfile.Controls.Add(Me.chkrepairchecksum)
        Me.grprepairfile.Controls.Add(Me.chkrepairdiff)
        Me.grprepairfile.Controls.Add(Me.chkrepairoldmissequal)
        Me.grprepairfile.Controls.Add(Me.chkrepairmissingold)
        Me.grprepairfile.Controls.Add(Me.radiorepairmissing)
        Me.grprepairfile.Location = New System.Drawing.Point(10, 101)
        Me.grprepairfile.Name = "grprepairfile"
        Me.grprepairfile.Size = New System.Drawing.Size(455, 138)
        Me.grprepairfile.TabIndex = 8
        Me.grprepairfile.TabStop = False
        Me.grprepairfile.Text = "File Repair Options"
        '
        'chkrepairallfiles
        '
        Me.chkrepairallfiles.AutoSize = True
        Me.chkrepairallfiles.Location = New System.Drawing.Point(6, 111)
        Me.chkrepairallfiles.Name = "chkrepairallfiles"
        Me.chkrepairallfiles.Size = New System.Drawing.Size(163, 17)
        Me.chkrepairallfiles.TabIndex = 5
        Me.chkrepairallfiles.Text = "Force all files to be reinstalled"
        Me.chkrepairallfiles.UseVisualStyleBackColor = True
        '
        'chkrepairchecksum
        '
        Me.chkrepairchecksum.AutoSize = True
        Me.chkrepairchecksum.Location = New System.Drawing.Point(6, 88)
        Me.chkrepairchecksum.Name = "chkrepairchecksum"
        Me.chkrepairchecksum.Size = New System.Drawing.Size(333, 17)
        Me.chkrepairchecksum.TabIndex = 4
        Me.chkrepairchecksum.Text = "If file is missing or checksum does not match the calculated value"
        Me.chkrepairchecksum.UseVisualStyleBackColor = True
        '
        'chkrepairdiff
        '
        Me.chkrepairdiff.AutoSize = True
        Me.chkrepairdiff.Location = New System.Drawing.Point(6, 65)
        Me.chkrepairdiff.Name = "chkrepairdiff"
        Me.chkrepairdiff.Size = New System.Drawing.Size(244, 17)
        Me.chkrepairdiff.TabIndex = 3
        Me.chkrepairdiff.Text = "If file is missing or a different version is installed"
        Me.chkrepairdiff.UseVisualStyleBackColor = True
        '
        'chkrepairoldmissequal
        '
        Me.chkrepairoldmissequal.AutoSize = True
        Me.chkrepairoldmissequal.Location = New System.Drawing.Point(6, 42)
        Me.chkrepairoldmissequal.Name = "chkrepairoldmissequal"
        Me.chkrepairoldmissequal.Size = New System.Drawing.Size(276, 17)
        Me.chkrepairoldmissequal.TabIndex = 2
        Me.chkrepairoldmissequal.Text = "If file is missing or an equal or older version is installed"
        Me.chkrepairoldmissequal.UseVisualStyleBackColor = True
        '
        'chkrepairmissingold
        '
        Me.chkrepairmissingold.AutoSize = True
        Me.chkrepairmissingold.Checked = True
        Me.chkrepairmissingold.Location = New System.Drawing.Point(129, 19)
        Me.chkrepairmissingold.Name = "chkrepairmissingold"
        Me.chkrepairmissingold.Size = New System.Drawing.Size(235, 17)
        Me.chkrepairmissingold.TabIndex = 1
        Me.chkrepairmissingold.TabStop = True
        Me.chkrepairmissingold.Text = "If file is missing or an older version is installed"
        Me.chkrepairmissingold.UseVisualStyleBackColor = True
        '
        'radiorepairmissing
        '
        Me.radiorepairmissing.AutoSize = True
        Me.radiorepairmissing.Location = New System.Drawing.Point(6, 19)
        Me.radiorepairmissing.Name = "radiorepairmissing"
        Me.radiorepairmissing.Size = New System.Drawing.Size(117, 17)
        Me.radiorepairmissing.TabIndex = 0
        Me.radiorepairmissing.Text = "Only if file is missing"
        Me.radiorepairmissing.UseVisualStyleBackColor = True
        '
        'grprepair
        '
        Me.grprepair.Controls.Add(Me.Chkrepairfile)
        Me.grprepair.Controls.Add(Me.chkrepaircache)
        Me.grprepair.Controls.Add(Me.chkuserregistry)
        Me.grprepair.Controls.Add(Me.chkrepairshortcuts)
        Me.grprepair.Controls.Add(Me.chkmachineregistry)
        Me.grprepair.Location = New System.Drawing.Point(9, 5)
        Me.grprepair.Name = "grprepair"
        Me.grprepair.Size = New System.Drawing.Size(456, 90)
        Me.grprepair.TabIndex = 7
        Me.grprepair.TabStop = False
        Me.grprepair.Text = "Repair Options"
        '
        'Chkrepairfile
        '
        Me.Chkrepairfile.AutoSize = True
        Me.Chkrepairfile.Checked = True
        Me.Chkrepairfile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkrepairfile.Location = New System.Drawing.Point(249, 19)
        Me.Chkrepairfile.Name = "Chkrepairfile"
        Me.Chkrepairfile.Size = New System.Drawing.Size(47, 17)
        Me.Chkrepairfile.TabIndex = 2
        Me.Chkrepairfile.Text = "Files"
        Me.Chkrepairfile.UseVisualStyleBackColor = True
        '
        'chkrepaircache
        '
        Me.chkrepaircache.AutoSize = True
        Me.chkrepaircache.Location = New System.Drawing.Point(6, 19)
        Me.chkrepaircache.Name = "chkrepaircache"
        Me.chkrepaircache.Size = New System.Drawing.Size(237, 17)
        Me.chkrepaircache.TabIndex = 6
        Me.chkrepaircache.Text = "Run from source and recache local package"
        Me.chkrepaircache.UseVisualStyleBackColor = True
        '
        'chkuserregistry
        '
        Me.chkuserregistry.AutoSize = True
        Me.chkuserregistry.Checked = True
        Me.chkuserregistry.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkuserregistry.Location = New System.Drawing.Point(6, 65)
        Me.chkuserregistry.Name = "chkuserregistry"
        Me.chkuserregistry.Size = New System.Drawing.Size(210, 17)
        Me.chkuserregistry.TabIndex = 3
        Me.chkuserregistry.Text = "All required user-specific registry entries"
        Me.chkuserregistry.UseVisualStyleBackColor = True
        '
        'chkrepairshortcuts
        '
        Me.chkrepairshortcuts.AutoSize = True
        Me.chkrepairshortcuts.Checked = True
        Me.chkrepairshortcuts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkrepairshortcuts.Location = New System.Drawing.Point(302, 19)
        Me.chkrepairshortcuts.Name = "chkrepairshortcuts"
        Me.chkrepairshortcuts.Size = New System.Drawing.Size(121, 17)
        Me.chkrepairshortcuts.TabIndex = 5
        Me.chkrepairshortcuts.Text = "All existing shortcuts"
        Me.chkrepairshortcuts.UseVisualStyleBackColor = True
        '
        'chkmachineregistry
        '
        Me.chkmachineregistry.AutoSize = True
        Me.chkmachineregistry.Checked = True
        Me.chkmachineregistry.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkmachineregistry.Location = New System.Drawing.Point(6, 42)
        Me.chkmachineregistry.Name = "chkmachineregistry"
        Me.chkmachineregistry.Size = New System.Drawing.Size(234, 17)
        Me.chkmachineregistry.TabIndex = 4
        Me.chkmachineregistry.Text = "All required computer-specific registry entries"
        Me.chkmachineregistry.UseVisualStyleBackColor = True
        '
        'btnnext6
        '
        Me.btnnext6.Location = New System.Drawing.Point(390, 245)
        Me.btnnext6.Name = "btnnext6"
        Me.btnnext6.Size = New System.Drawing.Size(75, 23)
        Me.btnnext6.TabIndex = 1
        Me.btnnext6.Text = "&Next >"
        Me.btnnext6.UseVisualStyleBackColor = True
        '
        'btnback6
        '
        Me.btnback6.Location = New System.Drawing.Point(309, 245)
        Me.btnback6.Name = "btnback6"
        Me.btnback6.Size = New System.Drawing.Size(75, 23)
        Me.btnback6.TabIndex = 0
        Me.btnback6.Text = "< Ba&ck"
        Me.btnback6.UseVisualStyleBackColor = True
        '
        'PnlProperty
        '
        Me.PnlProperty.Controls.Add(Me.BtnPropertyRemove)
        Me.PnlProperty.Controls.Add(Me.Btnpropertyadd)
        Me.PnlProperty.Controls.Add(Me.btnnext7)
        Me.PnlProperty.Controls.Add(Me.Btnback7)
        Me.PnlProperty.Controls.Add(Me.Propertytable)
        Me.PnlProperty.Location = New System.Drawing.Point(3, 27)
        Me.PnlProperty.Name = "PnlProperty"
        Me.PnlProperty.Size = New System.Drawing.Size(481, 206)
        Me.PnlProperty.TabIndex = 13
        Me.PnlProperty.Visible = False
        '
        'BtnPropertyRemove
        '
        Me.BtnPropertyRemove.Enabled = False
        Me.BtnPropertyRemove.Location = New System.Drawing.Point(93, 172)
        Me.BtnPropertyRemove.Name = "BtnPropertyRemove"
        Me.BtnPropertyRemove.Size = New System.Drawing.Size(75, 23)
        Me.BtnPropertyRemove.TabIndex = 4
        Me.BtnPropertyRemove.Text = "&Remove"
        Me.BtnPropertyRemove.UseVisualStyleBackColor = True
        '
        'Btnpropertyadd
        '
        Me.Btnpropertyadd.Location = New System.Drawing.Point(12, 171)
        Me.Btnpropertyadd.Name = "Btnpropertyadd"
        Me.Btnpropertyadd.Size = New System.Drawing.Size(75, 23)
        Me.Btnpropertyadd.TabIndex = 3
        Me.Btnpropertyadd.Text = "A&dd"
        Me.Btnpropertyadd.UseVisualStyleBackColor = True
        '
        'btnnext7
        '
        Me.btnnext7.Location = New System.Drawing.Point(392, 171)
        Me.btnnext7.Name = "btnnext7"
        Me.btnnext7.Size = New System.Drawing.Size(75, 23)
        Me.btnnext7.TabIndex = 2
        Me.btnnext7.Text = "&Next >"
        Me.btnnext7.UseVisualStyleBackColor = True
        '
        'Btnback7
        '
        Me.Btnback7.Location = New System.Drawing.Point(311, 171)
        Me.Btnback7.Name = "Btnback7"
        Me.Btnback7.Size = New System.Drawing.Size(75, 23)
        Me.Btnback7.TabIndex = 1
        Me.Btnback7.Text = "< Ba&ck"
        Me.Btnback7.UseVisualStyleBackColor = True
        '
        'Propertytable
        '
        Me.Propertytable.AllowUserToAddRows = False
        Me.Propertytable.AllowUserToDeleteRows = False
        Me.Propertytable.AllowUserToResizeRows = False
        Me.Propertytable.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Propertytable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Propertytable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.datagridproperty, Me.DataGridvalue})
        Me.Propertytable.Location = New System.Drawing.Point(12, 11)
        Me.Propertytable.Name = "Propertytable"
        Me.Propertytable.RowHeadersVisible = False
        Me.Propertytable.Size = New System.Drawing.Size(455, 154)
        Me.Propertytable.TabIndex = 0
        '
        'datagridproperty
        '
        Me.datagridproperty.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1.Format = "X"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.datagridproperty.DefaultCellStyle = DataGridViewCellStyle1
        Me.datagridproperty.HeaderText = "Property"
        Me.datagridproperty.Name = "datagridproperty"
        '
        'DataGridvalue
        '
        Me.DataGridvalue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridvalue.HeaderText = "Value"
        Me.DataGridvalue.Name = "DataGridvalue"
        '
        'pnllanguage
        '
        Me.pnllanguage.Controls.Add(Me.Label3)
        Me.pnllanguage.Controls.Add(Me.Chkdefaultlang)
        Me.pnllanguage.Controls.Add(Me.Label2)
        Me.pnllanguage.Controls.Add(Me.combolang)
        Me.pnllanguage.Controls.Add(Me.BtnBack8)
        Me.pnllanguage.Controls.Add(Me.BtnNext8)
        Me.pnllanguage.Location = New System.Drawing.Point(3, 27)
        Me.pnllanguage.Name = "pnllanguage"
        Me.pnllanguage.Size = New System.Drawing.Size(481, 132)
        Me.pnllanguage.TabIndex = 14
        Me.pnllanguage.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(307, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Refer to manufacturer's documentation for supported languages"
        '
        'Chkdefaultlang
        '
        Me.Chkdefaultlang.AutoSize = True
        Me.Chkdefaultlang.Checked = True
        Me.Chkdefaultlang.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkdefaultlang.Location = New System.Drawing.Point(10, 12)
        Me.Chkdefaultlang.Name = "Chkdefaultlang"
        Me.Chkdefaultlang.Size = New System.Drawing.Size(127, 17)
        Me.Chkdefaultlang.TabIndex = 4
        Me.Chkdefaultlang.Text = "Use default language"
        Me.Chkdefaultlang.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Installation language:"
        '
        'combolang
        '
        Me.combolang.Enabled = False
        Me.combolang.FormattingEnabled = True
        Me.combolang.Items.AddRange(New Object() {"Arabic (Saudi Arabia)", "Basque", "Bulgarian", "Catalan", "Chinese (Simplified)", "Chinese (Traditional)", "Croatian", "Czech", "Danish", "Dutch (Standard)", "English", "Finnish", "French (Canadian)", "French (Standard)", "German", "Greek", "Hebrew", "Hungarian", "Indonesian", "Italian (Standard)", "Japanese", "Korean", "Norwegian (Bokmal)", "Polish", "Portuguese (Brazilian)", "Portuguese (Standard)", "Romanian", "Russian", "Slovak", "Slovene", "Spanish (Traditional Sort)", "Swedish", "Thai", "Turkish"})
        Me.combolang.Location = New System.Drawing.Point(10, 48)
        Me.combolang.Name = "combolang"
        Me.combolang.Size = New System.Drawing.Size(455, 21)
        Me.combolang.TabIndex = 2
        Me.combolang.Text = "English"
        '
        'BtnBack8
        '
        Me.BtnBack8.Location = New System.Drawing.Point(311, 92)
        Me.BtnBack8.Name = "BtnBack8"
        Me.BtnBack8.Size = New System.Drawing.Size(75, 23)
        Me.BtnBack8.TabIndex = 1
        Me.BtnBack8.Text = "< Ba&ck"
        Me.BtnBack8.UseVisualStyleBackColor = True
        '
        'BtnNext8
        '
        Me.BtnNext8.Location = New System.Drawing.Point(392, 92)
        Me.BtnNext8.Name = "BtnNext8"
        Me.BtnNext8.Size = New System.Drawing.Size(75, 23)
        Me.BtnNext8.TabIndex = 0
        Me.BtnNext8.Text = "&Next >"
        Me.BtnNext8.UseVisualStyleBackColor = True
        '
        'pnladvertiseto
        '
        Me.pnladvertiseto.Controls.Add(Me.grpadvertiseto)
        Me.pnladvertiseto.Controls.Add(Me.BtnBack9)
        Me.pnladvertiseto.Controls.Add(Me.BtnNext9)
        Me.pnladvertiseto.Location = New System.Drawing.Point(3, 27)
        Me.pnladvertiseto.Name = "pnladvertiseto"
        Me.pnladvertiseto.Size = New System.Drawing.Size(481, 131)
        Me.pnladvertiseto.TabIndex = 15
        Me.pnladvertiseto.Visible = False
        '
        'grpadvertiseto
        '
        Me.grpadvertiseto.Controls.Add(Me.radioallusers)
        Me.grpadvertiseto.Controls.Add(Me.Radiocurrentuser)
        Me.grpadvertiseto.Location = New System.Drawing.Point(15, 3)
        Me.grpadvertiseto.Name = "grpadvertiseto"
        Me.grpadvertiseto.Size = New System.Drawing.Size(450, 87)
        Me.grpadvertiseto.TabIndex = 3
        Me.grpadvertiseto.TabStop = False
        Me.grpadvertiseto.Text = "Advertise to"
        '
        'radioallusers
        '
        Me.radioallusers.AutoSize = True
        Me.radioallusers.Checked = True
        Me.radioallusers.Location = New System.Drawing.Point(6, 19)
        Me.radioallusers.Name = "radioallusers"
        Me.radioallusers.Size = New System.Drawing.Size(64, 17)
        Me.radioallusers.TabIndex = 1
        Me.radioallusers.TabStop = True
        Me.radioallusers.Text = "All users"
        Me.radioallusers.UseVisualStyleBackColor = True
        '
        'Radiocurrentuser
        '
        Me.Radiocurrentuser.AutoSize = True
        Me.Radiocurrentuser.Location = New System.Drawing.Point(6, 42)
        Me.Radiocurrentuser.Name = "Radiocurrentuser"
        Me.Radiocurrentuser.Size = New System.Drawing.Size(82, 17)
        Me.Radiocurrentuser.TabIndex = 0
        Me.Radiocurrentuser.Text = "Current user"
        Me.Radiocurrentuser.UseVisualStyleBackColor = True
        '
        'BtnBack9
        '
        Me.BtnBack9.Location = New System.Drawing.Point(309, 96)
        Me.BtnBack9.Name = "BtnBack9"
        Me.BtnBack9.Size = New System.Drawing.Size(75, 23)
        Me.BtnBack9.TabIndex = 2
        Me.BtnBack9.Text = "< Ba&ck"
        Me.BtnBack9.UseVisualStyleBackColor = True
        '
        'BtnNext9
        '
        Me.BtnNext9.Location = New System.Drawing.Point(390, 96)
        Me.BtnNext9.Name = "BtnNext9"
        Me.BtnNext9.Size = New System.Drawing.Size(75, 23)
        Me.BtnNext9.TabIndex = 1
        Me.BtnNext9.Text = "&Next >"
        Me.BtnNext9.UseVisualStyleBackColor = True
        '
        'pnladditionalupdates
        '
        Me.pnladditionalupdates.Controls.Add(Me.Dataupdate)
        Me.pnladditionalupdates.Controls.Add(Me.btnupdateremove)
        Me.pnladditionalupdates.Controls.Add(Me.btnupdateadd)
        Me.pnladditionalupdates.Controls.Add(Me.btnback10)
        Me.pnladditionalupdates.Controls.Add(Me.btnnext10)
        Me.pnladditionalupdates.Controls.Add(Me.Btnbrowse3)
        Me.pnladditionalupdates.Controls.Add(Me.txtupdate)
        Me.pnladditionalupdates.Controls.Add(Me.chkadditionalupdates)
        Me.pnladditionalupdates.Location = New System.Drawing.Point(3, 27)
        Me.pnladditionalupdates.Name = "pnladditionalupdates"
        Me.pnladditionalupdates.Size = New System.Drawing.Size(481, 206)
        Me.pnladditionalupdates.TabIndex = 16
        Me.pnladditionalupdates.Visible = False
        '
        'Dataupdate
        '
        Me.Dataupdate.AllowUserToAddRows = False
        Me.Dataupdate.AllowUserToDeleteRows = False
        Me.Dataupdate.AllowUserToOrderColumns = True
        Me.Dataupdate.AllowUserToResizeColumns = False
        Me.Dataupdate.AllowUserToResizeRows = False
        Me.Dataupdate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dataupdate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
        Me.Dataupdate.Enabled = False
        Me.Dataupdate.Location = New System.Drawing.Point(9, 63)
        Me.Dataupdate.MultiSelect = False
        Me.Dataupdate.Name = "Dataupdate"
        Me.Dataupdate.RowHeadersVisible = False
        Me.Dataupdate.Size = New System.Drawing.Size(456, 105)
        Me.Dataupdate.TabIndex = 8
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.HeaderText = "Updates added"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'btnupdateremove
        '
        Me.btnupdateremove.Enabled = False
        Me.btnupdateremove.Location = New System.Drawing.Point(90, 175)
        Me.btnupdateremove.Name = "btnupdateremove"
        Me.btnupdateremove.Size = New System.Drawing.Size(75, 23)
        Me.btnupdateremove.TabIndex = 7
        Me.btnupdateremove.Text = "&Remove"
        Me.btnupdateremove.UseVisualStyleBackColor = True
        '
        'btnupdateadd
        '
        Me.btnupdateadd.Enabled = False
        Me.btnupdateadd.Location = New System.Drawing.Point(9, 175)
        Me.btnupdateadd.Name = "btnupdateadd"
        Me.btnupdateadd.Size = New System.Drawing.Size(75, 23)
        Me.btnupdateadd.TabIndex = 5
        Me.btnupdateadd.Text = "A&dd"
        Me.btnupdateadd.UseVisualStyleBackColor = True
        '
        'btnback10
        '
        Me.btnback10.Location = New System.Drawing.Point(309, 175)
        Me.btnback10.Name = "btnback10"
        Me.btnback10.Size = New System.Drawing.Size(75, 23)
        Me.btnback10.TabIndex = 4
        Me.btnback10.Text = "< Ba&ck"
        Me.btnback10.UseVisualStyleBackColor = True
        '
        'btnnext10
        '
        Me.btnnext10.Location = New System.Drawing.Point(390, 175)
        Me.btnnext10.Name = "btnnext10"
        Me.btnnext10.Size = New System.Drawing.Size(75, 23)
        Me.btnnext10.TabIndex = 3
        Me.btnnext10.Text = "&Next >"
        Me.btnnext10.UseVisualStyleBackColor = True
        '
        'Btnbrowse3
        '
        Me.Btnbrowse3.Enabled = False
        Me.Btnbrowse3.Location = New System.Drawing.Point(390, 30)
        Me.Btnbrowse3.Name = "Btnbrowse3"
        Me.Btnbrowse3.Size = New System.Drawing.Size(75, 23)
        Me.Btnbrowse3.TabIndex = 2
        Me.Btnbrowse3.Text = "&Browse..."
        Me.Btnbrowse3.UseVisualStyleBackColor = True
        '
        'txtupdate
        '
        Me.txtupdate.Enabled = False
        Me.txtupdate.Location = New System.Drawing.Point(9, 33)
        Me.txtupdate.Name = "txtupdate"
        Me.txtupdate.Size = New System.Drawing.Size(375, 20)
        Me.txtupdate.TabIndex = 1
        '
        'chkadditionalupdates
        '
        Me.chkadditionalupdates.AutoSize = True
        Me.chkadditionalupdates.Location = New System.Drawing.Point(9, 10)
        Me.chkadditionalupdates.Name = "chkadditionalupdates"
        Me.chkadditionalupdates.Size = New System.Drawing.Size(141, 17)
        Me.chkadditionalupdates.TabIndex = 0
        Me.chkadditionalupdates.Text = "Apply additional updates"
        Me.chkadditionalupdates.UseVisualStyleBackColor = True
        '
        'dlgupdate
        '
        Me.dlgupdate.AddExtension = False
        Me.dlgupdate.CheckFileExists = False
        Me.dlgupdate.CheckPathExists = False
        Me.dlgupdate.Filter = "Update Files (*.msp)|*.msp"
        Me.dlgupdate.SupportMultiDottedExtensions = True
        Me.dlgupdate.Title = "Select Patch File"
        '
        'dlgsavelog
        '
        Me.dlgsavelog.CheckPathExists = False
        Me.dlgsavelog.DefaultExt = "log"
        Me.dlgsavelog.FileName = "setup"
        Me.dlgsavelog.Filter = "Log file (*.log)|*.log|Text file (*.txt)|*.txt"
        Me.dlgsavelog.SupportMultiDottedExtensions = True
        Me.dlgsavelog.Title = "Select Log File Location"
        '
        'pnloriginalmsi
        '
        Me.pnloriginalmsi.Controls.Add(Me.BtnBack11)
        Me.pnloriginalmsi.Controls.Add(Me.BtnNext11)
        Me.pnloriginalmsi.Controls.Add(Me.Label4)
        Me.pnloriginalmsi.Controls.Add(Me.Btnbrowse5)
        Me.pnloriginalmsi.Controls.Add(Me.txtoriginalmsi)
        Me.pnloriginalmsi.Location = New System.Drawing.Point(3, 27)
        Me.pnloriginalmsi.Name = "pnloriginalmsi"
        Me.pnloriginalmsi.Size = New System.Drawing.Size(481, 89)
        Me.pnloriginalmsi.TabIndex = 17
        Me.pnloriginalmsi.Visible = False
        '
        'BtnBack11
        '
        Me.BtnBack11.Location = New System.Drawing.Point(309, 54)
        Me.BtnBack11.Name = "BtnBack11"
        Me.BtnBack11.Size = New System.Drawing.Size(75, 23)
        Me.BtnBack11.TabIndex = 5
        Me.BtnBack11.Text = "< Ba&ck"
        Me.BtnBack11.UseVisualStyleBackColor = True
        '
        'BtnNext11
        '
        Me.BtnNext11.Enabled = False
        Me.BtnNext11.Location = New System.Drawing.Point(390, 54)
        Me.BtnNext11.Name = "BtnNext11"
        Me.BtnNext11.Size = New System.Drawing.Size(75, 23)
        Me.BtnNext11.TabIndex = 4
        Me.BtnNext11.Text = "&Next >"
        Me.BtnNext11.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Original MSI:"
        '
        'Btnbrowse5
        '
        Me.Btnbrowse5.Location = New System.Drawing.Point(390, 25)
        Me.Btnbrowse5.Name = "Btnbrowse5"
        Me.Btnbrowse5.Size = New System.Drawing.Size(75, 23)
        Me.Btnbrowse5.TabIndex = 1
        Me.Btnbrowse5.Text = "&Browse..."
        Me.Btnbrowse5.UseVisualStyleBackColor = True
        '
        'txtoriginalmsi
        '
        Me.txtoriginalmsi.Location = New System.Drawing.Point(9, 25)
        Me.txtoriginalmsi.Name = "txtoriginalmsi"
        Me.txtoriginalmsi.Size = New System.Drawing.Size(375, 20)
        Me.txtoriginalmsi.TabIndex = 0
        '
        'dlgoriginalmsi
        '
        Me.dlgoriginalmsi.AddExtension = False
        Me.dlgoriginalmsi.CheckFileExists = False
        Me.dlgoriginalmsi.CheckPathExists = False
        Me.dlgoriginalmsi.Filter = "Installation Files (*.msi)|*.msi"
        Me.dlgoriginalmsi.SupportMultiDottedExtensions = True
        Me.dlgoriginalmsi.Title = "Select Original MSI File"
        '
        'pnlfinish
        '
        Me.pnlfinish.Controls.Add(Me.richcommand)
        Me.pnlfinish.Controls.Add(Me.chkremovefilepaths)
        Me.pnlfinish.Controls.Add(Me.btnFinish)
        Me.pnlfinish.Controls.Add(Me.btnback12)
        Me.pnlfinish.Controls.Add(Me.BtnClipboard)
        Me.pnlfinish.Controls.Add(Me.BtnRun)
        Me.pnlfinish.Controls.Add(Me.lblwarning)
        Me.pnlfinish.Controls.Add(Me.Label5)
        Me.pnlfinish.Location = New System.Drawing.Point(3, 27)
        Me.pnlfinish.Name = "pnlfinish"
        Me.pnlfinish.Size = New System.Drawing.Size(481, 218)
        Me.pnlfinish.TabIndex = 18
        Me.pnlfinish.Visible = False
        '
        'richcommand
        '
        Me.richcommand.AutoWordSelection = True
        Me.richcommand.Location = New System.Drawing.Point(10, 33)
        Me.richcommand.Name = "richcommand"
        Me.richcommand.ReadOnly = True
        Me.richcommand.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.richcommand.ShortcutsEnabled = False
        Me.richcommand.Size = New System.Drawing.Size(455, 104)
        Me.richcommand.TabIndex = 8
        Me.richcommand.Text = ""
        '
        'chkremovefilepaths
        '
        Me.chkremovefilepaths.AutoSize = True
        Me.chkremovefilepaths.Location = New System.Drawing.Point(10, 159)
        Me.chkremovefilepaths.Name = "chkremovefilepaths"
        Me.chkremovefilepaths.Size = New System.Drawing.Size(146, 17)
        Me.chkremovefilepaths.TabIndex = 7
        Me.chkremovefilepaths.Text = "Remove source file paths"
        Me.chkremovefilepaths.UseVisualStyleBackColor = True
        '
        'btnFinish
        '
        Me.btnFinish.Location = New System.Drawing.Point(390, 182)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(75, 23)
        Me.btnFinish.TabIndex = 6
        Me.btnFinish.Text = "&Finish"
        Me.btnFinish.UseVisualStyleBackColor = True
        '
        'btnback12
        '
        Me.btnback12.Location = New System.Drawing.Point(309, 182)
        Me.btnback12.Name = "btnback12"
        Me.btnback12.Size = New System.Drawing.Size(75, 23)
        Me.btnback12.TabIndex = 5
        Me.btnback12.Text = "< Ba&ck"
        Me.btnback12.UseVisualStyleBackColor = True
        '
        'BtnClipboard
        '
        Me.BtnClipboard.Enabled = False
        Me.BtnClipboard.Location = New System.Drawing.Point(9, 182)
        Me.BtnClipboard.Name = "BtnClipboard"
        Me.BtnClipboard.Size = New System.Drawing.Size(100, 23)
        Me.BtnClipboard.TabIndex = 4
        Me.BtnClipboard.Text = "&Copy to clipboard"
        Me.BtnClipboard.UseVisualStyleBackColor = True
        '
        'BtnRun
        '
        Me.BtnRun.Enabled = False
        Me.BtnRun.Location = New System.Drawing.Point(115, 182)
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.Size = New System.Drawing.Size(75, 23)
        Me.BtnRun.TabIndex = 3
        Me.BtnRun.Text = "&Run"
        Me.BtnRun.UseVisualStyleBackColor = True
        '
        'lblwarning
        '
        Me.lblwarning.AutoSize = True
        Me.lblwarning.Location = New System.Drawing.Point(7, 143)
        Me.lblwarning.Name = "lblwarning"
        Me.lblwarning.Size = New System.Drawing.Size(425, 13)
        Me.lblwarning.TabIndex = 2
        Me.lblwarning.Text = "Your command has less than 255 characters and will work with most deployment syste" & _
            "ms"
        Me.lblwarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(313, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "You have successfully created your Windows Installer command:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Main1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(498, 319)
        Me.Controls.Add(Me.MenuMain)
        Me.Controls.Add(Me.pnlfinish)
        Me.Controls.Add(Me.pnladditionalupdates)
        Me.Controls.Add(Me.PnlMode)
        Me.Controls.Add(Me.pnlrepair)
        Me.Controls.Add(Me.PnlLogging)
        Me.Controls.Add(Me.Pnlrestart)
        Me.Controls.Add(Me.pnladvertiseto)
        Me.Controls.Add(Me.Pnltransform)
        Me.Controls.Add(Me.pnldisplay)
        Me.Controls.Add(Me.pnllanguage)
        Me.Controls.Add(Me.pnloriginalmsi)
        Me.Controls.Add(Me.PnlProperty)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Windows Installer Command Builder"
        Me.GboxMode.ResumeLayout(False)
        Me.GboxMode.PerformLayout()
        Me.PnlMode.ResumeLayout(False)
        Me.GrpSource.ResumeLayout(False)
        Me.GrpSource.PerformLayout()
        Me.Pnltransform.ResumeLayout(False)
        Me.Pnltransform.PerformLayout()
        CType(Me.DataTransform, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuMain.ResumeLayout(False)
        Me.MenuMain.PerformLayout()
        Me.pnldisplay.ResumeLayout(False)
        Me.grpdisplay.ResumeLayout(False)
        Me.grpdisplay.PerformLayout()
        Me.grplogging.ResumeLayout(False)
        Me.grplogging.PerformLayout()
        Me.PnlLogging.ResumeLayout(False)
        Me.PnlLogging.PerformLayout()
        Me.grplogwrite.ResumeLayout(False)
        Me.grplogwrite.PerformLayout()
        Me.Pnlrestart.ResumeLayout(False)
        Me.GrpRestart.ResumeLayout(False)
        Me.GrpRestart.PerformLayout()
        Me.pnlrepair.ResumeLayout(False)
        Me.grprepairfile.ResumeLayout(False)
        Me.grprepairfile.PerformLayout()
        Me.grprepair.ResumeLayout(False)
        Me.grprepair.PerformLayout()
        Me.PnlProperty.ResumeLayout(False)
        CType(Me.Propertytable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnllanguage.ResumeLayout(False)
        Me.pnllanguage.PerformLayout()
        Me.pnladvertiseto.ResumeLayout(False)
        Me.grpadvertiseto.ResumeLayout(False)
        Me.grpadvertiseto.PerformLayout()
        Me.pnladditionalupdates.ResumeLayout(False)
        Me.pnladditionalupdates.PerformLayout()
        CType(Me.Dataupdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnloriginalmsi.ResumeLayout(False)
        Me.pnloriginalmsi.PerformLayout()
        Me.pnlfinish.ResumeLayout(False)
        Me.pnlfinish.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region


End Class
