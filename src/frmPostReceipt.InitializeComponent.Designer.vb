Partial Class frmPostReceipt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPostReceipt))
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSaveandExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveandStay = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCancel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintScreen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrev = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDEVELOPER = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmARSCTLGlobal = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmARSCTLLogon = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblOUObject = New System.Windows.Forms.Label
        Me.qdtepDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblPostToFundsAwaitingDepositInsteadOfCash = New System.Windows.Forms.Label
        Me.qtxtpDesc = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.qtxtpLineNo = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qnbrpDepositNo = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.rdoFinal = New System.Windows.Forms.RadioButton
        Me.rdoPartial = New System.Windows.Forms.RadioButton
        Me.qmnypOUAmount = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qtxtpOUObject = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qmnypAmount = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.lblAuditData = New System.Windows.Forms.Label
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qdtedate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.qmnyRemaining = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblARS010ERCurYear = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.qmnyRecsToDate = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkRevenue = New TELTANORSystem.GUI.Controls.TELTANORCheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.qActAccount = New TELTANORSystem.GUI.Controls.TELTANORAccountClassEditingControl
        Me.ARS010_lbl_Type = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.rdoTypeXR = New System.Windows.Forms.RadioButton
        Me.rdoTypeAccrual = New System.Windows.Forms.RadioButton
        Me.ARS010_lbl_Account = New System.Windows.Forms.Label
        Me.qtxtPO = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qtxtvendor = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qtxtReference = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qtxtRcvObject = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qmnyAmount = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qtxtRecNum = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qtxtDesc = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.stStatus = New System.Windows.Forms.StatusStrip
        Me.tslTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslDate = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsMain = New System.Windows.Forms.ToolStrip
        Me.tsbSaveandExit = New System.Windows.Forms.ToolStripButton
        Me.tsbSaveandStay = New System.Windows.Forms.ToolStripButton
        Me.tsbCancel = New System.Windows.Forms.ToolStripButton
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPrev = New System.Windows.Forms.ToolStripButton
        Me.tsbNext = New System.Windows.Forms.ToolStripButton
        Me.tsStatus = New System.Windows.Forms.StatusStrip
        Me.tslStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.tspStatus = New System.Windows.Forms.ToolStripProgressBar
        Me.tsbOption = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslOption = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslDirtyFlag = New System.Windows.Forms.ToolStripStatusLabel
        Me.cmsStatus = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsStatus_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatus_Clear = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMain.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.stStatus.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.tsStatus.SuspendLayout()
        Me.cmsStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp, Me.mnuDEVELOPER})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(972, 24)
        Me.mnuMain.TabIndex = 1
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuExit.Size = New System.Drawing.Size(117, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.mnuSaveandExit, Me.mnuSaveandStay, Me.mnuCancel, Me.mnuPrintScreen, Me.ToolStripSeparator4, Me.mnuPrev, Me.mnuNext})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(56, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(208, 6)
        '
        'mnuSaveandExit
        '
        Me.mnuSaveandExit.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuSaveandExit.Name = "mnuSaveandExit"
        Me.mnuSaveandExit.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuSaveandExit.Size = New System.Drawing.Size(211, 22)
        Me.mnuSaveandExit.Text = "Save and Close Window "
        '
        'mnuSaveandStay
        '
        Me.mnuSaveandStay.AutoToolTip = True
        Me.mnuSaveandStay.Name = "mnuSaveandStay"
        Me.mnuSaveandStay.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuSaveandStay.Size = New System.Drawing.Size(211, 22)
        Me.mnuSaveandStay.Text = "Save and Stay"
        '
        'mnuCancel
        '
        Me.mnuCancel.Name = "mnuCancel"
        Me.mnuCancel.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuCancel.Size = New System.Drawing.Size(211, 22)
        Me.mnuCancel.Text = "Cancel"
        '
        'mnuPrintScreen
        '
        Me.mnuPrintScreen.Name = "mnuPrintScreen"
        Me.mnuPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuPrintScreen.Size = New System.Drawing.Size(211, 22)
        Me.mnuPrintScreen.Text = "Print Screen"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(208, 6)
        '
        'mnuPrev
        '
        Me.mnuPrev.Name = "mnuPrev"
        Me.mnuPrev.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuPrev.Size = New System.Drawing.Size(211, 22)
        Me.mnuPrev.Text = "Prev Record"
        '
        'mnuNext
        '
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuNext.Size = New System.Drawing.Size(211, 22)
        Me.mnuNext.Text = "Next Record "
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'mnuDEVELOPER
        '
        Me.mnuDEVELOPER.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmARSCTLGlobal, Me.tsmARSCTLLogon})
        Me.mnuDEVELOPER.Name = "mnuDEVELOPER"
        Me.mnuDEVELOPER.Size = New System.Drawing.Size(76, 20)
        Me.mnuDEVELOPER.Text = "DEVELOPER"
        Me.mnuDEVELOPER.Visible = False
        '
        'tsmARSCTLGlobal
        '
        Me.tsmARSCTLGlobal.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.tsmARSCTLGlobal.Name = "tsmARSCTLGlobal"
        Me.tsmARSCTLGlobal.Size = New System.Drawing.Size(263, 22)
        Me.tsmARSCTLGlobal.Text = "ARSCTL Program Option 00"
        '
        'tsmARSCTLLogon
        '
        Me.tsmARSCTLLogon.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.tsmARSCTLLogon.Name = "tsmARSCTLLogon"
        Me.tsmARSCTLLogon.Size = New System.Drawing.Size(263, 22)
        Me.tsmARSCTLLogon.Text = "ARSCTL Program Option Logon"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox4.Controls.Add(Me.GroupBox1)
        Me.GroupBox4.Controls.Add(Me.qdtedate)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.qmnyRemaining)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.lblARS010ERCurYear)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.qmnyRecsToDate)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.chkRevenue)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.qActAccount)
        Me.GroupBox4.Controls.Add(Me.ARS010_lbl_Type)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.rdoTypeXR)
        Me.GroupBox4.Controls.Add(Me.rdoTypeAccrual)
        Me.GroupBox4.Controls.Add(Me.ARS010_lbl_Account)
        Me.GroupBox4.Controls.Add(Me.qtxtPO)
        Me.GroupBox4.Controls.Add(Me.qtxtvendor)
        Me.GroupBox4.Controls.Add(Me.qtxtReference)
        Me.GroupBox4.Controls.Add(Me.qtxtRcvObject)
        Me.GroupBox4.Controls.Add(Me.qmnyAmount)
        Me.GroupBox4.Controls.Add(Me.qtxtRecNum)
        Me.GroupBox4.Controls.Add(Me.qtxtDesc)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 80)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(972, 455)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblOUObject)
        Me.GroupBox1.Controls.Add(Me.qdtepDate)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.lblPostToFundsAwaitingDepositInsteadOfCash)
        Me.GroupBox1.Controls.Add(Me.qtxtpDesc)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.qtxtpLineNo)
        Me.GroupBox1.Controls.Add(Me.qnbrpDepositNo)
        Me.GroupBox1.Controls.Add(Me.rdoFinal)
        Me.GroupBox1.Controls.Add(Me.rdoPartial)
        Me.GroupBox1.Controls.Add(Me.qmnypOUAmount)
        Me.GroupBox1.Controls.Add(Me.qtxtpOUObject)
        Me.GroupBox1.Controls.Add(Me.qmnypAmount)
        Me.GroupBox1.Controls.Add(Me.lblAuditData)
        Me.GroupBox1.Controls.Add(Me.qtbPostToFundsAwaitingDepositInsteadOfCash)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 227)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(954, 222)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Post Receipt"
        '
        'lblOUObject
        '
        Me.lblOUObject.AutoSize = True
        Me.lblOUObject.Location = New System.Drawing.Point(258, 151)
        Me.lblOUObject.Name = "lblOUObject"
        Me.lblOUObject.Size = New System.Drawing.Size(64, 13)
        Me.lblOUObject.TabIndex = 15
        Me.lblOUObject.Text = "lblOUObject"
        Me.lblOUObject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'qdtepDate
        '
        Me.qdtepDate.AssociateLabel = Nothing
        Me.qdtepDate.AssociateLabelAutoSize = False
        Me.qdtepDate.AssociateLabelHighlightOnFocus = False
        Me.qdtepDate.AssociateLabelPadding = 0
        Me.qdtepDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qdtepDate.AssociateLabelText = Nothing
        Me.qdtepDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdtepDate.ChangeBackColorOnFocus = True
        Me.qdtepDate.CustomFormat = "MM/dd/yyyy"
        Me.qdtepDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.BlankValues
        Me.qdtepDate.DateOnScreen = New Date(2007, 4, 4, 0, 0, 0, 0)
        Me.qdtepDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.DateOnly
        Me.qdtepDate.Editable = True
        Me.qdtepDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdtepDate.HasAssociateLabel = False
        Me.qdtepDate.Location = New System.Drawing.Point(335, 85)
        Me.qdtepDate.Name = "qdtepDate"
        Me.qdtepDate.Size = New System.Drawing.Size(107, 20)
        Me.qdtepDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.FullBox
        Me.qdtepDate.TabIndex = 8
        Me.qdtepDate.TabStop = False
        Me.qdtepDate.Value = New Date(2007, 4, 4, 0, 0, 0, 0)
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(234, 89)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 13)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Date:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(234, 120)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 13)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "Description:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPostToFundsAwaitingDepositInsteadOfCash
        '
        Me.lblPostToFundsAwaitingDepositInsteadOfCash.Location = New System.Drawing.Point(234, 176)
        Me.lblPostToFundsAwaitingDepositInsteadOfCash.Name = "lblPostToFundsAwaitingDepositInsteadOfCash"
        Me.lblPostToFundsAwaitingDepositInsteadOfCash.Size = New System.Drawing.Size(95, 13)
        Me.lblPostToFundsAwaitingDepositInsteadOfCash.TabIndex = 18
        Me.lblPostToFundsAwaitingDepositInsteadOfCash.Text = "Debit Account:"
        Me.lblPostToFundsAwaitingDepositInsteadOfCash.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'qtxtpDesc
        '
        Me.qtxtpDesc.AllowNegativeNumbers = False
        Me.qtxtpDesc.AssociateLabel = Nothing
        Me.qtxtpDesc.AssociateLabelAutoSize = True
        Me.qtxtpDesc.AssociateLabelHighlightOnFocus = True
        Me.qtxtpDesc.AssociateLabelPadding = 5
        Me.qtxtpDesc.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtpDesc.AssociateLabelText = "Description:"
        Me.qtxtpDesc.BackColor = System.Drawing.Color.White
        Me.qtxtpDesc.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtpDesc.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtpDesc.ChangeBackColorOnFocus = True
        Me.qtxtpDesc.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.FreeFormat
        Me.qtxtpDesc.Editable = True
        Me.qtxtpDesc.EnforceLowerCase = False
        Me.qtxtpDesc.EnforceNormalCase = False
        Me.qtxtpDesc.EnforceUpperCase = False
        Me.qtxtpDesc.HasAssociateLabel = False
        Me.qtxtpDesc.Location = New System.Drawing.Point(335, 116)
        Me.qtxtpDesc.MaxLength = 30
        Me.qtxtpDesc.MoneyPrecision = 2
        Me.qtxtpDesc.Name = "qtxtpDesc"
        Me.qtxtpDesc.Size = New System.Drawing.Size(236, 20)
        Me.qtxtpDesc.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtpDesc.StripTabsFromClipboardText = True
        Me.qtxtpDesc.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(7, 176)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 13)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Deposit Number:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(7, 149)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Over/Und. Object:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(7, 123)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Over/Und. Amount:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(7, 95)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Amount:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Receipt Type:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(7, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Line No:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'qtxtpLineNo
        '
        Me.qtxtpLineNo.AllowNegativeNumbers = False
        Me.qtxtpLineNo.AssociateLabel = Nothing
        Me.qtxtpLineNo.AssociateLabelAutoSize = False
        Me.qtxtpLineNo.AssociateLabelHighlightOnFocus = False
        Me.qtxtpLineNo.AssociateLabelPadding = 0
        Me.qtxtpLineNo.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtpLineNo.AssociateLabelText = Nothing
        Me.qtxtpLineNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtpLineNo.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtpLineNo.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtpLineNo.ChangeBackColorOnFocus = True
        Me.qtxtpLineNo.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.FreeFormat
        Me.qtxtpLineNo.Editable = False
        Me.qtxtpLineNo.Enabled = False
        Me.qtxtpLineNo.EnforceLowerCase = False
        Me.qtxtpLineNo.EnforceNormalCase = False
        Me.qtxtpLineNo.EnforceUpperCase = False
        Me.qtxtpLineNo.HasAssociateLabel = False
        Me.qtxtpLineNo.Location = New System.Drawing.Point(113, 19)
        Me.qtxtpLineNo.MoneyPrecision = 2
        Me.qtxtpLineNo.Name = "qtxtpLineNo"
        Me.qtxtpLineNo.ReadOnly = True
        Me.qtxtpLineNo.Size = New System.Drawing.Size(37, 20)
        Me.qtxtpLineNo.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtpLineNo.StripTabsFromClipboardText = True
        Me.qtxtpLineNo.TabIndex = 1
        '
        'qnbrpDepositNo
        '
        Me.qnbrpDepositNo.AllowNegativeNumbers = False
        Me.qnbrpDepositNo.AssociateLabel = Nothing
        Me.qnbrpDepositNo.AssociateLabelAutoSize = False
        Me.qnbrpDepositNo.AssociateLabelHighlightOnFocus = False
        Me.qnbrpDepositNo.AssociateLabelPadding = 0
        Me.qnbrpDepositNo.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qnbrpDepositNo.AssociateLabelText = Nothing
        Me.qnbrpDepositNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qnbrpDepositNo.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qnbrpDepositNo.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qnbrpDepositNo.ChangeBackColorOnFocus = True
        Me.qnbrpDepositNo.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.IntegerNumber
        Me.qnbrpDepositNo.Editable = True
        Me.qnbrpDepositNo.EnforceLowerCase = False
        Me.qnbrpDepositNo.EnforceNormalCase = False
        Me.qnbrpDepositNo.EnforceUpperCase = False
        Me.qnbrpDepositNo.HasAssociateLabel = False
        Me.qnbrpDepositNo.Location = New System.Drawing.Point(113, 173)
        Me.qnbrpDepositNo.MaxLength = 6
        Me.qnbrpDepositNo.MoneyPrecision = 2
        Me.qnbrpDepositNo.Name = "qnbrpDepositNo"
        Me.qnbrpDepositNo.Size = New System.Drawing.Size(107, 20)
        Me.qnbrpDepositNo.StripTabsAndNewlinesFromClipboardText = False
        Me.qnbrpDepositNo.StripTabsFromClipboardText = True
        Me.qnbrpDepositNo.TabIndex = 17
        '
        'rdoFinal
        '
        Me.rdoFinal.AutoSize = True
        Me.rdoFinal.Location = New System.Drawing.Point(113, 69)
        Me.rdoFinal.Name = "rdoFinal"
        Me.rdoFinal.Size = New System.Drawing.Size(47, 17)
        Me.rdoFinal.TabIndex = 4
        Me.rdoFinal.Text = "Final"
        Me.rdoFinal.UseVisualStyleBackColor = True
        '
        'rdoPartial
        '
        Me.rdoPartial.AutoSize = True
        Me.rdoPartial.Checked = True
        Me.rdoPartial.Location = New System.Drawing.Point(113, 45)
        Me.rdoPartial.Name = "rdoPartial"
        Me.rdoPartial.Size = New System.Drawing.Size(54, 17)
        Me.rdoPartial.TabIndex = 3
        Me.rdoPartial.TabStop = True
        Me.rdoPartial.Text = "Partial"
        Me.rdoPartial.UseVisualStyleBackColor = True
        '
        'qmnypOUAmount
        '
        Me.qmnypOUAmount.AllowNegativeNumbers = False
        Me.qmnypOUAmount.AssociateLabel = Nothing
        Me.qmnypOUAmount.AssociateLabelAutoSize = False
        Me.qmnypOUAmount.AssociateLabelHighlightOnFocus = False
        Me.qmnypOUAmount.AssociateLabelPadding = 0
        Me.qmnypOUAmount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qmnypOUAmount.AssociateLabelText = Nothing
        Me.qmnypOUAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmnypOUAmount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmnypOUAmount.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmnypOUAmount.ChangeBackColorOnFocus = True
        Me.qmnypOUAmount.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qmnypOUAmount.Editable = False
        Me.qmnypOUAmount.Enabled = False
        Me.qmnypOUAmount.EnforceLowerCase = False
        Me.qmnypOUAmount.EnforceNormalCase = False
        Me.qmnypOUAmount.EnforceUpperCase = False
        Me.qmnypOUAmount.HasAssociateLabel = False
        Me.qmnypOUAmount.Location = New System.Drawing.Point(113, 120)
        Me.qmnypOUAmount.MoneyPrecision = 2
        Me.qmnypOUAmount.Name = "qmnypOUAmount"
        Me.qmnypOUAmount.ReadOnly = True
        Me.qmnypOUAmount.Size = New System.Drawing.Size(107, 20)
        Me.qmnypOUAmount.StripTabsAndNewlinesFromClipboardText = False
        Me.qmnypOUAmount.StripTabsFromClipboardText = True
        Me.qmnypOUAmount.TabIndex = 10
        Me.qmnypOUAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtpOUObject
        '
        Me.qtxtpOUObject.AllowNegativeNumbers = False
        Me.qtxtpOUObject.AssociateLabel = Nothing
        Me.qtxtpOUObject.AssociateLabelAutoSize = False
        Me.qtxtpOUObject.AssociateLabelHighlightOnFocus = False
        Me.qtxtpOUObject.AssociateLabelPadding = 0
        Me.qtxtpOUObject.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtpOUObject.AssociateLabelText = Nothing
        Me.qtxtpOUObject.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtpOUObject.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtpOUObject.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtpOUObject.ChangeBackColorOnFocus = True
        Me.qtxtpOUObject.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.FreeFormat
        Me.qtxtpOUObject.Editable = True
        Me.qtxtpOUObject.EnforceLowerCase = False
        Me.qtxtpOUObject.EnforceNormalCase = False
        Me.qtxtpOUObject.EnforceUpperCase = False
        Me.qtxtpOUObject.HasAssociateLabel = False
        Me.qtxtpOUObject.Location = New System.Drawing.Point(113, 146)
        Me.qtxtpOUObject.MoneyPrecision = 2
        Me.qtxtpOUObject.Name = "qtxtpOUObject"
        Me.qtxtpOUObject.Size = New System.Drawing.Size(107, 20)
        Me.qtxtpOUObject.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtpOUObject.StripTabsFromClipboardText = True
        Me.qtxtpOUObject.TabIndex = 14
        '
        'qmnypAmount
        '
        Me.qmnypAmount.AllowNegativeNumbers = True
        Me.qmnypAmount.AssociateLabel = Nothing
        Me.qmnypAmount.AssociateLabelAutoSize = False
        Me.qmnypAmount.AssociateLabelHighlightOnFocus = False
        Me.qmnypAmount.AssociateLabelPadding = 0
        Me.qmnypAmount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qmnypAmount.AssociateLabelText = Nothing
        Me.qmnypAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmnypAmount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmnypAmount.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmnypAmount.ChangeBackColorOnFocus = True
        Me.qmnypAmount.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qmnypAmount.Editable = True
        Me.qmnypAmount.EnforceLowerCase = False
        Me.qmnypAmount.EnforceNormalCase = False
        Me.qmnypAmount.EnforceUpperCase = False
        Me.qmnypAmount.HasAssociateLabel = False
        Me.qmnypAmount.Location = New System.Drawing.Point(113, 92)
        Me.qmnypAmount.MaxLength = 14
        Me.qmnypAmount.MoneyPrecision = 2
        Me.qmnypAmount.Name = "qmnypAmount"
        Me.qmnypAmount.Size = New System.Drawing.Size(107, 20)
        Me.qmnypAmount.StripTabsAndNewlinesFromClipboardText = False
        Me.qmnypAmount.StripTabsFromClipboardText = True
        Me.qmnypAmount.TabIndex = 6
        Me.qmnypAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAuditData
        '
        Me.lblAuditData.AutoSize = True
        Me.lblAuditData.Location = New System.Drawing.Point(111, 201)
        Me.lblAuditData.Name = "lblAuditData"
        Me.lblAuditData.Size = New System.Drawing.Size(39, 13)
        Me.lblAuditData.TabIndex = 20
        Me.lblAuditData.Text = "Label1"
        '
        'qtbPostToFundsAwaitingDepositInsteadOfCash
        '
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.AllowNegativeNumbers = False
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.AssociateLabel = Nothing
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.AssociateLabelAutoSize = True
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.AssociateLabelHighlightOnFocus = True
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.AssociateLabelPadding = 5
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.AssociateLabelText = "PO:"
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.ChangeBackColorOnFocus = True
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.FreeFormat
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.Editable = False
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.Enabled = False
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.EnforceLowerCase = False
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.EnforceNormalCase = False
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.EnforceUpperCase = False
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.HasAssociateLabel = False
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.Location = New System.Drawing.Point(335, 173)
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.MaxLength = 8
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.MoneyPrecision = 2
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.Name = "qtbPostToFundsAwaitingDepositInsteadOfCash"
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.ReadOnly = True
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.Size = New System.Drawing.Size(70, 20)
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.StripTabsFromClipboardText = True
        Me.qtbPostToFundsAwaitingDepositInsteadOfCash.TabIndex = 19
        '
        'qdtedate
        '
        Me.qdtedate.AssociateLabel = Nothing
        Me.qdtedate.AssociateLabelAutoSize = False
        Me.qdtedate.AssociateLabelHighlightOnFocus = False
        Me.qdtedate.AssociateLabelPadding = 0
        Me.qdtedate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qdtedate.AssociateLabelText = Nothing
        Me.qdtedate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdtedate.ChangeBackColorOnFocus = True
        Me.qdtedate.CustomFormat = "MM/dd/yyyy"
        Me.qdtedate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.BlankValues
        Me.qdtedate.DateOnScreen = New Date(2007, 4, 4, 0, 0, 0, 0)
        Me.qdtedate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.DateOnly
        Me.qdtedate.Editable = False
        Me.qdtedate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdtedate.HasAssociateLabel = False
        Me.qdtedate.Location = New System.Drawing.Point(579, 48)
        Me.qdtedate.Name = "qdtedate"
        Me.qdtedate.Size = New System.Drawing.Size(107, 20)
        Me.qdtedate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.FullBox
        Me.qdtedate.TabIndex = 5
        Me.qdtedate.TabStop = False
        Me.qdtedate.Value = New Date(2007, 4, 4, 0, 0, 0, 0)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(469, 207)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Remaining:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(481, 129)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "PO Number:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'qmnyRemaining
        '
        Me.qmnyRemaining.AllowNegativeNumbers = False
        Me.qmnyRemaining.AssociateLabel = Nothing
        Me.qmnyRemaining.AssociateLabelAutoSize = True
        Me.qmnyRemaining.AssociateLabelHighlightOnFocus = True
        Me.qmnyRemaining.AssociateLabelPadding = 5
        Me.qmnyRemaining.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qmnyRemaining.AssociateLabelText = "Total:"
        Me.qmnyRemaining.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmnyRemaining.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmnyRemaining.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmnyRemaining.ChangeBackColorOnFocus = True
        Me.qmnyRemaining.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qmnyRemaining.Editable = False
        Me.qmnyRemaining.Enabled = False
        Me.qmnyRemaining.EnforceLowerCase = False
        Me.qmnyRemaining.EnforceNormalCase = False
        Me.qmnyRemaining.EnforceUpperCase = False
        Me.qmnyRemaining.HasAssociateLabel = False
        Me.qmnyRemaining.Location = New System.Drawing.Point(579, 204)
        Me.qmnyRemaining.MoneyPrecision = 2
        Me.qmnyRemaining.Name = "qmnyRemaining"
        Me.qmnyRemaining.ReadOnly = True
        Me.qmnyRemaining.Size = New System.Drawing.Size(107, 20)
        Me.qmnyRemaining.StripTabsAndNewlinesFromClipboardText = False
        Me.qmnyRemaining.StripTabsFromClipboardText = True
        Me.qmnyRemaining.TabIndex = 25
        Me.qmnyRemaining.TabStop = False
        Me.qmnyRemaining.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(469, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Vendor:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblARS010ERCurYear
        '
        Me.lblARS010ERCurYear.Location = New System.Drawing.Point(469, 181)
        Me.lblARS010ERCurYear.Name = "lblARS010ERCurYear"
        Me.lblARS010ERCurYear.Size = New System.Drawing.Size(104, 13)
        Me.lblARS010ERCurYear.TabIndex = 22
        Me.lblARS010ERCurYear.Text = "Receipts to date:"
        Me.lblARS010ERCurYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(15, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Reference:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'qmnyRecsToDate
        '
        Me.qmnyRecsToDate.AllowNegativeNumbers = False
        Me.qmnyRecsToDate.AssociateLabel = Nothing
        Me.qmnyRecsToDate.AssociateLabelAutoSize = True
        Me.qmnyRecsToDate.AssociateLabelHighlightOnFocus = True
        Me.qmnyRecsToDate.AssociateLabelPadding = 5
        Me.qmnyRecsToDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qmnyRecsToDate.AssociateLabelText = "Established Receivables (Cur FY):"
        Me.qmnyRecsToDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmnyRecsToDate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmnyRecsToDate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmnyRecsToDate.ChangeBackColorOnFocus = True
        Me.qmnyRecsToDate.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qmnyRecsToDate.Editable = False
        Me.qmnyRecsToDate.Enabled = False
        Me.qmnyRecsToDate.EnforceLowerCase = False
        Me.qmnyRecsToDate.EnforceNormalCase = False
        Me.qmnyRecsToDate.EnforceUpperCase = False
        Me.qmnyRecsToDate.HasAssociateLabel = False
        Me.qmnyRecsToDate.Location = New System.Drawing.Point(579, 178)
        Me.qmnyRecsToDate.MoneyPrecision = 2
        Me.qmnyRecsToDate.Name = "qmnyRecsToDate"
        Me.qmnyRecsToDate.ReadOnly = True
        Me.qmnyRecsToDate.Size = New System.Drawing.Size(107, 20)
        Me.qmnyRecsToDate.StripTabsAndNewlinesFromClipboardText = False
        Me.qmnyRecsToDate.StripTabsFromClipboardText = True
        Me.qmnyRecsToDate.TabIndex = 23
        Me.qmnyRecsToDate.TabStop = False
        Me.qmnyRecsToDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Receivable Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(481, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Amount:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkRevenue
        '
        Me.chkRevenue.AutoSize = True
        Me.chkRevenue.Editable = True
        Me.chkRevenue.Enabled = False
        Me.chkRevenue.Location = New System.Drawing.Point(254, 43)
        Me.chkRevenue.Name = "chkRevenue"
        Me.chkRevenue.Size = New System.Drawing.Size(88, 17)
        Me.chkRevenue.TabIndex = 3
        Me.chkRevenue.Text = "Via Revenue"
        Me.chkRevenue.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(15, 181)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Rcv Object:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'qActAccount
        '
        Me.qActAccount.AccessibleDescription = "l"
        Me.qActAccount.AcctTitle = "Set Fields"
        Me.qActAccount.AllowDropList = True
        Me.qActAccount.AllowLookUp = True
        Me.qActAccount.AllowPseudo = True
        Me.qActAccount.AllowQuestionMark = True
        Me.qActAccount.AllowQuestionMarksHistory = False
        Me.qActAccount.AssociateLabelAutoSize = False
        Me.qActAccount.AssociateLabelHighlightOnFocus = True
        Me.qActAccount.AssociateLabelPadding = 5
        Me.qActAccount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.qActAccount.AssociateLabelText = "Set Fields"
        Me.qActAccount.BackColor = System.Drawing.Color.LemonChiffon
        Me.qActAccount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qActAccount.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qActAccount.ChangeBackColorOnFocus = True
        Me.qActAccount.ClipText = ""
        Me.qActAccount.DataName = "Account"
        Me.qActAccount.Editable = False
        Me.qActAccount.EditingControlDataGridView = Nothing
        Me.qActAccount.EditingControlFormattedValue = ""
        Me.qActAccount.EditingControlRowIndex = 0
        Me.qActAccount.EditingControlValueChanged = True
        Me.qActAccount.Enabled = False
        Me.qActAccount.FldCount = 0
        Me.qActAccount.FldPresetAllFields = ""
        Me.qActAccount.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qActAccount.FormattedText = ""
        Me.qActAccount.FormattingEnabled = True
        Me.qActAccount.GrowOnGotFocus = False
        Me.qActAccount.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Automatic
        Me.qActAccount.HasAssociateLabel = True
        Me.qActAccount.HeaderToolTip = "([Shift]+F1 for Help)"
        Me.qActAccount.IsMasterFile = False
        Me.qActAccount.Location = New System.Drawing.Point(139, 143)
        Me.qActAccount.Name = "qActAccount"
        Me.qActAccount.PromptChar = Global.Microsoft.VisualBasic.ChrW(95)
        Me.qActAccount.PseudoMode = False
        Me.qActAccount.SelLength = 0
        Me.qActAccount.SelStart = 0
        Me.qActAccount.Size = New System.Drawing.Size(338, 22)
        Me.qActAccount.TabIndex = 15
        '
        'ARS010_lbl_Type
        '
        Me.ARS010_lbl_Type.AutoSize = True
        Me.ARS010_lbl_Type.Location = New System.Drawing.Point(28, 21)
        Me.ARS010_lbl_Type.Name = "ARS010_lbl_Type"
        Me.ARS010_lbl_Type.Size = New System.Drawing.Size(91, 13)
        Me.ARS010_lbl_Type.TabIndex = 0
        Me.ARS010_lbl_Type.Text = "Receivable Type:"
        Me.ARS010_lbl_Type.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(469, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(469, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Description:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoTypeXR
        '
        Me.rdoTypeXR.AutoSize = True
        Me.rdoTypeXR.Enabled = False
        Me.rdoTypeXR.Location = New System.Drawing.Point(125, 42)
        Me.rdoTypeXR.Name = "rdoTypeXR"
        Me.rdoTypeXR.Size = New System.Drawing.Size(108, 17)
        Me.rdoTypeXR.TabIndex = 2
        Me.rdoTypeXR.Text = "Current Year (XR)"
        Me.rdoTypeXR.UseVisualStyleBackColor = True
        '
        'rdoTypeAccrual
        '
        Me.rdoTypeAccrual.AutoSize = True
        Me.rdoTypeAccrual.Checked = True
        Me.rdoTypeAccrual.Enabled = False
        Me.rdoTypeAccrual.Location = New System.Drawing.Point(125, 19)
        Me.rdoTypeAccrual.Name = "rdoTypeAccrual"
        Me.rdoTypeAccrual.Size = New System.Drawing.Size(64, 17)
        Me.rdoTypeAccrual.TabIndex = 1
        Me.rdoTypeAccrual.TabStop = True
        Me.rdoTypeAccrual.Text = "Accrual "
        Me.rdoTypeAccrual.UseVisualStyleBackColor = True
        '
        'ARS010_lbl_Account
        '
        Me.ARS010_lbl_Account.Location = New System.Drawing.Point(15, 146)
        Me.ARS010_lbl_Account.Name = "ARS010_lbl_Account"
        Me.ARS010_lbl_Account.Size = New System.Drawing.Size(104, 13)
        Me.ARS010_lbl_Account.TabIndex = 14
        Me.ARS010_lbl_Account.Text = "Account:"
        Me.ARS010_lbl_Account.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'qtxtPO
        '
        Me.qtxtPO.AllowNegativeNumbers = False
        Me.qtxtPO.AssociateLabel = Nothing
        Me.qtxtPO.AssociateLabelAutoSize = True
        Me.qtxtPO.AssociateLabelHighlightOnFocus = True
        Me.qtxtPO.AssociateLabelPadding = 5
        Me.qtxtPO.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtPO.AssociateLabelText = "PO:"
        Me.qtxtPO.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPO.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPO.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPO.ChangeBackColorOnFocus = True
        Me.qtxtPO.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.FreeFormat
        Me.qtxtPO.Editable = False
        Me.qtxtPO.Enabled = False
        Me.qtxtPO.EnforceLowerCase = False
        Me.qtxtPO.EnforceNormalCase = False
        Me.qtxtPO.EnforceUpperCase = False
        Me.qtxtPO.HasAssociateLabel = False
        Me.qtxtPO.Location = New System.Drawing.Point(579, 126)
        Me.qtxtPO.MaxLength = 8
        Me.qtxtPO.MoneyPrecision = 2
        Me.qtxtPO.Name = "qtxtPO"
        Me.qtxtPO.ReadOnly = True
        Me.qtxtPO.Size = New System.Drawing.Size(107, 20)
        Me.qtxtPO.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPO.StripTabsFromClipboardText = True
        Me.qtxtPO.TabIndex = 17
        '
        'qtxtvendor
        '
        Me.qtxtvendor.AllowNegativeNumbers = False
        Me.qtxtvendor.AssociateLabel = Nothing
        Me.qtxtvendor.AssociateLabelAutoSize = True
        Me.qtxtvendor.AssociateLabelHighlightOnFocus = True
        Me.qtxtvendor.AssociateLabelPadding = 5
        Me.qtxtvendor.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtvendor.AssociateLabelText = "Vendor:"
        Me.qtxtvendor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtvendor.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtvendor.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtvendor.ChangeBackColorOnFocus = True
        Me.qtxtvendor.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.FreeFormat
        Me.qtxtvendor.Editable = False
        Me.qtxtvendor.Enabled = False
        Me.qtxtvendor.EnforceLowerCase = False
        Me.qtxtvendor.EnforceNormalCase = False
        Me.qtxtvendor.EnforceUpperCase = False
        Me.qtxtvendor.HasAssociateLabel = False
        Me.qtxtvendor.Location = New System.Drawing.Point(579, 100)
        Me.qtxtvendor.MaxLength = 6
        Me.qtxtvendor.MoneyPrecision = 2
        Me.qtxtvendor.Name = "qtxtvendor"
        Me.qtxtvendor.ReadOnly = True
        Me.qtxtvendor.Size = New System.Drawing.Size(107, 20)
        Me.qtxtvendor.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtvendor.StripTabsFromClipboardText = True
        Me.qtxtvendor.TabIndex = 13
        '
        'qtxtReference
        '
        Me.qtxtReference.AllowNegativeNumbers = False
        Me.qtxtReference.AssociateLabel = Nothing
        Me.qtxtReference.AssociateLabelAutoSize = True
        Me.qtxtReference.AssociateLabelHighlightOnFocus = True
        Me.qtxtReference.AssociateLabelPadding = 5
        Me.qtxtReference.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtReference.AssociateLabelText = "Reference:"
        Me.qtxtReference.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtReference.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtReference.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtReference.ChangeBackColorOnFocus = True
        Me.qtxtReference.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.FreeFormat
        Me.qtxtReference.Editable = False
        Me.qtxtReference.Enabled = False
        Me.qtxtReference.EnforceLowerCase = False
        Me.qtxtReference.EnforceNormalCase = False
        Me.qtxtReference.EnforceUpperCase = False
        Me.qtxtReference.HasAssociateLabel = False
        Me.qtxtReference.Location = New System.Drawing.Point(125, 100)
        Me.qtxtReference.MaxLength = 6
        Me.qtxtReference.MoneyPrecision = 2
        Me.qtxtReference.Name = "qtxtReference"
        Me.qtxtReference.ReadOnly = True
        Me.qtxtReference.Size = New System.Drawing.Size(107, 20)
        Me.qtxtReference.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtReference.StripTabsFromClipboardText = True
        Me.qtxtReference.TabIndex = 11
        '
        'qtxtRcvObject
        '
        Me.qtxtRcvObject.AllowNegativeNumbers = False
        Me.qtxtRcvObject.AssociateLabel = Nothing
        Me.qtxtRcvObject.AssociateLabelAutoSize = True
        Me.qtxtRcvObject.AssociateLabelHighlightOnFocus = True
        Me.qtxtRcvObject.AssociateLabelPadding = 5
        Me.qtxtRcvObject.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtRcvObject.AssociateLabelText = "Rcv Object:"
        Me.qtxtRcvObject.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtRcvObject.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtRcvObject.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtRcvObject.ChangeBackColorOnFocus = True
        Me.qtxtRcvObject.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.FreeFormat
        Me.qtxtRcvObject.Editable = False
        Me.qtxtRcvObject.Enabled = False
        Me.qtxtRcvObject.EnforceLowerCase = False
        Me.qtxtRcvObject.EnforceNormalCase = False
        Me.qtxtRcvObject.EnforceUpperCase = False
        Me.qtxtRcvObject.HasAssociateLabel = False
        Me.qtxtRcvObject.Location = New System.Drawing.Point(125, 178)
        Me.qtxtRcvObject.MaxLength = 8
        Me.qtxtRcvObject.MoneyPrecision = 2
        Me.qtxtRcvObject.Name = "qtxtRcvObject"
        Me.qtxtRcvObject.ReadOnly = True
        Me.qtxtRcvObject.Size = New System.Drawing.Size(107, 20)
        Me.qtxtRcvObject.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtRcvObject.StripTabsFromClipboardText = True
        Me.qtxtRcvObject.TabIndex = 19
        '
        'qmnyAmount
        '
        Me.qmnyAmount.AllowNegativeNumbers = False
        Me.qmnyAmount.AssociateLabel = Nothing
        Me.qmnyAmount.AssociateLabelAutoSize = False
        Me.qmnyAmount.AssociateLabelHighlightOnFocus = True
        Me.qmnyAmount.AssociateLabelPadding = 5
        Me.qmnyAmount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qmnyAmount.AssociateLabelText = "Amount:"
        Me.qmnyAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmnyAmount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmnyAmount.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmnyAmount.ChangeBackColorOnFocus = True
        Me.qmnyAmount.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qmnyAmount.Editable = False
        Me.qmnyAmount.Enabled = False
        Me.qmnyAmount.EnforceLowerCase = False
        Me.qmnyAmount.EnforceNormalCase = False
        Me.qmnyAmount.EnforceUpperCase = False
        Me.qmnyAmount.HasAssociateLabel = False
        Me.qmnyAmount.Location = New System.Drawing.Point(579, 152)
        Me.qmnyAmount.MaxLength = 12
        Me.qmnyAmount.MoneyPrecision = 2
        Me.qmnyAmount.Name = "qmnyAmount"
        Me.qmnyAmount.ReadOnly = True
        Me.qmnyAmount.Size = New System.Drawing.Size(107, 20)
        Me.qmnyAmount.StripTabsAndNewlinesFromClipboardText = False
        Me.qmnyAmount.StripTabsFromClipboardText = True
        Me.qmnyAmount.TabIndex = 21
        Me.qmnyAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtRecNum
        '
        Me.qtxtRecNum.AcceptsReturn = True
        Me.qtxtRecNum.AllowNegativeNumbers = False
        Me.qtxtRecNum.AssociateLabel = Nothing
        Me.qtxtRecNum.AssociateLabelAutoSize = True
        Me.qtxtRecNum.AssociateLabelHighlightOnFocus = True
        Me.qtxtRecNum.AssociateLabelPadding = 5
        Me.qtxtRecNum.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtRecNum.AssociateLabelText = "Receivable Number:"
        Me.qtxtRecNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtRecNum.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtRecNum.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtRecNum.ChangeBackColorOnFocus = True
        Me.qtxtRecNum.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.FreeFormat
        Me.qtxtRecNum.Editable = False
        Me.qtxtRecNum.Enabled = False
        Me.qtxtRecNum.EnforceLowerCase = False
        Me.qtxtRecNum.EnforceNormalCase = False
        Me.qtxtRecNum.EnforceUpperCase = False
        Me.qtxtRecNum.HasAssociateLabel = False
        Me.qtxtRecNum.Location = New System.Drawing.Point(125, 74)
        Me.qtxtRecNum.MaxLength = 6
        Me.qtxtRecNum.MoneyPrecision = 2
        Me.qtxtRecNum.Name = "qtxtRecNum"
        Me.qtxtRecNum.ReadOnly = True
        Me.qtxtRecNum.Size = New System.Drawing.Size(107, 20)
        Me.qtxtRecNum.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtRecNum.StripTabsFromClipboardText = True
        Me.qtxtRecNum.TabIndex = 7
        '
        'qtxtDesc
        '
        Me.qtxtDesc.AllowNegativeNumbers = False
        Me.qtxtDesc.AssociateLabel = Nothing
        Me.qtxtDesc.AssociateLabelAutoSize = True
        Me.qtxtDesc.AssociateLabelHighlightOnFocus = True
        Me.qtxtDesc.AssociateLabelPadding = 5
        Me.qtxtDesc.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtDesc.AssociateLabelText = "Description:"
        Me.qtxtDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtDesc.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtDesc.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtDesc.ChangeBackColorOnFocus = True
        Me.qtxtDesc.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.FreeFormat
        Me.qtxtDesc.Editable = False
        Me.qtxtDesc.Enabled = False
        Me.qtxtDesc.EnforceLowerCase = False
        Me.qtxtDesc.EnforceNormalCase = False
        Me.qtxtDesc.EnforceUpperCase = False
        Me.qtxtDesc.HasAssociateLabel = False
        Me.qtxtDesc.Location = New System.Drawing.Point(579, 74)
        Me.qtxtDesc.MaxLength = 30
        Me.qtxtDesc.MoneyPrecision = 2
        Me.qtxtDesc.Name = "qtxtDesc"
        Me.qtxtDesc.ReadOnly = True
        Me.qtxtDesc.Size = New System.Drawing.Size(236, 20)
        Me.qtxtDesc.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtDesc.StripTabsFromClipboardText = True
        Me.qtxtDesc.TabIndex = 9
        '
        'stStatus
        '
        Me.stStatus.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.stStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslTime, Me.tslDate, Me.tslInfo})
        Me.stStatus.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.stStatus.Location = New System.Drawing.Point(0, 551)
        Me.stStatus.Name = "stStatus"
        Me.stStatus.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.stStatus.ShowItemToolTips = True
        Me.stStatus.Size = New System.Drawing.Size(972, 22)
        Me.stStatus.SizingGrip = False
        Me.stStatus.TabIndex = 3
        Me.stStatus.Text = "StatusStrip1"
        '
        'tslTime
        '
        Me.tslTime.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tslTime.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tslTime.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslTime.Name = "tslTime"
        Me.tslTime.Size = New System.Drawing.Size(136, 17)
        Me.tslTime.Text = "ToolStripStatusLabel1"
        '
        'tslDate
        '
        Me.tslDate.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tslDate.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tslDate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslDate.Name = "tslDate"
        Me.tslDate.Size = New System.Drawing.Size(136, 17)
        Me.tslDate.Text = "ToolStripStatusLabel1"
        '
        'tslInfo
        '
        Me.tslInfo.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tslInfo.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tslInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslInfo.Name = "tslInfo"
        Me.tslInfo.Size = New System.Drawing.Size(136, 17)
        Me.tslInfo.Text = "ToolStripStatusLabel2"
        '
        'tsMain
        '
        Me.tsMain.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandExit, Me.tsbSaveandStay, Me.tsbCancel, Me.tsbPrintScreen, Me.ToolStripSeparator2, Me.tsbPrev, Me.tsbNext})
        Me.tsMain.Location = New System.Drawing.Point(0, 24)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(972, 31)
        Me.tsMain.TabIndex = 2
        Me.tsMain.Text = "ToolStrip1"
        '
        'tsbSaveandExit
        '
        Me.tsbSaveandExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandExit.Name = "tsbSaveandExit"
        Me.tsbSaveandExit.Size = New System.Drawing.Size(23, 28)
        Me.tsbSaveandExit.Text = "SaveandExit"
        Me.tsbSaveandExit.ToolTipText = "Save and Close [F2]"
        '
        'tsbSaveandStay
        '
        Me.tsbSaveandStay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandStay.Image = CType(resources.GetObject("tsbSaveandStay.Image"), System.Drawing.Image)
        Me.tsbSaveandStay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandStay.Name = "tsbSaveandStay"
        Me.tsbSaveandStay.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandStay.Text = "SaveandStay"
        Me.tsbSaveandStay.ToolTipText = "Save and Stay [F9]"
        '
        'tsbCancel
        '
        Me.tsbCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCancel.Image = CType(resources.GetObject("tsbCancel.Image"), System.Drawing.Image)
        Me.tsbCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancel.Name = "tsbCancel"
        Me.tsbCancel.Size = New System.Drawing.Size(28, 28)
        Me.tsbCancel.Text = "Cancel"
        Me.tsbCancel.ToolTipText = "Cancel [F12]"
        '
        'tsbPrintScreen
        '
        Me.tsbPrintScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintScreen.Image = CType(resources.GetObject("tsbPrintScreen.Image"), System.Drawing.Image)
        Me.tsbPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintScreen.Name = "tsbPrintScreen"
        Me.tsbPrintScreen.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrintScreen.Text = "PrintScreen"
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'tsbPrev
        '
        Me.tsbPrev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrev.Image = CType(resources.GetObject("tsbPrev.Image"), System.Drawing.Image)
        Me.tsbPrev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrev.Name = "tsbPrev"
        Me.tsbPrev.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrev.Text = "Prev"
        Me.tsbPrev.ToolTipText = "Prev Record [F5]"
        '
        'tsbNext
        '
        Me.tsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNext.Image = CType(resources.GetObject("tsbNext.Image"), System.Drawing.Image)
        Me.tsbNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNext.Name = "tsbNext"
        Me.tsbNext.Size = New System.Drawing.Size(28, 28)
        Me.tsbNext.Text = "Next"
        Me.tsbNext.ToolTipText = "Next Record [F6]"
        '
        'tsStatus
        '
        Me.tsStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.tsStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatus, Me.tspStatus, Me.tsbOption, Me.tslOption, Me.tslDirtyFlag})
        Me.tsStatus.Location = New System.Drawing.Point(0, 55)
        Me.tsStatus.Name = "tsStatus"
        Me.tsStatus.Size = New System.Drawing.Size(972, 26)
        Me.tsStatus.TabIndex = 4
        Me.tsStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(941, 21)
        Me.tslStatus.Spring = True
        Me.tslStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tspStatus
        '
        Me.tspStatus.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.tspStatus.Name = "tspStatus"
        Me.tspStatus.Size = New System.Drawing.Size(100, 20)
        Me.tspStatus.Visible = False
        '
        'tsbOption
        '
        Me.tsbOption.Name = "tsbOption"
        Me.tsbOption.Size = New System.Drawing.Size(0, 21)
        '
        'tslOption
        '
        Me.tslOption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslOption.Name = "tslOption"
        Me.tslOption.Size = New System.Drawing.Size(0, 21)
        '
        'tslDirtyFlag
        '
        Me.tslDirtyFlag.AutoSize = False
        Me.tslDirtyFlag.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tslDirtyFlag.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.tslDirtyFlag.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.tslDirtyFlag.Name = "tslDirtyFlag"
        Me.tslDirtyFlag.Size = New System.Drawing.Size(16, 21)
        Me.tslDirtyFlag.Text = "*"
        Me.tslDirtyFlag.ToolTipText = "an asterisk (*) indicates that a change has been made to the data displayed on th" & _
            "is form"
        '
        'cmsStatus
        '
        Me.cmsStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsStatus_Copy, Me.cmsStatus_Clear})
        Me.cmsStatus.Name = "cmsStatus"
        Me.cmsStatus.Size = New System.Drawing.Size(100, 48)
        '
        'cmsStatus_Copy
        '
        Me.cmsStatus_Copy.Name = "cmsStatus_Copy"
        Me.cmsStatus_Copy.Size = New System.Drawing.Size(99, 22)
        Me.cmsStatus_Copy.Text = "Copy"
        '
        'cmsStatus_Clear
        '
        Me.cmsStatus_Clear.Name = "cmsStatus_Clear"
        Me.cmsStatus_Clear.Size = New System.Drawing.Size(99, 22)
        Me.cmsStatus_Clear.Text = "Clear"
        '
        'frmPostReceipt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(972, 573)
        Me.Controls.Add(Me.tsStatus)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.stStatus)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.mnuMain)
        Me.Name = "frmPostReceipt"
        Me.Text = "GLARLite - Post Receipt"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.stStatus.ResumeLayout(False)
        Me.stStatus.PerformLayout()
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.tsStatus.ResumeLayout(False)
        Me.tsStatus.PerformLayout()
        Me.cmsStatus.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
