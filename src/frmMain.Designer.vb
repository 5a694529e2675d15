Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.imgToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.tmrStatus = New System.Windows.Forms.Timer(Me.components)
        Me.imgOther = New System.Windows.Forms.ImageList(Me.components)
        Me.stStatus = New System.Windows.Forms.StatusStrip
        Me.tslUserSec = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslDate = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShowStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClearSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuChange = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInspect = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClearFields = New System.Windows.Forms.ToolStripMenuItem
        Me.GridOutputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrintScreen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsStatus = New System.Windows.Forms.StatusStrip
        Me.tslStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslAccountLookupActive = New System.Windows.Forms.ToolStripStatusLabel
        Me.tspStatus = New System.Windows.Forms.ToolStripProgressBar
        Me.tspOption = New System.Windows.Forms.ToolStripStatusLabel
        Me.SSTMain = New System.Windows.Forms.TabControl
        Me.ARS010 = New System.Windows.Forms.TabPage
        Me.grpMain = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblARS010ERCurYear = New System.Windows.Forms.Label
        Me.ARS010qmnyTotal = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS010qnbrEstablishedRecs = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.grpQuickARS01 = New System.Windows.Forms.GroupBox
        Me.optQuickAR01 = New System.Windows.Forms.RadioButton
        Me.optQuickXR01 = New System.Windows.Forms.RadioButton
        Me.btnQuickARS01 = New System.Windows.Forms.Button
        Me.Label51 = New System.Windows.Forms.Label
        Me.qtbQuickARS01 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS010qdteToDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.ARS010qdteFromDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.ARS010chkViaRevenue = New System.Windows.Forms.CheckBox
        Me.ARS010chkViaReserve = New System.Windows.Forms.CheckBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ARS010_lbl_Type = New System.Windows.Forms.Label
        Me.ARS010chkTypeAR = New TELTANORSystem.GUI.Controls.TELTANORCheckBox
        Me.ARS010chkTypeXR = New TELTANORSystem.GUI.Controls.TELTANORCheckBox
        Me.ARS010qtxtToRecNum = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ARS010qtxtToReference = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS010_rbn_Cur_Year = New System.Windows.Forms.RadioButton
        Me.ARS010_rbn_Next_Year = New System.Windows.Forms.RadioButton
        Me.ARS010qtxtDesc = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS010qtxtFromReference = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ARS010qtxtFromRecNum = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ARS010qtxtToAuditId = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS010qtxtFromAuditId = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS010qdteToAuditDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.ARS010qdteFromAuditDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ARS010qmnyFromAmount = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ARS010qmnyToAmount = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS010qactAccount = New TELTANORSystem.GUI.Controls.TELTANORAccountClassEditingControl
        Me.ARS010qtxtRcvObject = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS010qgrdSetUp = New TELTANORSystem.GUI.Controls.TELTANORGridNET
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Number = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RecDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Reference = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Account = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rev = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RcvObct = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Vendor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PONum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AuditDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AuditID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ArrIndex = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ARS020qgrdPostRecs = New TELTANORSystem.GUI.Controls.TELTANORGridNET
        Me.ARS020Type = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020Number = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020Reference = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020Account = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020Amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020Rev = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020Object = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020Vendor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020PONumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020AuditDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020AuditID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARS020ArrIndex = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblARS020ERCurYear = New System.Windows.Forms.Label
        Me.ARS020qmnyTotal = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS020qnbrEstablishedRecs = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.grpQuickARS02 = New System.Windows.Forms.GroupBox
        Me.optQuickAR02 = New System.Windows.Forms.RadioButton
        Me.optQuickXR02 = New System.Windows.Forms.RadioButton
        Me.btnQuickARS02 = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
        Me.qtbQuickARS02 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS020chkViaReserve = New System.Windows.Forms.CheckBox
        Me.ARS020chkViaRevenue = New System.Windows.Forms.CheckBox
        Me.ARS020qdteToDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.ARS020qdteFromDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.Label23 = New System.Windows.Forms.Label
        Me.ARS020chkTypeAR = New TELTANORSystem.GUI.Controls.TELTANORCheckBox
        Me.ARS020chkTypeXR = New TELTANORSystem.GUI.Controls.TELTANORCheckBox
        Me.ARS020qactAccount = New TELTANORSystem.GUI.Controls.TELTANORAccountClassEditingControl
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ARS020qtxtFromReference = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ARS020qtxtToRecNum = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.ARS020qtxtDesc = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS020qtxtToReference = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS020qtxtFromRecNum = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.ARS020qdteToAuditDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.ARS020qtxtToAuditId = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS020qdteFromAuditDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.ARS020qtxtFromAuditId = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ARS020qmnyFromAmount = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.ARS020qmnyToAmount = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.ARS020qtxtRcvObject = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qdrpYearsBack = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.tsbChange = New System.Windows.Forms.ToolStripButton
        Me.tsbAdd = New System.Windows.Forms.ToolStripButton
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tsbSearch = New System.Windows.Forms.ToolStripButton
        Me.tsbReport = New System.Windows.Forms.ToolStripButton
        Me.tsMain = New System.Windows.Forms.ToolStrip
        Me.tsbInspect = New System.Windows.Forms.ToolStripButton
        Me.tsbClearSelection = New System.Windows.Forms.ToolStripButton
        Me.tsbGridOutput = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TeltanorTextBox1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorTextBox2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.TeltanorCheckBox1 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox
        Me.TeltanorCheckBox2 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox
        Me.TeltanorTextBox3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TeltanorTextBox4 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorTextBox5 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorDateTimePicker1 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.TeltanorDateTimePicker2 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.TeltanorTextBox6 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorDateTimePicker3 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.TeltanorDateTimePicker4 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.TeltanorAccountClassEditingControl1 = New TELTANORSystem.GUI.Controls.TELTANORAccountClassEditingControl
        Me.TeltanorTextBox7 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorTextBox8 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorTextBox9 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorTextBox10 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TeltanorTextBox11 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorTextBox12 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorGridNET1 = New TELTANORSystem.GUI.Controls.TELTANORGridNET
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.TeltanorGridNET2 = New TELTANORSystem.GUI.Controls.TELTANORGridNET
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.TeltanorTextBox13 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorTextBox14 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.TeltanorDateTimePicker5 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.TeltanorAccountClassEditingControl2 = New TELTANORSystem.GUI.Controls.TELTANORAccountClassEditingControl
        Me.TeltanorDateTimePicker6 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.TeltanorCheckBox3 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox
        Me.TeltanorCheckBox4 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.TeltanorTextBox15 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.TeltanorTextBox16 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.TeltanorTextBox17 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.TeltanorTextBox18 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.TeltanorDateTimePicker7 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.Label47 = New System.Windows.Forms.Label
        Me.TeltanorDateTimePicker8 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.Label48 = New System.Windows.Forms.Label
        Me.TeltanorTextBox19 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorTextBox20 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.TeltanorTextBox21 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorTextBox22 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorComboBox1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorTextBox23 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorTextBox24 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.cmsStatus = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsStatus_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatus_Clear = New System.Windows.Forms.ToolStripMenuItem
        Me.stStatus.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.tsStatus.SuspendLayout()
        Me.SSTMain.SuspendLayout()
        Me.ARS010.SuspendLayout()
        Me.grpMain.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpQuickARS01.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ARS010qgrdSetUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ARS020.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.ARS020qgrdPostRecs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.grpQuickARS02.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.TeltanorGridNET1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.TeltanorGridNET2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.cmsStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgToolbar
        '
        Me.imgToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgToolbar.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'imgOther
        '
        Me.imgOther.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgOther.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgOther.TransparentColor = System.Drawing.Color.Transparent
        '
        'stStatus
        '
        Me.stStatus.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.stStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslUserSec, Me.tslInfo, Me.tslDate, Me.tslTime})
        Me.stStatus.Location = New System.Drawing.Point(0, 594)
        Me.stStatus.Name = "stStatus"
        Me.stStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.stStatus.ShowItemToolTips = True
        Me.stStatus.Size = New System.Drawing.Size(1189, 22)
        Me.stStatus.SizingGrip = False
        Me.stStatus.TabIndex = 3
        Me.stStatus.Text = "StatusStrip1"
        '
        'tslUserSec
        '
        Me.tslUserSec.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tslUserSec.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tslUserSec.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslUserSec.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslUserSec.Name = "tslUserSec"
        Me.tslUserSec.Size = New System.Drawing.Size(1021, 17)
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
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1189, 24)
        Me.mnuMain.TabIndex = 1
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowStatus, Me.mnuSettings, Me.mnuClearSettings, Me.ToolStripMenuItem1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuShowStatus
        '
        Me.mnuShowStatus.Name = "mnuShowStatus"
        Me.mnuShowStatus.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.mnuShowStatus.Size = New System.Drawing.Size(184, 22)
        Me.mnuShowStatus.Text = "Show Status"
        '
        'mnuSettings
        '
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSettings.Size = New System.Drawing.Size(184, 22)
        Me.mnuSettings.Text = "Settings"
        '
        'mnuClearSettings
        '
        Me.mnuClearSettings.CheckOnClick = True
        Me.mnuClearSettings.Name = "mnuClearSettings"
        Me.mnuClearSettings.Size = New System.Drawing.Size(184, 22)
        Me.mnuClearSettings.Text = "Clear Settings on Exit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(181, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuExit.Size = New System.Drawing.Size(184, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.mnuChange, Me.mnuAdd, Me.mnuInspect, Me.mnuSearch, Me.mnuClearFields, Me.GridOutputToolStripMenuItem, Me.mnuReport, Me.ToolStripSeparator4, Me.mnuDelete, Me.ToolStripSeparator5, Me.mnuPrintScreen})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(56, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(207, 6)
        '
        'mnuChange
        '
        Me.mnuChange.Name = "mnuChange"
        Me.mnuChange.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.mnuChange.Size = New System.Drawing.Size(210, 22)
        Me.mnuChange.Text = "Change"
        '
        'mnuAdd
        '
        Me.mnuAdd.AutoToolTip = True
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuAdd.Size = New System.Drawing.Size(210, 22)
        Me.mnuAdd.Text = "Add "
        '
        'mnuInspect
        '
        Me.mnuInspect.Name = "mnuInspect"
        Me.mnuInspect.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuInspect.Size = New System.Drawing.Size(210, 22)
        Me.mnuInspect.Text = "Inspect"
        '
        'mnuSearch
        '
        Me.mnuSearch.Name = "mnuSearch"
        Me.mnuSearch.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuSearch.Size = New System.Drawing.Size(210, 22)
        Me.mnuSearch.Text = "Search"
        '
        'mnuClearFields
        '
        Me.mnuClearFields.Name = "mnuClearFields"
        Me.mnuClearFields.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuClearFields.Size = New System.Drawing.Size(210, 22)
        Me.mnuClearFields.Text = "Clear Selection"
        '
        'GridOutputToolStripMenuItem
        '
        Me.GridOutputToolStripMenuItem.Name = "GridOutputToolStripMenuItem"
        Me.GridOutputToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.GridOutputToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.GridOutputToolStripMenuItem.Text = "Grid Output"
        '
        'mnuReport
        '
        Me.mnuReport.Name = "mnuReport"
        Me.mnuReport.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuReport.Size = New System.Drawing.Size(210, 22)
        Me.mnuReport.Text = "Report"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(207, 6)
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuDelete.Size = New System.Drawing.Size(210, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(207, 6)
        '
        'mnuPrintScreen
        '
        Me.mnuPrintScreen.Name = "mnuPrintScreen"
        Me.mnuPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuPrintScreen.Size = New System.Drawing.Size(210, 22)
        Me.mnuPrintScreen.Text = "Print Screen"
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
        'tsStatus
        '
        Me.tsStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.tsStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatus, Me.tslAccountLookupActive, Me.tspStatus, Me.tspOption})
        Me.tsStatus.Location = New System.Drawing.Point(0, 55)
        Me.tsStatus.Name = "tsStatus"
        Me.tsStatus.Size = New System.Drawing.Size(1189, 22)
        Me.tsStatus.TabIndex = 3
        Me.tsStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.LinkColor = System.Drawing.Color.Blue
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(1174, 17)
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
        'tspOption
        '
        Me.tspOption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tspOption.Name = "tspOption"
        Me.tspOption.Size = New System.Drawing.Size(0, 17)
        '
        'SSTMain
        '
        Me.SSTMain.Controls.Add(Me.ARS010)
        Me.SSTMain.Controls.Add(Me.ARS020)
        Me.SSTMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SSTMain.Location = New System.Drawing.Point(0, 77)
        Me.SSTMain.Name = "SSTMain"
        Me.SSTMain.SelectedIndex = 0
        Me.SSTMain.Size = New System.Drawing.Size(1189, 517)
        Me.SSTMain.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTMain.TabIndex = 0
        '
        'ARS010
        '
        Me.ARS010.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ARS010.Controls.Add(Me.grpMain)
        Me.ARS010.Location = New System.Drawing.Point(4, 22)
        Me.ARS010.Name = "ARS010"
        Me.ARS010.Padding = New System.Windows.Forms.Padding(3)
        Me.ARS010.Size = New System.Drawing.Size(1181, 491)
        Me.ARS010.TabIndex = 0
        Me.ARS010.Text = "Set Up Receivables - AR/XR (ARS010/11)"
        Me.ARS010.UseVisualStyleBackColor = True
        '
        'grpMain
        '
        Me.grpMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMain.Controls.Add(Me.Label13)
        Me.grpMain.Controls.Add(Me.lblARS010ERCurYear)
        Me.grpMain.Controls.Add(Me.ARS010qmnyTotal)
        Me.grpMain.Controls.Add(Me.ARS010qnbrEstablishedRecs)
        Me.grpMain.Controls.Add(Me.GroupBox2)
        Me.grpMain.Controls.Add(Me.ARS010qgrdSetUp)
        Me.grpMain.Location = New System.Drawing.Point(6, 6)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(1172, 479)
        Me.grpMain.TabIndex = 25
        Me.grpMain.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(366, 262)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Total:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblARS010ERCurYear
        '
        Me.lblARS010ERCurYear.Location = New System.Drawing.Point(6, 262)
        Me.lblARS010ERCurYear.Name = "lblARS010ERCurYear"
        Me.lblARS010ERCurYear.Size = New System.Drawing.Size(235, 21)
        Me.lblARS010ERCurYear.TabIndex = 0
        Me.lblARS010ERCurYear.Text = "Established Receivables (Cur FY):"
        Me.lblARS010ERCurYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS010qmnyTotal
        '
        Me.ARS010qmnyTotal.AllowNegativeNumbers = False
        Me.ARS010qmnyTotal.AssociateLabel = Nothing
        Me.ARS010qmnyTotal.AssociateLabelAutoSize = True
        Me.ARS010qmnyTotal.AssociateLabelHighlightOnFocus = True
        Me.ARS010qmnyTotal.AssociateLabelPadding = 5
        Me.ARS010qmnyTotal.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qmnyTotal.AssociateLabelText = "Total:"
        Me.ARS010qmnyTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qmnyTotal.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qmnyTotal.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qmnyTotal.ChangeBackColorOnFocus = True
        Me.ARS010qmnyTotal.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.ARS010qmnyTotal.Editable = False
        Me.ARS010qmnyTotal.Enabled = False
        Me.ARS010qmnyTotal.EnforceLowerCase = False
        Me.ARS010qmnyTotal.EnforceNormalCase = False
        Me.ARS010qmnyTotal.EnforceUpperCase = False
        Me.ARS010qmnyTotal.HasAssociateLabel = False
        Me.ARS010qmnyTotal.Location = New System.Drawing.Point(417, 259)
        Me.ARS010qmnyTotal.MoneyPrecision = 2
        Me.ARS010qmnyTotal.Name = "ARS010qmnyTotal"
        Me.ARS010qmnyTotal.ReadOnly = True
        Me.ARS010qmnyTotal.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qmnyTotal.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS010qmnyTotal.StripTabsFromClipboardText = True
        Me.ARS010qmnyTotal.TabIndex = 3
        Me.ARS010qmnyTotal.TabStop = False
        Me.ARS010qmnyTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ARS010qnbrEstablishedRecs
        '
        Me.ARS010qnbrEstablishedRecs.AllowNegativeNumbers = False
        Me.ARS010qnbrEstablishedRecs.AssociateLabel = Nothing
        Me.ARS010qnbrEstablishedRecs.AssociateLabelAutoSize = True
        Me.ARS010qnbrEstablishedRecs.AssociateLabelHighlightOnFocus = True
        Me.ARS010qnbrEstablishedRecs.AssociateLabelPadding = 5
        Me.ARS010qnbrEstablishedRecs.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qnbrEstablishedRecs.AssociateLabelText = "Established Receivables (Cur FY):"
        Me.ARS010qnbrEstablishedRecs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qnbrEstablishedRecs.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qnbrEstablishedRecs.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qnbrEstablishedRecs.ChangeBackColorOnFocus = True
        Me.ARS010qnbrEstablishedRecs.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NewContType
        Me.ARS010qnbrEstablishedRecs.Editable = False
        Me.ARS010qnbrEstablishedRecs.Enabled = False
        Me.ARS010qnbrEstablishedRecs.EnforceLowerCase = False
        Me.ARS010qnbrEstablishedRecs.EnforceNormalCase = False
        Me.ARS010qnbrEstablishedRecs.EnforceUpperCase = False
        Me.ARS010qnbrEstablishedRecs.HasAssociateLabel = False
        Me.ARS010qnbrEstablishedRecs.Location = New System.Drawing.Point(254, 259)
        Me.ARS010qnbrEstablishedRecs.MoneyPrecision = 2
        Me.ARS010qnbrEstablishedRecs.Name = "ARS010qnbrEstablishedRecs"
        Me.ARS010qnbrEstablishedRecs.ReadOnly = True
        Me.ARS010qnbrEstablishedRecs.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qnbrEstablishedRecs.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS010qnbrEstablishedRecs.StripTabsFromClipboardText = True
        Me.ARS010qnbrEstablishedRecs.TabIndex = 1
        Me.ARS010qnbrEstablishedRecs.TabStop = False
        Me.ARS010qnbrEstablishedRecs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox2.Controls.Add(Me.grpQuickARS01)
        Me.GroupBox2.Controls.Add(Me.ARS010qdteToDate)
        Me.GroupBox2.Controls.Add(Me.ARS010qdteFromDate)
        Me.GroupBox2.Controls.Add(Me.ARS010chkViaRevenue)
        Me.GroupBox2.Controls.Add(Me.ARS010chkViaReserve)
        Me.GroupBox2.Controls.Add(Me.Label50)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ARS010_lbl_Type)
        Me.GroupBox2.Controls.Add(Me.ARS010chkTypeAR)
        Me.GroupBox2.Controls.Add(Me.ARS010chkTypeXR)
        Me.GroupBox2.Controls.Add(Me.ARS010qtxtToRecNum)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ARS010qtxtToReference)
        Me.GroupBox2.Controls.Add(Me.ARS010_rbn_Cur_Year)
        Me.GroupBox2.Controls.Add(Me.ARS010_rbn_Next_Year)
        Me.GroupBox2.Controls.Add(Me.ARS010qtxtDesc)
        Me.GroupBox2.Controls.Add(Me.ARS010qtxtFromReference)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.ARS010qtxtFromRecNum)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.ARS010qmnyFromAmount)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.ARS010qmnyToAmount)
        Me.GroupBox2.Controls.Add(Me.ARS010qactAccount)
        Me.GroupBox2.Controls.Add(Me.ARS010qtxtRcvObject)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1160, 241)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filter"
        '
        'grpQuickARS01
        '
        Me.grpQuickARS01.Controls.Add(Me.optQuickAR01)
        Me.grpQuickARS01.Controls.Add(Me.optQuickXR01)
        Me.grpQuickARS01.Controls.Add(Me.btnQuickARS01)
        Me.grpQuickARS01.Controls.Add(Me.Label51)
        Me.grpQuickARS01.Controls.Add(Me.qtbQuickARS01)
        Me.grpQuickARS01.Location = New System.Drawing.Point(512, 10)
        Me.grpQuickARS01.Name = "grpQuickARS01"
        Me.grpQuickARS01.Size = New System.Drawing.Size(431, 69)
        Me.grpQuickARS01.TabIndex = 0
        Me.grpQuickARS01.TabStop = False
        Me.grpQuickARS01.Text = "&Set Up Receivables - Quick Change"
        '
        'optQuickAR01
        '
        Me.optQuickAR01.AutoSize = True
        Me.optQuickAR01.Checked = True
        Me.optQuickAR01.Location = New System.Drawing.Point(10, 18)
        Me.optQuickAR01.Name = "optQuickAR01"
        Me.optQuickAR01.Size = New System.Drawing.Size(85, 17)
        Me.optQuickAR01.TabIndex = 0
        Me.optQuickAR01.TabStop = True
        Me.optQuickAR01.Text = "Accrual (AR)"
        Me.optQuickAR01.UseVisualStyleBackColor = True
        '
        'optQuickXR01
        '
        Me.optQuickXR01.AutoSize = True
        Me.optQuickXR01.Location = New System.Drawing.Point(10, 42)
        Me.optQuickXR01.Name = "optQuickXR01"
        Me.optQuickXR01.Size = New System.Drawing.Size(108, 17)
        Me.optQuickXR01.TabIndex = 1
        Me.optQuickXR01.Text = "Current Year (XR)"
        Me.optQuickXR01.UseVisualStyleBackColor = True
        '
        'btnQuickARS01
        '
        Me.btnQuickARS01.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnQuickARS01.Location = New System.Drawing.Point(331, 12)
        Me.btnQuickARS01.Name = "btnQuickARS01"
        Me.btnQuickARS01.Size = New System.Drawing.Size(90, 51)
        Me.btnQuickARS01.TabIndex = 4
        Me.btnQuickARS01.Text = "Quick Change"
        Me.btnQuickARS01.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(165, 20)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(104, 13)
        Me.Label51.TabIndex = 2
        Me.Label51.Text = "Receivable Number:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'qtbQuickARS01
        '
        Me.qtbQuickARS01.AllowNegativeNumbers = False
        Me.qtbQuickARS01.AssociateLabel = Nothing
        Me.qtbQuickARS01.AssociateLabelAutoSize = True
        Me.qtbQuickARS01.AssociateLabelHighlightOnFocus = True
        Me.qtbQuickARS01.AssociateLabelPadding = 5
        Me.qtbQuickARS01.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtbQuickARS01.AssociateLabelText = "Receivable Number:"
        Me.qtbQuickARS01.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbQuickARS01.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbQuickARS01.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbQuickARS01.ChangeBackColorOnFocus = True
        Me.qtbQuickARS01.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NewContType
        Me.qtbQuickARS01.Editable = True
        Me.qtbQuickARS01.EnforceLowerCase = False
        Me.qtbQuickARS01.EnforceNormalCase = False
        Me.qtbQuickARS01.EnforceUpperCase = False
        Me.qtbQuickARS01.HasAssociateLabel = False
        Me.qtbQuickARS01.Location = New System.Drawing.Point(170, 41)
        Me.qtbQuickARS01.MaxLength = 6
        Me.qtbQuickARS01.MoneyPrecision = 2
        Me.qtbQuickARS01.Name = "qtbQuickARS01"
        Me.qtbQuickARS01.Size = New System.Drawing.Size(105, 20)
        Me.qtbQuickARS01.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbQuickARS01.StripTabsFromClipboardText = True
        Me.qtbQuickARS01.TabIndex = 3
        '
        'ARS010qdteToDate
        '
        Me.ARS010qdteToDate.AssociateLabel = Nothing
        Me.ARS010qdteToDate.AssociateLabelAutoSize = False
        Me.ARS010qdteToDate.AssociateLabelHighlightOnFocus = False
        Me.ARS010qdteToDate.AssociateLabelPadding = 0
        Me.ARS010qdteToDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qdteToDate.AssociateLabelText = Nothing
        Me.ARS010qdteToDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.ARS010qdteToDate.ChangeBackColorOnFocus = True
        Me.ARS010qdteToDate.CustomFormat = "MM/dd/yyyy"
        Me.ARS010qdteToDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.NowDate
        Me.ARS010qdteToDate.DateOnScreen = New Date(2007, 4, 4, 0, 0, 0, 0)
        Me.ARS010qdteToDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMddyyyy
        Me.ARS010qdteToDate.Editable = True
        Me.ARS010qdteToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ARS010qdteToDate.HasAssociateLabel = False
        Me.ARS010qdteToDate.Location = New System.Drawing.Point(282, 135)
        Me.ARS010qdteToDate.Name = "ARS010qdteToDate"
        Me.ARS010qdteToDate.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qdteToDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DateTimePicker
        Me.ARS010qdteToDate.TabIndex = 16
        Me.ARS010qdteToDate.TabStop = False
        Me.ARS010qdteToDate.Value = New Date(2007, 4, 4, 0, 0, 0, 0)
        '
        'ARS010qdteFromDate
        '
        Me.ARS010qdteFromDate.AssociateLabel = Nothing
        Me.ARS010qdteFromDate.AssociateLabelAutoSize = False
        Me.ARS010qdteFromDate.AssociateLabelHighlightOnFocus = False
        Me.ARS010qdteFromDate.AssociateLabelPadding = 0
        Me.ARS010qdteFromDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qdteFromDate.AssociateLabelText = Nothing
        Me.ARS010qdteFromDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.ARS010qdteFromDate.ChangeBackColorOnFocus = True
        Me.ARS010qdteFromDate.CustomFormat = "MM/dd/yyyy"
        Me.ARS010qdteFromDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.NowDate
        Me.ARS010qdteFromDate.DateOnScreen = New Date(2007, 4, 4, 0, 0, 0, 0)
        Me.ARS010qdteFromDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMddyyyy
        Me.ARS010qdteFromDate.Editable = True
        Me.ARS010qdteFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ARS010qdteFromDate.HasAssociateLabel = False
        Me.ARS010qdteFromDate.Location = New System.Drawing.Point(153, 135)
        Me.ARS010qdteFromDate.Name = "ARS010qdteFromDate"
        Me.ARS010qdteFromDate.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qdteFromDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DateTimePicker
        Me.ARS010qdteFromDate.TabIndex = 15
        Me.ARS010qdteFromDate.TabStop = False
        Me.ARS010qdteFromDate.Value = New Date(2007, 4, 4, 0, 0, 0, 0)
        '
        'ARS010chkViaRevenue
        '
        Me.ARS010chkViaRevenue.AutoSize = True
        Me.ARS010chkViaRevenue.Location = New System.Drawing.Point(398, 47)
        Me.ARS010chkViaRevenue.Name = "ARS010chkViaRevenue"
        Me.ARS010chkViaRevenue.Size = New System.Drawing.Size(70, 17)
        Me.ARS010chkViaRevenue.TabIndex = 10
        Me.ARS010chkViaRevenue.Text = "Revenue"
        Me.ARS010chkViaRevenue.UseVisualStyleBackColor = True
        '
        'ARS010chkViaReserve
        '
        Me.ARS010chkViaReserve.AutoSize = True
        Me.ARS010chkViaReserve.Location = New System.Drawing.Point(309, 46)
        Me.ARS010chkViaReserve.Name = "ARS010chkViaReserve"
        Me.ARS010chkViaReserve.Size = New System.Drawing.Size(66, 17)
        Me.ARS010chkViaReserve.TabIndex = 9
        Me.ARS010chkViaReserve.Text = "Reserve"
        Me.ARS010chkViaReserve.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(271, 47)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(25, 13)
        Me.Label50.TabIndex = 8
        Me.Label50.Text = "Via:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 164)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 21)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Reference:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 21)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Date:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS010_lbl_Type
        '
        Me.ARS010_lbl_Type.Location = New System.Drawing.Point(10, 22)
        Me.ARS010_lbl_Type.Name = "ARS010_lbl_Type"
        Me.ARS010_lbl_Type.Size = New System.Drawing.Size(114, 21)
        Me.ARS010_lbl_Type.TabIndex = 5
        Me.ARS010_lbl_Type.Text = "Receivable Type:"
        Me.ARS010_lbl_Type.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS010chkTypeAR
        '
        Me.ARS010chkTypeAR.AutoSize = True
        Me.ARS010chkTypeAR.Editable = True
        Me.ARS010chkTypeAR.Location = New System.Drawing.Point(130, 22)
        Me.ARS010chkTypeAR.Name = "ARS010chkTypeAR"
        Me.ARS010chkTypeAR.Size = New System.Drawing.Size(220, 17)
        Me.ARS010chkTypeAR.TabIndex = 6
        Me.ARS010chkTypeAR.Text = "Accrual (AR to be Received in FY ####)"
        Me.ARS010chkTypeAR.UseVisualStyleBackColor = True
        '
        'ARS010chkTypeXR
        '
        Me.ARS010chkTypeXR.AutoSize = True
        Me.ARS010chkTypeXR.Editable = True
        Me.ARS010chkTypeXR.Location = New System.Drawing.Point(130, 45)
        Me.ARS010chkTypeXR.Name = "ARS010chkTypeXR"
        Me.ARS010chkTypeXR.Size = New System.Drawing.Size(109, 17)
        Me.ARS010chkTypeXR.TabIndex = 7
        Me.ARS010chkTypeXR.Text = "Current Year (XR)"
        Me.ARS010chkTypeXR.UseVisualStyleBackColor = True
        '
        'ARS010qtxtToRecNum
        '
        Me.ARS010qtxtToRecNum.AllowNegativeNumbers = False
        Me.ARS010qtxtToRecNum.AssociateLabel = Nothing
        Me.ARS010qtxtToRecNum.AssociateLabelAutoSize = True
        Me.ARS010qtxtToRecNum.AssociateLabelHighlightOnFocus = True
        Me.ARS010qtxtToRecNum.AssociateLabelPadding = 5
        Me.ARS010qtxtToRecNum.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qtxtToRecNum.AssociateLabelText = "-"
        Me.ARS010qtxtToRecNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtToRecNum.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtToRecNum.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qtxtToRecNum.ChangeBackColorOnFocus = True
        Me.ARS010qtxtToRecNum.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NewContType
        Me.ARS010qtxtToRecNum.Editable = True
        Me.ARS010qtxtToRecNum.EnforceLowerCase = False
        Me.ARS010qtxtToRecNum.EnforceNormalCase = False
        Me.ARS010qtxtToRecNum.EnforceUpperCase = False
        Me.ARS010qtxtToRecNum.HasAssociateLabel = False
        Me.ARS010qtxtToRecNum.Location = New System.Drawing.Point(282, 109)
        Me.ARS010qtxtToRecNum.MaxLength = 6
        Me.ARS010qtxtToRecNum.MoneyPrecision = 2
        Me.ARS010qtxtToRecNum.Name = "ARS010qtxtToRecNum"
        Me.ARS010qtxtToRecNum.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qtxtToRecNum.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS010qtxtToRecNum.StripTabsFromClipboardText = True
        Me.ARS010qtxtToRecNum.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(142, 21)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Description:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS010qtxtToReference
        '
        Me.ARS010qtxtToReference.AllowNegativeNumbers = False
        Me.ARS010qtxtToReference.AssociateLabel = Nothing
        Me.ARS010qtxtToReference.AssociateLabelAutoSize = True
        Me.ARS010qtxtToReference.AssociateLabelHighlightOnFocus = True
        Me.ARS010qtxtToReference.AssociateLabelPadding = 5
        Me.ARS010qtxtToReference.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qtxtToReference.AssociateLabelText = "-"
        Me.ARS010qtxtToReference.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtToReference.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtToReference.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qtxtToReference.ChangeBackColorOnFocus = True
        Me.ARS010qtxtToReference.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NewContType
        Me.ARS010qtxtToReference.Editable = True
        Me.ARS010qtxtToReference.EnforceLowerCase = False
        Me.ARS010qtxtToReference.EnforceNormalCase = False
        Me.ARS010qtxtToReference.EnforceUpperCase = False
        Me.ARS010qtxtToReference.HasAssociateLabel = False
        Me.ARS010qtxtToReference.Location = New System.Drawing.Point(282, 161)
        Me.ARS010qtxtToReference.MaxLength = 6
        Me.ARS010qtxtToReference.MoneyPrecision = 2
        Me.ARS010qtxtToReference.Name = "ARS010qtxtToReference"
        Me.ARS010qtxtToReference.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qtxtToReference.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS010qtxtToReference.StripTabsFromClipboardText = True
        Me.ARS010qtxtToReference.TabIndex = 19
        '
        'ARS010_rbn_Cur_Year
        '
        Me.ARS010_rbn_Cur_Year.AutoSize = True
        Me.ARS010_rbn_Cur_Year.Location = New System.Drawing.Point(22, -62)
        Me.ARS010_rbn_Cur_Year.Name = "ARS010_rbn_Cur_Year"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
