<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGUI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGUI))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_LoadMacro = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_LoadConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_SaveConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit_Pref = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAnalysis = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAnal_Test = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSupport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSupport_DS = New System.Windows.Forms.ToolStripMenuItem
        Me.TPS6242xDatasheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.toolMacro = New System.Windows.Forms.ToolStripButton
        Me.toolOpen = New System.Windows.Forms.ToolStripButton
        Me.toolSave = New System.Windows.Forms.ToolStripButton
        Me.toolCalc = New System.Windows.Forms.ToolStripButton
        Me.toolNotes = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.lblStatus = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.lblSiliconRevId = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.optHex = New System.Windows.Forms.RadioButton
        Me.optDecimal = New System.Windows.Forms.RadioButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabConfig = New System.Windows.Forms.TabPage
        Me.tabPref = New System.Windows.Forms.TabPage
        Me.listPrefs = New System.Windows.Forms.ListBox
        Me.cmdDefault = New System.Windows.Forms.Button
        Me.cmdApply = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.fraGeneral = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkDEF_1 = New System.Windows.Forms.CheckBox
        Me.chkAdjust2 = New System.Windows.Forms.CheckBox
        Me.fraRegister = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblBitNotSet = New System.Windows.Forms.Label
        Me.cmdUnSetFore = New System.Windows.Forms.Button
        Me.cmdUnSetBack = New System.Windows.Forms.Button
        Me.cmdSetFore = New System.Windows.Forms.Button
        Me.lblBitSet = New System.Windows.Forms.Label
        Me.cmdSetBack = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optWeight = New System.Windows.Forms.RadioButton
        Me.optValue = New System.Windows.Forms.RadioButton
        Me.tabTest = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblReg03 = New System.Windows.Forms.Label
        Me.cmdWrite03 = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboSpeed = New System.Windows.Forms.ComboBox
        Me.checkBoxAcknowladge = New System.Windows.Forms.CheckBox
        Me.optPWM = New System.Windows.Forms.RadioButton
        Me.optPFM_PWM = New System.Windows.Forms.RadioButton
        Me.cboDEF_2 = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.cboDEF_1_High = New System.Windows.Forms.ComboBox
        Me.LabelDef_1_High = New System.Windows.Forms.Label
        Me.cboDEF_1_Low = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmdWriteAll = New System.Windows.Forms.Button
        Me.lblErrorMessage = New System.Windows.Forms.Label
        Me.USBEventTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblReg00 = New System.Windows.Forms.Label
        Me.cmdWrite00 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblReg01 = New System.Windows.Forms.Label
        Me.cmdWrite01 = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lblReg02 = New System.Windows.Forms.Label
        Me.cmdWrite02 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.reg02 = New ByteControl.myByte
        Me.reg01 = New ByteControl.myByte
        Me.reg00 = New ByteControl.myByte
        Me.reg03 = New ByteControl.myByte
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabPref.SuspendLayout()
        Me.fraGeneral.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.fraRegister.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabTest.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuAnalysis, Me.mnuSupport})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(616, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_LoadMacro, Me.mnuFile_LoadConfig, Me.mnuFile_SaveConfig, Me.ToolStripMenuItem2, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuFile_LoadMacro
        '
        Me.mnuFile_LoadMacro.Name = "mnuFile_LoadMacro"
        Me.mnuFile_LoadMacro.Size = New System.Drawing.Size(198, 22)
        Me.mnuFile_LoadMacro.Text = "Load Macro File"
        Me.mnuFile_LoadMacro.Visible = False
        '
        'mnuFile_LoadConfig
        '
        Me.mnuFile_LoadConfig.Name = "mnuFile_LoadConfig"
        Me.mnuFile_LoadConfig.Size = New System.Drawing.Size(198, 22)
        Me.mnuFile_LoadConfig.Text = "Load Configuration File"
        '
        'mnuFile_SaveConfig
        '
        Me.mnuFile_SaveConfig.Name = "mnuFile_SaveConfig"
        Me.mnuFile_SaveConfig.Size = New System.Drawing.Size(198, 22)
        Me.mnuFile_SaveConfig.Text = "Save Configuration File"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(195, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(198, 22)
        Me.mnuFileExit.Text = "Exit"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEdit_Pref})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "Edit"
        Me.mnuEdit.Visible = False
        '
        'mnuEdit_Pref
        '
        Me.mnuEdit_Pref.Name = "mnuEdit_Pref"
        Me.mnuEdit_Pref.Size = New System.Drawing.Size(135, 22)
        Me.mnuEdit_Pref.Text = "Preferences"
        '
        'mnuAnalysis
        '
        Me.mnuAnalysis.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAnal_Test})
        Me.mnuAnalysis.Name = "mnuAnalysis"
        Me.mnuAnalysis.Size = New System.Drawing.Size(62, 20)
        Me.mnuAnalysis.Text = "Analysis"
        Me.mnuAnalysis.Visible = False
        '
        'mnuAnal_Test
        '
        Me.mnuAnal_Test.Name = "mnuAnal_Test"
        Me.mnuAnal_Test.Size = New System.Drawing.Size(130, 22)
        Me.mnuAnal_Test.Text = "Test Mode"
        '
        'mnuSupport
        '
        Me.mnuSupport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSupport_DS, Me.TPS6242xDatasheetToolStripMenuItem})
        Me.mnuSupport.Name = "mnuSupport"
        Me.mnuSupport.Size = New System.Drawing.Size(44, 20)
        Me.mnuSupport.Text = "Help"
        '
        'mnuSupport_DS
        '
        Me.mnuSupport_DS.Name = "mnuSupport_DS"
        Me.mnuSupport_DS.Size = New System.Drawing.Size(178, 22)
        Me.mnuSupport_DS.Text = "TPS6240x Datasheet"
        '
        'TPS6242xDatasheetToolStripMenuItem
        '
        Me.TPS6242xDatasheetToolStripMenuItem.Name = "TPS6242xDatasheetToolStripMenuItem"
        Me.TPS6242xDatasheetToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.TPS6242xDatasheetToolStripMenuItem.Text = "TPS6242x Datasheet"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolMacro, Me.toolOpen, Me.toolSave, Me.toolCalc, Me.toolNotes, Me.ToolStripSeparator1, Me.lblStatus, Me.ToolStripSeparator2, Me.ToolStripLabel2, Me.lblSiliconRevId, Me.ToolStripSeparator3, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1020, 25)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Visible = False
        '
        'toolMacro
        '
        Me.toolMacro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolMacro.Image = CType(resources.GetObject("toolMacro.Image"), System.Drawing.Image)
        Me.toolMacro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolMacro.Name = "toolMacro"
        Me.toolMacro.Size = New System.Drawing.Size(23, 22)
        Me.toolMacro.Text = "ToolStripButton1"
        Me.toolMacro.ToolTipText = "Load Macro File"
        '
        'toolOpen
        '
        Me.toolOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolOpen.Image = CType(resources.GetObject("toolOpen.Image"), System.Drawing.Image)
        Me.toolOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolOpen.Name = "toolOpen"
        Me.toolOpen.Size = New System.Drawing.Size(23, 22)
        Me.toolOpen.Text = "ToolStripButton2"
        Me.toolOpen.ToolTipText = "Load Configuration File"
        '
        'toolSave
        '
        Me.toolSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolSave.Image = CType(resources.GetObject("toolSave.Image"), System.Drawing.Image)
        Me.toolSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolSave.Name = "toolSave"
        Me.toolSave.Size = New System.Drawing.Size(23, 22)
        Me.toolSave.Text = "ToolStripButton3"
        Me.toolSave.ToolTipText = "Save Configuration File"
        '
        'toolCalc
        '
        Me.toolCalc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolCalc.Image = CType(resources.GetObject("toolCalc.Image"), System.Drawing.Image)
        Me.toolCalc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolCalc.Name = "toolCalc"
        Me.toolCalc.Size = New System.Drawing.Size(23, 22)
        Me.toolCalc.Text = "ToolStripButton4"
        Me.toolCalc.ToolTipText = "Calculator"
        '
        'toolNotes
        '
        Me.toolNotes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolNotes.Image = CType(resources.GetObject("toolNotes.Image"), System.Drawing.Image)
        Me.toolNotes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolNotes.Name = "toolNotes"
        Me.toolNotes.Size = New System.Drawing.Size(23, 22)
        Me.toolNotes.Text = "ToolStripButton5"
        Me.toolNotes.ToolTipText = "Note Pad"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'lblStatus
        '
        Me.lblStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblStatus.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(141, 22)
        Me.lblStatus.Text = "<< No EVM Connected >>"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(106, 22)
        Me.ToolStripLabel2.Text = "Silicon Revision ID:"
        Me.ToolStripLabel2.Visible = False
        '
        'lblSiliconRevId
        '
        Me.lblSiliconRevId.Name = "lblSiliconRevId"
        Me.lblSiliconRevId.Size = New System.Drawing.Size(13, 22)
        Me.lblSiliconRevId.Text = "0"
        Me.lblSiliconRevId.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator3.Visible = False
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(104, 22)
        Me.ToolStripLabel1.Text = "TALTETRA Design Tools"
        Me.ToolStripLabel1.Visible = False
        '
        'optHex
        '
        Me.optHex.Checked = True
        Me.optHex.Location = New System.Drawing.Point(481, 78)
        Me.optHex.Name = "optHex"
        Me.optHex.Size = New System.Drawing.Size(51, 16)
        Me.optHex.TabIndex = 0
        Me.optHex.TabStop = True
        Me.optHex.Text = "Hex"
        '
        'optDecimal
        '
        Me.optDecimal.Location = New System.Drawing.Point(481, 95)
        Me.optDecimal.Name = "optDecimal"
        Me.optDecimal.Size = New System.Drawing.Size(60, 16)
        Me.optDecimal.TabIndex = 1
        Me.optDecimal.Text = "Dec"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 361)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(616, 22)
        Me.StatusStrip1.TabIndex = 128
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(25, 17)
        Me.ToolStripStatusLabel4.Text = "      "
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.AutoSize = False
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(200, 17)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.AutoSize = False
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(75, 17)
        Me.ToolStripStatusLabel3.Text = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripStatusLabel3.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(350, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabel1.Visible = False
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel5.ForeColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(119, 17)
        Me.ToolStripStatusLabel5.Text = "EVM Not Connected"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabConfig)
        Me.TabControl1.Controls.Add(Me.tabPref)
        Me.TabControl1.Controls.Add(Me.tabTest)
        Me.TabControl1.Location = New System.Drawing.Point(62, 276)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(141, 40)
        Me.TabControl1.TabIndex = 129
        Me.TabControl1.Visible = False
        '
        'tabConfig
        '
        Me.tabConfig.Location = New System.Drawing.Point(4, 22)
        Me.tabConfig.Name = "tabConfig"
        Me.tabConfig.Padding = New System.Windows.Forms.Padding(3)
        Me.tabConfig.Size = New System.Drawing.Size(133, 14)
        Me.tabConfig.TabIndex = 0
        Me.tabConfig.Text = "EVM Configuration"
        Me.tabConfig.UseVisualStyleBackColor = True
        '
        'tabPref
        '
        Me.tabPref.Controls.Add(Me.listPrefs)
        Me.tabPref.Controls.Add(Me.cmdDefault)
        Me.tabPref.Controls.Add(Me.cmdApply)
        Me.tabPref.Controls.Add(Me.cmdCancel)
        Me.tabPref.Controls.Add(Me.fraGeneral)
        Me.tabPref.Controls.Add(Me.fraRegister)
        Me.tabPref.Location = New System.Drawing.Point(4, 22)
        Me.tabPref.Name = "tabPref"
        Me.tabPref.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPref.Size = New System.Drawing.Size(133, 14)
        Me.tabPref.TabIndex = 1
        Me.tabPref.Text = "Preferences"
        Me.tabPref.UseVisualStyleBackColor = True
        '
        'listPrefs
        '
        Me.listPrefs.Items.AddRange(New Object() {"Registers", "Modify EVM"})
        Me.listPrefs.Location = New System.Drawing.Point(12, 12)
        Me.listPrefs.Name = "listPrefs"
        Me.listPrefs.Size = New System.Drawing.Size(88, 134)
        Me.listPrefs.TabIndex = 21
        '
        'cmdDefault
        '
        Me.cmdDefault.Location = New System.Drawing.Point(12, 156)
        Me.cmdDefault.Name = "cmdDefault"
        Me.cmdDefault.Size = New System.Drawing.Size(88, 23)
        Me.cmdDefault.TabIndex = 24
        Me.cmdDefault.Text = "Use Defaults"
        '
        'cmdApply
        '
        Me.cmdApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApply.Location = New System.Drawing.Point(12, 135)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(88, 22)
        Me.cmdApply.TabIndex = 23
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(12, 85)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(88, 22)
        Me.cmdCancel.TabIndex = 25
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.Visible = False
        '
        'fraGeneral
        '
        Me.fraGeneral.Controls.Add(Me.GroupBox6)
        Me.fraGeneral.Location = New System.Drawing.Point(106, 12)
        Me.fraGeneral.Name = "fraGeneral"
        Me.fraGeneral.Size = New System.Drawing.Size(226, 167)
        Me.fraGeneral.TabIndex = 6
        Me.fraGeneral.TabStop = False
        Me.fraGeneral.Text = "Modify EVM"
        Me.fraGeneral.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkDEF_1)
        Me.GroupBox6.Controls.Add(Me.chkAdjust2)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 35)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(214, 95)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "TPS624x0"
        '
        'chkDEF_1
        '
        Me.chkDEF_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEF_1.Location = New System.Drawing.Point(34, 19)
        Me.chkDEF_1.Name = "chkDEF_1"
        Me.chkDEF_1.Size = New System.Drawing.Size(132, 24)
        Me.chkDEF_1.TabIndex = 5
        Me.chkDEF_1.Text = "DEF_1 = VOUT1"
        Me.chkDEF_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAdjust2
        '
        Me.chkAdjust2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAdjust2.Location = New System.Drawing.Point(34, 49)
        Me.chkAdjust2.Name = "chkAdjust2"
        Me.chkAdjust2.Size = New System.Drawing.Size(132, 24)
        Me.chkAdjust2.TabIndex = 4
        Me.chkAdjust2.Text = "ADJ2 = VOUT2"
        Me.chkAdjust2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fraRegister
        '
        Me.fraRegister.Controls.Add(Me.GroupBox2)
        Me.fraRegister.Controls.Add(Me.GroupBox1)
        Me.fraRegister.Location = New System.Drawing.Point(106, 12)
        Me.fraRegister.Name = "fraRegister"
        Me.fraRegister.Size = New System.Drawing.Size(226, 167)
        Me.fraRegister.TabIndex = 22
        Me.fraRegister.TabStop = False
        Me.fraRegister.Text = "Registers"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblBitNotSet)
        Me.GroupBox2.Controls.Add(Me.cmdUnSetFore)
        Me.GroupBox2.Controls.Add(Me.cmdUnSetBack)
        Me.GroupBox2.Controls.Add(Me.cmdSetFore)
        Me.GroupBox2.Controls.Add(Me.lblBitSet)
        Me.GroupBox2.Controls.Add(Me.cmdSetBack)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 74)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 87)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Colors"
        '
        'lblBitNotSet
        '
        Me.lblBitNotSet.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblBitNotSet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBitNotSet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBitNotSet.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblBitNotSet.Location = New System.Drawing.Point(102, 37)
        Me.lblBitNotSet.Name = "lblBitNotSet"
        Me.lblBitNotSet.Size = New System.Drawing.Size(24, 24)
        Me.lblBitNotSet.TabIndex = 7
        Me.lblBitNotSet.Text = "0"
        Me.lblBitNotSet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdUnSetFore
        '
        Me.cmdUnSetFore.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUnSetFore.Location = New System.Drawing.Point(130, 53)
        Me.cmdUnSetFore.Name = "cmdUnSetFore"
        Me.cmdUnSetFore.Size = New System.Drawing.Size(64, 25)
        Me.cmdUnSetFore.TabIndex = 6
        Me.cmdUnSetFore.Text = "Text"
        '
        'cmdUnSetBack
        '
        Me.cmdUnSetBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUnSetBack.Location = New System.Drawing.Point(130, 22)
        Me.cmdUnSetBack.Name = "cmdUnSetBack"
        Me.cmdUnSetBack.Size = New System.Drawing.Size(64, 25)
        Me.cmdUnSetBack.TabIndex = 5
        Me.cmdUnSetBack.Text = "Background"
        '
        'cmdSetFore
        '
        Me.cmdSetFore.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetFore.Location = New System.Drawing.Point(10, 53)
        Me.cmdSetFore.Name = "cmdSetFore"
        Me.cmdSetFore.Size = New System.Drawing.Size(64, 25)
        Me.cmdSetFore.TabIndex = 4
        Me.cmdSetFore.Text = "Text"
        '
        'lblBitSet
        '
        Me.lblBitSet.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblBitSet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBitSet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBitSet.ForeColor = System.Drawing.Color.White
        Me.lblBitSet.Location = New System.Drawing.Point(76, 37)
        Me.lblBitSet.Name = "lblBitSet"
        Me.lblBitSet.Size = New System.Drawing.Size(24, 24)
        Me.lblBitSet.TabIndex = 3
        Me.lblBitSet.Text = "1"
        Me.lblBitSet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSetBack
        '
        Me.cmdSetBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetBack.Location = New System.Drawing.Point(10, 22)
        Me.cmdSetBack.Name = "cmdSetBack"
        Me.cmdSetBack.Size = New System.Drawing.Size(64, 25)
        Me.cmdSetBack.TabIndex = 2
        Me.cmdSetBack.Text = "Background"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optWeight)
        Me.GroupBox1.Controls.Add(Me.optValue)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 56)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Register Display"
        '
        'optWeight
        '
        Me.optWeight.Location = New System.Drawing.Point(119, 19)
        Me.optWeight.Name = "optWeight"
        Me.optWeight.Size = New System.Drawing.Size(67, 21)
        Me.optWeight.TabIndex = 3
        Me.optWeight.Text = "Weight"
        '
        'optValue
        '
        Me.optValue.Location = New System.Drawing.Point(16, 19)
        Me.optValue.Name = "optValue"
        Me.optValue.Size = New System.Drawing.Size(73, 21)
        Me.optValue.TabIndex = 0
        Me.optValue.Text = "Value"
        '
        'tabTest
        '
        Me.tabTest.Controls.Add(Me.Panel3)
        Me.tabTest.Location = New System.Drawing.Point(4, 22)
        Me.tabTest.Name = "tabTest"
        Me.tabTest.Size = New System.Drawing.Size(133, 14)
        Me.tabTest.TabIndex = 2
        Me.tabTest.Text = "Test Mode"
        Me.tabTest.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.lblReg03)
        Me.Panel3.Controls.Add(Me.reg03)
        Me.Panel3.Controls.Add(Me.cmdWrite03)
        Me.Panel3.Location = New System.Drawing.Point(15, 31)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(307, 38)
        Me.Panel3.TabIndex = 142
        '
        'lblReg03
        '
        Me.lblReg03.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblReg03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReg03.Location = New System.Drawing.Point(270, 3)
        Me.lblReg03.Name = "lblReg03"
        Me.lblReg03.Size = New System.Drawing.Size(29, 24)
        Me.lblReg03.TabIndex = 72
        Me.lblReg03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdWrite03
        '
        Me.cmdWrite03.Location = New System.Drawing.Point(3, 3)
        Me.cmdWrite03.Name = "cmdWrite03"
        Me.cmdWrite03.Size = New System.Drawing.Size(52, 28)
        Me.cmdWrite03.TabIndex = 70
        Me.cmdWrite03.Text = "Write"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(263, 39)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 13)
        Me.Label24.TabIndex = 41
        Me.Label24.Text = "Speed"
        '
        'cboSpeed
        '
        Me.cboSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpeed.FormattingEnabled = True
        Me.cboSpeed.Items.AddRange(New Object() {"166 kbps", "100 kbps", "10 kbps", "1.6 kbps"})
        Me.cboSpeed.Location = New System.Drawing.Point(303, 35)
        Me.cboSpeed.Name = "cboSpeed"
        Me.cboSpeed.Size = New System.Drawing.Size(77, 21)
        Me.cboSpeed.TabIndex = 40
        '
        'checkBoxAcknowladge
        '
        Me.checkBoxAcknowladge.AutoSize = True
        Me.checkBoxAcknowladge.Checked = True
        Me.checkBoxAcknowladge.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBoxAcknowladge.Location = New System.Drawing.Point(263, 96)
        Me.checkBoxAcknowladge.Name = "checkBoxAcknowladge"
        Me.checkBoxAcknowladge.Size = New System.Drawing.Size(15, 14)
        Me.checkBoxAcknowladge.TabIndex = 32
        Me.checkBoxAcknowladge.UseVisualStyleBackColor = True
        '
        'optPWM
        '
        Me.optPWM.AutoSize = True
        Me.optPWM.Checked = True
        Me.optPWM.Location = New System.Drawing.Point(3, 8)
        Me.optPWM.Name = "optPWM"
        Me.optPWM.Size = New System.Drawing.Size(52, 17)
        Me.optPWM.TabIndex = 1
        Me.optPWM.TabStop = True
        Me.optPWM.Text = "PWM"
        Me.optPWM.UseVisualStyleBackColor = True
        '
        'optPFM_PWM
        '
        Me.optPFM_PWM.AutoSize = True
        Me.optPFM_PWM.Checked = True
        Me.optPFM_PWM.Location = New System.Drawing.Point(56, 8)
        Me.optPFM_PWM.Name = "optPFM_PWM"
        Me.optPFM_PWM.Size = New System.Drawing.Size(79, 17)
        Me.optPFM_PWM.TabIndex = 0
        Me.optPFM_PWM.TabStop = True
        Me.optPFM_PWM.Text = "PFM/PWM"
        Me.optPFM_PWM.UseVisualStyleBackColor = True
        '
        'cboDEF_2
        '
        Me.cboDEF_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDEF_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDEF_2.Location = New System.Drawing.Point(149, 233)
        Me.cboDEF_2.Name = "cboDEF_2"
        Me.cboDEF_2.Size = New System.Drawing.Size(96, 23)
        Me.cboDEF_2.TabIndex = 39
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(57, 236)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(85, 16)
        Me.Label29.TabIndex = 38
        Me.Label29.Text = "REG_DEF_2"
        '
        'cboDEF_1_High
        '
        Me.cboDEF_1_High.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDEF_1_High.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDEF_1_High.Location = New System.Drawing.Point(149, 118)
        Me.cboDEF_1_High.Name = "cboDEF_1_High"
        Me.cboDEF_1_High.Size = New System.Drawing.Size(96, 23)
        Me.cboDEF_1_High.TabIndex = 37
        '
        'LabelDef_1_High
        '
        Me.LabelDef_1_High.AutoSize = True
        Me.LabelDef_1_High.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDef_1_High.Location = New System.Drawing.Point(23, 121)
        Me.LabelDef_1_High.Name = "LabelDef_1_High"
        Me.LabelDef_1_High.Size = New System.Drawing.Size(120, 16)
        Me.LabelDef_1_High.TabIndex = 36
        Me.LabelDef_1_High.Text = "REG_DEF_1_High"
        '
        'cboDEF_1_Low
        '
        Me.cboDEF_1_Low.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDEF_1_Low.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDEF_1_Low.Location = New System.Drawing.Point(149, 175)
        Me.cboDEF_1_Low.Name = "cboDEF_1_Low"
        Me.cboDEF_1_Low.Size = New System.Drawing.Size(96, 23)
        Me.cboDEF_1_Low.TabIndex = 35
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(25, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(116, 16)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "REG_DEF_1_Low"
        '
        'cmdWriteAll
        '
        Me.cmdWriteAll.Location = New System.Drawing.Point(258, 289)
        Me.cmdWriteAll.Name = "cmdWriteAll"
        Me.cmdWriteAll.Size = New System.Drawing.Size(310, 31)
        Me.cmdWriteAll.TabIndex = 130
        Me.cmdWriteAll.Text = "WRITE REGISTERS"
        '
        'lblErrorMessage
        '
        Me.lblErrorMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblErrorMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorMessage.ForeColor = System.Drawing.Color.Red
        Me.lblErrorMessage.Location = New System.Drawing.Point(28, 330)
        Me.lblErrorMessage.Name = "lblErrorMessage"
        Me.lblErrorMessage.Size = New System.Drawing.Size(344, 22)
        Me.lblErrorMessage.TabIndex = 140
        Me.lblErrorMessage.Text = "lblErrorMessage"
        Me.lblErrorMessage.Visible = False
        '
        'USBEventTimer
        '
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblReg00)
        Me.Panel1.Controls.Add(Me.reg00)
        Me.Panel1.Controls.Add(Me.cmdWrite00)
        Me.Panel1.Location = New System.Drawing.Point(251, 168)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(337, 38)
        Me.Panel1.TabIndex = 141
        '
        'lblReg00
        '
        Me.lblReg00.BackColor = System.Drawing.SystemColors.Control
        Me.lblReg00.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReg00.Location = New System.Drawing.Point(231, 6)
        Me.lblReg00.Name = "lblReg00"
        Me.lblReg00.Size = New System.Drawing.Size(43, 24)
        Me.lblReg00.TabIndex = 72
        Me.lblReg00.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdWrite00
        '
        Me.cmdWrite00.Location = New System.Drawing.Point(287, 4)
        Me.cmdWrite00.Name = "cmdWrite00"
        Me.cmdWrite00.Size = New System.Drawing.Size(30, 28)
        Me.cmdWrite00.TabIndex = 70
        Me.cmdWrite00.Text = "W"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblReg01)
        Me.Panel2.Controls.Add(Me.reg01)
        Me.Panel2.Controls.Add(Me.cmdWrite01)
        Me.Panel2.Location = New System.Drawing.Point(248, 112)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(337, 38)
        Me.Panel2.TabIndex = 142
        '
        'lblReg01
        '
        Me.lblReg01.BackColor = System.Drawing.SystemColors.Control
        Me.lblReg01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReg01.Location = New System.Drawing.Point(231, 5)
        Me.lblReg01.Name = "lblReg01"
        Me.lblReg01.Size = New System.Drawing.Size(46, 24)
        Me.lblReg01.TabIndex = 72
        Me.lblReg01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdWrite01
        '
        Me.cmdWrite01.Location = New System.Drawing.Point(290, 4)
        Me.cmdWrite01.Name = "cmdWrite01"
        Me.cmdWrite01.Size = New System.Drawing.Size(30, 28)
        Me.cmdWrite01.TabIndex = 70
        Me.cmdWrite01.Text = "W"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblReg02)
        Me.Panel4.Controls.Add(Me.reg02)
        Me.Panel4.Controls.Add(Me.cmdWrite02)
        Me.Panel4.Location = New System.Drawing.Point(248, 227)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(337, 38)
        Me.Panel4.TabIndex = 143
        '
        'lblReg02
        '
        Me.lblReg02.BackColor = System.Drawing.SystemColors.Control
        Me.lblReg02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReg02.Location = New System.Drawing.Point(231, 6)
        Me.lblReg02.Name = "lblReg02"
        Me.lblReg02.Size = New System.Drawing.Size(46, 24)
        Me.lblReg02.TabIndex = 72
        Me.lblReg02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdWrite02
        '
        Me.cmdWrite02.Location = New System.Drawing.Point(290, 4)
        Me.cmdWrite02.Name = "cmdWrite02"
        Me.cmdWrite02.Size = New System.Drawing.Size(30, 28)
        Me.cmdWrite02.TabIndex = 70
        Me.cmdWrite02.Text = "W"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label1.Location = New System.Drawing.Point(260, 265)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "D7"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(441, 265)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 13)
        Me.Label2.TabIndex = 144
        Me.Label2.Text = "D0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(259, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 145
        Me.Label3.Text = "Ack"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 146
        Me.Label4.Text = "Mode/Data Pin"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.optPWM)
        Me.Panel5.Controls.Add(Me.optPFM_PWM)
        Me.Panel5.Location = New System.Drawing.Point(104, 29)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(141, 33)
        Me.Panel5.TabIndex = 147
        '
        'reg02
        '
        Me.reg02.BitClearBackColor = System.Drawing.Color.Teal
        Me.reg02.BitClearForeColor = System.Drawing.Color.White
        Me.reg02.BitReadOnlyClearBackColor = System.Drawing.Color.LightGray
        Me.reg02.BitReadOnlyClearForeColor = System.Drawing.Color.DarkGray
        Me.reg02.BitReadOnlySetBackColor = System.Drawing.Color.Gray
        Me.reg02.BitReadOnlySetForeColor = System.Drawing.Color.DarkGray
        Me.reg02.BitSetBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.reg02.BitSetForeColor = System.Drawing.Color.White
        Me.reg02.DisplayMode = ByteControl.myByte.ModeType.BitWeightMode
        Me.reg02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.reg02.Location = New System.Drawing.Point(10, 4)
        Me.reg02.Name = "reg02"
        Me.reg02.Size = New System.Drawing.Size(210, 28)
        Me.reg02.TabIndex = 71
        '
        'reg01
        '
        Me.reg01.BitClearBackColor = System.Drawing.Color.Teal
        Me.reg01.BitClearForeColor = System.Drawing.Color.White
        Me.reg01.BitReadOnlyClearBackColor = System.Drawing.Color.LightGray
        Me.reg01.BitReadOnlyClearForeColor = System.Drawing.Color.DarkGray
        Me.reg01.BitReadOnlySetBackColor = System.Drawing.Color.Gray
        Me.reg01.BitReadOnlySetForeColor = System.Drawing.Color.DarkGray
        Me.reg01.BitSetBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.reg01.BitSetForeColor = System.Drawing.Color.White
        Me.reg01.DisplayMode = ByteControl.myByte.ModeType.BitWeightMode
        Me.reg01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.reg01.Location = New System.Drawing.Point(10, 3)
        Me.reg01.Name = "reg01"
        Me.reg01.Size = New System.Drawing.Size(210, 28)
        Me.reg01.TabIndex = 71
        '
        'reg00
        '
        Me.reg00.BitClearBackColor = System.Drawing.Color.Teal
        Me.reg00.BitClearForeColor = System.Drawing.Color.White
        Me.reg00.BitReadOnlyClearBackColor = System.Drawing.Color.LightGray
        Me.reg00.BitReadOnlyClearForeColor = System.Drawing.Color.DarkGray
        Me.reg00.BitReadOnlySetBackColor = System.Drawing.Color.Gray
        Me.reg00.BitReadOnlySetForeColor = System.Drawing.Color.DarkGray
        Me.reg00.BitSetBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.reg00.BitSetForeColor = System.Drawing.Color.White
        Me.reg00.DisplayMode = ByteControl.myByte.ModeType.BitWeightMode
        Me.reg00.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.reg00.Location = New System.Drawing.Point(7, 4)
        Me.reg00.Name = "reg00"
        Me.reg00.Size = New System.Drawing.Size(210, 28)
        Me.reg00.TabIndex = 71
        '
        'reg03
        '
        Me.reg03.BitClearBackColor = System.Drawing.Color.Teal
        Me.reg03.BitClearForeColor = System.Drawing.Color.White
        Me.reg03.BitReadOnlyClearBackColor = System.Drawing.Color.LightGray
        Me.reg03.BitReadOnlyClearForeColor = System.Drawing.Color.DarkGray
        Me.reg03.BitReadOnlySetBackColor = System.Drawing.Color.Gray
        Me.reg03.BitReadOnlySetForeColor = System.Drawing.Color.DarkGray
        Me.reg03.BitSetBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.reg03.BitSetForeColor = System.Drawing.Color.White
        Me.reg03.DisplayMode = ByteControl.myByte.ModeType.BitWeightMode
        Me.reg03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.reg03.Location = New System.Drawing.Point(58, 3)
        Me.reg03.Name = "reg03"
        Me.reg03.Size = New System.Drawing.Size(210, 28)
        Me.reg03.TabIndex = 71
        '
        'frmGUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 383)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.cboSpeed)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.optHex)
        Me.Controls.Add(Me.optDecimal)
        Me.Controls.Add(Me.checkBoxAcknowladge)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboDEF_2)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.cboDEF_1_High)
        Me.Controls.Add(Me.LabelDef_1_High)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblErrorMessage)
        Me.Controls.Add(Me.cboDEF_1_Low)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmdWriteAll)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGUI"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TPS624xx "
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabPref.ResumeLayout(False)
        Me.fraGeneral.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.fraRegister.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tabTest.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_LoadMacro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_LoadConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_SaveConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit_Pref As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnal_Test As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSupport_DS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents toolMacro As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolCalc As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolNotes As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblSiliconRevId As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents optHex As System.Windows.Forms.RadioButton
    Friend WithEvents optDecimal As System.Windows.Forms.RadioButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabConfig As System.Windows.Forms.TabPage
    Friend WithEvents tabPref As System.Windows.Forms.TabPage
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents cboDEF_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cboDEF_1_High As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDef_1_High As System.Windows.Forms.Label
    Friend WithEvents checkBoxAcknowladge As System.Windows.Forms.CheckBox
    Friend WithEvents cboDEF_1_Low As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents optPWM As System.Windows.Forms.RadioButton
    Friend WithEvents optPFM_PWM As System.Windows.Forms.RadioButton
    Friend WithEvents fraRegister As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblBitNotSet As System.Windows.Forms.Label
    Friend WithEvents cmdUnSetFore As System.Windows.Forms.Button
    Friend WithEvents cmdUnSetBack As System.Windows.Forms.Button
    Friend WithEvents cmdSetFore As System.Windows.Forms.Button
    Friend WithEvents lblBitSet As System.Windows.Forms.Label
    Friend WithEvents cmdSetBack As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optWeight As System.Windows.Forms.RadioButton
    Friend WithEvents optValue As System.Windows.Forms.RadioButton
    Friend WithEvents listPrefs As System.Windows.Forms.ListBox
    Friend WithEvents cmdDefault As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents tabTest As System.Windows.Forms.TabPage
    Friend WithEvents cmdWriteAll As System.Windows.Forms.Button
    Friend WithEvents lblErrorMessage As System.Windows.Forms.Label
    Friend WithEvents USBEventTimer As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblReg00 As System.Windows.Forms.Label
    Friend WithEvents reg00 As ByteControl.myByte
    Friend WithEvents cmdWrite00 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblReg03 As System.Windows.Forms.Label
    Friend WithEvents reg03 As ByteControl.myByte
    Friend WithEvents cmdWrite03 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblReg01 As System.Windows.Forms.Label
    Friend WithEvents reg01 As ByteControl.myByte
    Friend WithEvents cmdWrite01 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblReg02 As System.Windows.Forms.Label
    Friend WithEvents reg02 As ByteControl.myByte
    Friend WithEvents cmdWrite02 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents fraGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDEF_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdjust2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TPS6242xDatasheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel

End Class
