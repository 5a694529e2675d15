Imports TELTANORSystem.GUI.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArSetup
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArSetup))
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.tsbSaveandExit = New System.Windows.Forms.ToolStripButton()
        Me.tsbSaveandStay = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancel = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrev = New System.Windows.Forms.ToolStripButton()
        Me.tsbNext = New System.Windows.Forms.ToolStripButton()
        Me.tsStatus = New System.Windows.Forms.StatusStrip()
        Me.tslStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslAccountLookupActive = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tspStatus = New System.Windows.Forms.ToolStripProgressBar()
        Me.tsbOption = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslOption = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.qdtedate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.lblRcvObject = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.qActAccount = New TELTANORSystem.GUI.Controls.TELTANORAccountClassEditingControl()
        Me.chkRevenue = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.lblAuditData = New System.Windows.Forms.Label()
        Me.ARS010_lbl_Type = New System.Windows.Forms.Label()
        Me.rdoTypeXR = New System.Windows.Forms.RadioButton()
        Me.qtxtPO = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtvendor = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.rdoTypeAccrual = New System.Windows.Forms.RadioButton()
        Me.ARS010_lbl_Account = New System.Windows.Forms.Label()
        Me.qtxtRecNum = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtDesc = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtRcvObject = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtReference = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qmnyAmount = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.tmrStatus = New System.Windows.Forms.Timer(Me.components)
        Me.imgToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.dsDistrict = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSaveandExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveandStay = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrev = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.stStatus = New System.Windows.Forms.StatusStrip()
        Me.tslUserSec = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BackgroundWorkerAR = New System.ComponentModel.BackgroundWorker()
        Me.cmsStatus = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsStatus_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsStatus_Clear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMain.SuspendLayout()
        Me.tsStatus.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dsDistrict, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuMain.SuspendLayout()
        Me.stStatus.SuspendLayout()
        Me.cmsStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMain
        '
        Me.tsMain.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandExit, Me.tsbSaveandStay, Me.tsbCancel, Me.tsbPrintScreen, Me.ToolStripSeparator2, Me.tsbPrev, Me.tsbNext})
        Me.tsMain.Location = New System.Drawing.Point(0, 24)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(708, 31)
        Me.tsMain.TabIndex = 10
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
        Me.tsStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatus, Me.tslAccountLookupActive, Me.tspStatus, Me.tsbOption, Me.tslOption})
        Me.tsStatus.Location = New System.Drawing.Point(0, 55)
        Me.tsStatus.Name = "tsStatus"
        Me.tsStatus.Size = New System.Drawing.Size(708, 22)
        Me.tsStatus.TabIndex = 13
        Me.tsStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(329, 17)
        Me.tslStatus.Spring = True
        Me.tslStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tslAccountLookupActive
        '
        Me.tslAccountLookupActive.BackColor = System.Drawing.Color.Lavender
        Me.tslAccountLookupActive.Name = "tslAccountLookupActive"
        Me.tslAccountLookupActive.Size = New System.Drawing.Size(231, 17)
        Me.tslAccountLookupActive.Text = "Account Lookup is active.  Click here to cancel."
        Me.tslAccountLookupActive.ToolTipText = "Account Lookup is active.  Click here to cancel the Lookup."
        Me.tslAccountLookupActive.Visible = False
        '
        'tspStatus
        '
        Me.tspStatus.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.tspStatus.Name = "tspStatus"
        Me.tspStatus.Size = New System.Drawing.Size(100, 16)
        Me.tspStatus.Visible = False
        '
        'tsbOption
        '
        Me.tsbOption.Name = "tsbOption"
        Me.tsbOption.Size = New System.Drawing.Size(0, 17)
        '
        'tslOption
        '
        Me.tslOption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslOption.Name = "tslOption"
        Me.tslOption.Size = New System.Drawing.Size(0, 17)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.qdtedate)
        Me.GroupBox1.Controls.Add(Me.lblRcvObject)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.qActAccount)
        Me.GroupBox1.Controls.Add(Me.chkRevenue)
        Me.GroupBox1.Controls.Add(Me.lblAuditData)
        Me.GroupBox1.Controls.Add(Me.ARS010_lbl_Type)
        Me.GroupBox1.Controls.Add(Me.rdoTypeXR)
        Me.GroupBox1.Controls.Add(Me.qtxtPO)
        Me.GroupBox1.Controls.Add(Me.qtxtvendor)
        Me.GroupBox1.Controls.Add(Me.rdoTypeAccrual)
        Me.GroupBox1.Controls.Add(Me.ARS010_lbl_Account)
        Me.GroupBox1.Controls.Add(Me.qtxtRecNum)
        Me.GroupBox1.Controls.Add(Me.qtxtDesc)
        Me.GroupBox1.Controls.Add(Me.qtxtRcvObject)
        Me.GroupBox1.Controls.Add(Me.qtxtReference)
        Me.GroupBox1.Controls.Add(Me.qmnyAmount)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 77)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(708, 509)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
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
        Me.qdtedate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.NothingOnError
        Me.qdtedate.DateOnScreen = New Date(2007, 4, 4, 0, 0, 0, 0)
        Me.qdtedate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMsDDsYYYY
        Me.qdtedate.Editable = True
        Me.qdtedate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdtedate.HasAssociateLabel = False
        Me.qdtedate.Location = New System.Drawing.Point(151, 100)
        Me.qdtedate.Name = "qdtedate"
        Me.qdtedate.Size = New System.Drawing.Size(108, 20)
        Me.qdtedate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.UpDownControl
        Me.qdtedate.TabIndex = 4
        Me.qdtedate.TabStop = False
        Me.qdtedate.Value = New Date(2007, 4, 4, 0, 0, 0, 0)
        '
        'lblRcvObject
        '
        Me.lblRcvObject.AutoSize = True
        Me.lblRcvObject.Location = New System.Drawing.Point(268, 260)
        Me.lblRcvObject.Name = "lblRcvObject"
        Me.lblRcvObject.Size = New System.Drawing.Size(0, 13)
        Me.lblRcvObject.TabIndex = 162
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(112, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(80, 311)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 161
        Me.Label8.Text = "PO Number:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(101, 285)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 160
        Me.Label7.Text = "Vendor:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(82, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 157
        Me.Label4.Text = "Description:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(99, 233)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 158
        Me.Label5.Text = "Amount:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(81, 259)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 159
        Me.Label6.Text = "Rcv Object:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 154
        Me.Label1.Text = "Receivable Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(85, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 156
        Me.Label3.Text = "Reference:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'qActAccount
        '
        Me.qActAccount.AcctTitle = "Set Fields"
        Me.qActAccount.AllowDropList = True
        Me.qActAccount.AllowLookUp = True
        Me.qActAccount.AllowPseudo = True
        Me.qActAccount.AllowQuestionMark = False
        Me.qActAccount.AllowQuestionMarksHistory = False
        Me.qActAccount.AssociateLabelAutoSize = False
        Me.qActAccount.AssociateLabelHighlightOnFocus = True
        Me.qActAccount.AssociateLabelPadding = 5
        Me.qActAccount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Right
        Me.qActAccount.AssociateLabelText = "Set Fields"
        Me.qActAccount.BackColor = System.Drawing.Color.White
        Me.qActAccount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qActAccount.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qActAccount.ChangeBackColorOnFocus = True
        Me.qActAccount.ClipText = ""
        Me.qActAccount.DataName = "Account"
        Me.qActAccount.Editable = True
        Me.qActAccount.EditingControlDataGridView = Nothing
        Me.qActAccount.EditingControlFormattedValue = ""
        Me.qActAccount.EditingControlRowIndex = 0
        Me.qActAccount.EditingControlValueChanged = True
        Me.qActAccount.FldCount = 0
        Me.qActAccount.FldPresetAllFields = ""
        Me.qActAccount.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qActAccount.FormattedText = ""
        Me.qActAccount.FormattingEnabled = True
        Me.qActAccount.GrowOnGotFocus = False
        Me.qActAccount.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.NoGrow
        Me.qActAccount.HasAssociateLabel = True
        Me.qActAccount.HeaderToolTip = "([Shift]+F1 for Help)"
        Me.qActAccount.IsMasterFile = False
        Me.qActAccount.Location = New System.Drawing.Point(161, 200)
        Me.qActAccount.Name = "qActAccount"
        Me.qActAccount.PromptChar = Global.Microsoft.VisualBasic.ChrW(95)
        Me.qActAccount.PseudoMode = False
        Me.qActAccount.SelLength = 0
        Me.qActAccount.SelStart = 0
        Me.qActAccount.Size = New System.Drawing.Size(338, 22)
        Me.qActAccount.TabIndex = 7
        '
        'chkRevenue
        '
        Me.chkRevenue.AutoSize = True
        Me.chkRevenue.Editable = True
        Me.chkRevenue.Location = New System.Drawing.Point(280, 43)
        Me.chkRevenue.Name = "chkRevenue"
        Me.chkRevenue.Size = New System.Drawing.Size(88, 17)
        Me.chkRevenue.TabIndex = 2
        Me.chkRevenue.Text = "Via Revenue"
        Me.chkRevenue.UseVisualStyleBackColor = True
        '
        'lblAuditData
        '
        Me.lblAuditData.AutoSize = True
        Me.lblAuditData.Location = New System.Drawing.Point(106, 353)
        Me.lblAuditData.Name = "lblAuditData"
        Me.lblAuditData.Size = New System.Drawing.Size(39, 13)
        Me.lblAuditData.TabIndex = 128
        Me.lblAuditData.Text = "Label1"
        '
        'ARS010_lbl_Type
        '
        Me.ARS010_lbl_Type.AutoSize = True
        Me.ARS010_lbl_Type.Location = New System.Drawing.Point(54, 21)
        Me.ARS010_lbl_Type.Name = "ARS010_lbl_Type"
        Me.ARS010_lbl_Type.Size = New System.Drawing.Size(91, 13)
        Me.ARS010_lbl_Type.TabIndex = 102
        Me.ARS010_lbl_Type.Text = "Receivable Type:"
        Me.ARS010_lbl_Type.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoTypeXR
        '
        Me.rdoTypeXR.AutoSize = True
        Me.rdoTypeXR.Location = New System.Drawing.Point(151, 42)
        Me.rdoTypeXR.Name = "rdoTypeXR"
        Me.rdoTypeXR.Size = New System.Drawing.Size(108, 17)
        Me.rdoTypeXR.TabIndex = 1
        Me.rdoTypeXR.Text = "Current Year (XR)"
        Me.rdoTypeXR.UseVisualStyleBackColor = True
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
        Me.qtxtPO.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPO.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPO.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPO.ChangeBackColorOnFocus = True
        Me.qtxtPO.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtPO.Editable = True
        Me.qtxtPO.EnforceLowerCase = False
        Me.qtxtPO.EnforceNormalCase = False
        Me.qtxtPO.EnforceUpperCase = False
        Me.qtxtPO.HasAssociateLabel = False
        Me.qtxtPO.Location = New System.Drawing.Point(151, 308)
        Me.qtxtPO.MaxLength = 8
        Me.qtxtPO.MoneyPrecision = 2
        Me.qtxtPO.Name = "qtxtPO"
        Me.qtxtPO.Size = New System.Drawing.Size(107, 20)
        Me.qtxtPO.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPO.StripTabsFromClipboardText = True
        Me.qtxtPO.TabIndex = 11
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
        Me.qtxtvendor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtvendor.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtvendor.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtvendor.ChangeBackColorOnFocus = True
        Me.qtxtvendor.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtvendor.Editable = True
        Me.qtxtvendor.EnforceLowerCase = False
        Me.qtxtvendor.EnforceNormalCase = False
        Me.qtxtvendor.EnforceUpperCase = False
        Me.qtxtvendor.HasAssociateLabel = False
        Me.qtxtvendor.Location = New System.Drawing.Point(151, 282)
        Me.qtxtvendor.MaxLength = 3000000
        Me.qtxtvendor.MoneyPrecision = 2
        Me.qtxtvendor.Name = "qtxtvendor"
        Me.qtxtvendor.Size = New System.Drawing.Size(107, 20)
        Me.qtxtvendor.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtvendor.StripTabsFromClipboardText = True
        Me.qtxtvendor.TabIndex = 10
        '
        'rdoTypeAccrual
        '
        Me.rdoTypeAccrual.AutoSize = True
        Me.rdoTypeAccrual.Checked = True
        Me.rdoTypeAccrual.Location = New System.Drawing.Point(151, 19)
        Me.rdoTypeAccrual.Name = "rdoTypeAccrual"
        Me.rdoTypeAccrual.Size = New System.Drawing.Size(64, 17)
        Me.rdoTypeAccrual.TabIndex = 0
        Me.rdoTypeAccrual.TabStop = True
        Me.rdoTypeAccrual.Text = "Accrual "
        Me.rdoTypeAccrual.UseVisualStyleBackColor = True
        '
        'ARS010_lbl_Account
        '
        Me.ARS010_lbl_Account.AutoSize = True
        Me.ARS010_lbl_Account.Location = New System.Drawing.Point(95, 205)
        Me.ARS010_lbl_Account.Name = "ARS010_lbl_Account"
        Me.ARS010_lbl_Account.Size = New System.Drawing.Size(50, 13)
        Me.ARS010_lbl_Account.TabIndex = 101
        Me.ARS010_lbl_Account.Text = "Account:"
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
        Me.qtxtRecNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtRecNum.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtRecNum.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtRecNum.ChangeBackColorOnFocus = True
        Me.qtxtRecNum.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtRecNum.Editable = True
        Me.qtxtRecNum.EnforceLowerCase = False
        Me.qtxtRecNum.EnforceNormalCase = False
        Me.qtxtRecNum.EnforceUpperCase = False
        Me.qtxtRecNum.HasAssociateLabel = False
        Me.qtxtRecNum.Location = New System.Drawing.Point(151, 74)
        Me.qtxtRecNum.MaxLength = 6
        Me.qtxtRecNum.MoneyPrecision = 2
        Me.qtxtRecNum.Name = "qtxtRecNum"
        Me.qtxtRecNum.Size = New System.Drawing.Size(107, 20)
        Me.qtxtRecNum.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtRecNum.StripTabsFromClipboardText = True
        Me.qtxtRecNum.TabIndex = 3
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
        Me.qtxtDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtDesc.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtDesc.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtDesc.ChangeBackColorOnFocus = True
        Me.qtxtDesc.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtDesc.Editable = True
        Me.qtxtDesc.EnforceLowerCase = False
        Me.qtxtDesc.EnforceNormalCase = False
        Me.qtxtDesc.EnforceUpperCase = False
        Me.qtxtDesc.HasAssociateLabel = False
        Me.qtxtDesc.Location = New System.Drawing.Point(151, 156)
        Me.qtxtDesc.MaxLength = 30
        Me.qtxtDesc.MoneyPrecision = 2
        Me.qtxtDesc.Name = "qtxtDesc"
        Me.qtxtDesc.Size = New System.Drawing.Size(236, 20)
        Me.qtxtDesc.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtDesc.StripTabsFromClipboardText = True
        Me.qtxtDesc.TabIndex = 6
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
        Me.qtxtRcvObject.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtRcvObject.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtRcvObject.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtRcvObject.ChangeBackColorOnFocus = True
        Me.qtxtRcvObject.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtRcvObject.Editable = True
        Me.qtxtRcvObject.EnforceLowerCase = False
        Me.qtxtRcvObject.EnforceNormalCase = False
        Me.qtxtRcvObject.EnforceUpperCase = False
        Me.qtxtRcvObject.HasAssociateLabel = False
        Me.qtxtRcvObject.Location = New System.Drawing.Point(151, 256)
        Me.qtxtRcvObject.MaxLength = 8
        Me.qtxtRcvObject.MoneyPrecision = 2
        Me.qtxtRcvObject.Name = "qtxtRcvObject"
        Me.qtxtRcvObject.Size = New System.Drawing.Size(107, 20)
        Me.qtxtRcvObject.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtRcvObject.StripTabsFromClipboardText = True
        Me.qtxtRcvObject.TabIndex = 9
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
        Me.qtxtReference.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtReference.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtReference.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtReference.ChangeBackColorOnFocus = True
        Me.qtxtReference.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtReference.Editable = True
        Me.qtxtReference.EnforceLowerCase = False
        Me.qtxtReference.EnforceNormalCase = False
        Me.qtxtReference.EnforceUpperCase = False
        Me.qtxtReference.HasAssociateLabel = False
        Me.qtxtReference.Location = New System.Drawing.Point(151, 130)
        Me.qtxtReference.MaxLength = 6
        Me.qtxtReference.MoneyPrecision = 2
        Me.qtxtReference.Name = "qtxtReference"
        Me.qtxtReference.Size = New System.Drawing.Size(107, 20)
        Me.qtxtReference.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtReference.StripTabsFromClipboardText = True
        Me.qtxtReference.TabIndex = 5
        '
        'qmnyAmount
        '
        Me.qmnyAmount.AllowNegativeNumbers = True
        Me.qmnyAmount.AssociateLabel = Nothing
        Me.qmnyAmount.AssociateLabelAutoSize = False
        Me.qmnyAmount.AssociateLabelHighlightOnFocus = True
        Me.qmnyAmount.AssociateLabelPadding = 5
        Me.qmnyAmount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qmnyAmount.AssociateLabelText = "Amount:"
        Me.qmnyAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmnyAmount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmnyAmount.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmnyAmount.ChangeBackColorOnFocus = True
        Me.qmnyAmount.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Cash
        Me.qmnyAmount.Editable = True
        Me.qmnyAmount.EnforceLowerCase = False
        Me.qmnyAmount.EnforceNormalCase = False
        Me.qmnyAmount.EnforceUpperCase = False
        Me.qmnyAmount.HasAssociateLabel = False
        Me.qmnyAmount.Location = New System.Drawing.Point(151, 230)
        Me.qmnyAmount.MaxLength = 12
        Me.qmnyAmount.MoneyPrecision = 2
        Me.qmnyAmount.Name = "qmnyAmount"
        Me.qmnyAmount.Size = New System.Drawing.Size(107, 20)
        Me.qmnyAmount.StripTabsAndNewlinesFromClipboardText = False
        Me.qmnyAmount.StripTabsFromClipboardText = True
        Me.qmnyAmount.TabIndex = 8
        Me.qmnyAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tmrStatus
        '
        '
        'imgToolbar
        '
        Me.imgToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgToolbar.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'dsDistrict
        '
        Me.dsDistrict.DataSetName = "NewDataSet"
        Me.dsDistrict.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.TableName = "Table1"
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(708, 24)
        Me.mnuMain.TabIndex = 15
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
        'stStatus
        '
        Me.stStatus.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.stStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslUserSec, Me.tslInfo, Me.tslDate, Me.tslTime})
        Me.stStatus.Location = New System.Drawing.Point(0, 564)
        Me.stStatus.Name = "stStatus"
        Me.stStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.stStatus.ShowItemToolTips = True
        Me.stStatus.Size = New System.Drawing.Size(708, 22)
        Me.stStatus.SizingGrip = False
        Me.stStatus.TabIndex = 16
        Me.stStatus.Text = "StatusStrip1"
        '
        'tslUserSec
        '
        Me.tslUserSec.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tslUserSec.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tslUserSec.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslUserSec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslUserSec.Name = "tslUserSec"
        Me.tslUserSec.Size = New System.Drawing.Size(540, 17)
        Me.tslUserSec.Spring = True
        Me.tslUserSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tslUserSec.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tslInfo
        '
        Me.tslInfo.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tslInfo.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tslInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslInfo.Name = "tslInfo"
        Me.tslInfo.Size = New System.Drawing.Size(48, 17)
        Me.tslInfo.Text = "tslInfo"
        '
        'tslDate
        '
        Me.tslDate.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tslDate.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tslDate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslDate.Name = "tslDate"
        Me.tslDate.Size = New System.Drawing.Size(52, 17)
        Me.tslDate.Text = "tslDate"
        '
        'tslTime
        '
        Me.tslTime.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tslTime.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tslTime.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslTime.Name = "tslTime"
        Me.tslTime.Size = New System.Drawing.Size(53, 17)
        Me.tslTime.Text = "tslTime"
        '
        'BackgroundWorkerAR
        '
        Me.BackgroundWorkerAR.WorkerSupportsCancellation = True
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
        'frmArSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(708, 586)
        Me.Controls.Add(Me.stStatus)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tsStatus)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.mnuMain)
        Me.Name = "frmArSetup"
        Me.Text = "GLARLite - Set Up Receivables"
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.tsStatus.ResumeLayout(False)
        Me.tsStatus.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dsDistrict, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.stStatus.ResumeLayout(False)
        Me.stStatus.PerformLayout()
        Me.cmsStatus.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMain As ToolStrip
    Friend WithEvents tsbSaveandExit As ToolStripButton
    Friend WithEvents tsbSaveandStay As ToolStripButton
    Friend WithEvents tsbCancel As ToolStripButton
    Friend WithEvents tsbPrintScreen As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbPrev As ToolStripButton
    Friend WithEvents tsbNext As ToolStripButton
    Friend WithEvents tsStatus As StatusStrip
    Friend WithEvents tslStatus As ToolStripStatusLabel
    Friend WithEvents tspStatus As ToolStripProgressBar
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents qtxtPO As TELTANORTextBox
    Friend WithEvents qtxtvendor As TELTANORTextBox
    Friend WithEvents ARS010_lbl_Type As Label
    Friend WithEvents rdoTypeXR As RadioButton
    Friend WithEvents rdoTypeAccrual As RadioButton
    Friend WithEvents ARS010_lbl_Account As Label
    Friend WithEvents qtxtRcvObject As TELTANORTextBox
    Friend WithEvents qtxtDesc As TELTANORTextBox
    Friend WithEvents qmnyAmount As TELTANORTextBox
    Friend WithEvents qtxtReference As TELTANORTextBox
    Friend WithEvents qtxtRecNum As TELTANORTextBox
    Friend WithEvents chkRevenue As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents lblAuditData As Label
    Friend WithEvents tmrStatus As Timer
    Friend WithEvents imgToolbar As ImageList
    Friend WithEvents dsDistrict As DataSet
    Friend WithEvents DataTable1 As DataTable
    Friend WithEvents qActAccount As TELTANORAccountClassEditingControl
    Friend WithEvents mnuMain As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents mnuOptions As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents mnuSaveandExit As ToolStripMenuItem
    Friend WithEvents mnuSaveandStay As ToolStripMenuItem
    Friend WithEvents mnuCancel As ToolStripMenuItem
    Friend WithEvents mnuPrintScreen As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents mnuPrev As ToolStripMenuItem
    Friend WithEvents mnuNext As ToolStripMenuItem
    Friend WithEvents mnuHelp As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents stStatus As StatusStrip
    Friend WithEvents tslUserSec As ToolStripStatusLabel
    Friend WithEvents tslInfo As ToolStripStatusLabel
    Friend WithEvents tslDate As ToolStripStatusLabel
    Friend WithEvents tslTime As ToolStripStatusLabel
    Friend WithEvents tsbOption As ToolStripStatusLabel
    Friend WithEvents tslOption As ToolStripStatusLabel
    Friend WithEvents lblRcvObject As Label
    Friend WithEvents qdtedate As TELTANORDateTimePicker2
    Friend WithEvents BackgroundWorkerAR As System.ComponentModel.BackgroundWorker
    Friend WithEvents tslAccountLookupActive As ToolStripStatusLabel
    Friend WithEvents cmsStatus As ContextMenuStrip
    Friend WithEvents cmsStatus_Copy As ToolStripMenuItem
    Friend WithEvents cmsStatus_Clear As ToolStripMenuItem
End Class
