<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings1))
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.tsbSaveandExit = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancel = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.tsStatus = New System.Windows.Forms.StatusStrip()
        Me.tslStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tspStatus = New System.Windows.Forms.ToolStripProgressBar()
        Me.tsbOption = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslOption = New System.Windows.Forms.ToolStripStatusLabel()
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
        Me.mnuPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.stStatus = New System.Windows.Forms.StatusStrip()
        Me.tslUserSec = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkARS010ViaReserve = New System.Windows.Forms.CheckBox()
        Me.rdoARS010XR = New System.Windows.Forms.RadioButton()
        Me.rdoARS010AR = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkARS010SearchRevenue = New System.Windows.Forms.CheckBox()
        Me.chkARS010SearchAR = New System.Windows.Forms.CheckBox()
        Me.chkARS010SearchReserve = New System.Windows.Forms.CheckBox()
        Me.chkARS010SearchXR = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.chkARS020SearchRevenue = New System.Windows.Forms.CheckBox()
        Me.chkARS020SearchAR = New System.Windows.Forms.CheckBox()
        Me.chkARS020SearchReserve = New System.Windows.Forms.CheckBox()
        Me.chkARS020SearchXR = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdoDefaultPost = New System.Windows.Forms.RadioButton()
        Me.rdoDefaultSetup = New System.Windows.Forms.RadioButton()
        Me.tsMain.SuspendLayout()
        Me.tsStatus.SuspendLayout()
        CType(Me.dsDistrict, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuMain.SuspendLayout()
        Me.stStatus.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMain
        '
        Me.tsMain.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandExit, Me.tsbCancel, Me.tsbPrintScreen})
        Me.tsMain.Location = New System.Drawing.Point(0, 24)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(637, 31)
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
        Me.tsbSaveandExit.ToolTipText = "Return Data [F2]"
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
        'tsStatus
        '
        Me.tsStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.tsStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatus, Me.tspStatus, Me.tsbOption, Me.tslOption})
        Me.tsStatus.Location = New System.Drawing.Point(0, 55)
        Me.tsStatus.Name = "tsStatus"
        Me.tsStatus.Size = New System.Drawing.Size(637, 22)
        Me.tsStatus.TabIndex = 13
        Me.tsStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(620, 17)
        Me.tslStatus.Spring = True
        Me.tslStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.mnuMain.Size = New System.Drawing.Size(637, 24)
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
        Me.mnuExit.Size = New System.Drawing.Size(128, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.mnuSaveandExit, Me.mnuPrintScreen})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(56, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(165, 6)
        '
        'mnuSaveandExit
        '
        Me.mnuSaveandExit.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuSaveandExit.Name = "mnuSaveandExit"
        Me.mnuSaveandExit.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuSaveandExit.Size = New System.Drawing.Size(168, 22)
        Me.mnuSaveandExit.Text = "Return Data"
        '
        'mnuPrintScreen
        '
        Me.mnuPrintScreen.Name = "mnuPrintScreen"
        Me.mnuPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuPrintScreen.Size = New System.Drawing.Size(168, 22)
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
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'stStatus
        '
        Me.stStatus.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.stStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslUserSec, Me.tslInfo, Me.tslDate, Me.tslTime})
        Me.stStatus.Location = New System.Drawing.Point(0, 346)
        Me.stStatus.Name = "stStatus"
        Me.stStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.stStatus.ShowItemToolTips = True
        Me.stStatus.Size = New System.Drawing.Size(637, 22)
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
        Me.tslUserSec.Size = New System.Drawing.Size(212, 17)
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
        Me.tslInfo.Size = New System.Drawing.Size(136, 17)
        Me.tslInfo.Text = "ToolStripStatusLabel2"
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
        Me.tslDate.Size = New System.Drawing.Size(136, 17)
        Me.tslDate.Text = "ToolStripStatusLabel1"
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
        Me.tslTime.Size = New System.Drawing.Size(136, 17)
        Me.tslTime.Text = "ToolStripStatusLabel1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(17, 143)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(376, 163)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Setup Receivables - AR/XR (ARS010/11)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkARS010ViaReserve)
        Me.GroupBox4.Controls.Add(Me.rdoARS010XR)
        Me.GroupBox4.Controls.Add(Me.rdoARS010AR)
        Me.GroupBox4.Location = New System.Drawing.Point(194, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 127)
        Me.GroupBox4.TabIndex = 24
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Maintenance"
        '
        'chkARS010ViaReserve
        '
        Me.chkARS010ViaReserve.AutoSize = True
        Me.chkARS010ViaReserve.Location = New System.Drawing.Point(40, 68)
        Me.chkARS010ViaReserve.Name = "chkARS010ViaReserve"
        Me.chkARS010ViaReserve.Size = New System.Drawing.Size(88, 17)
        Me.chkARS010ViaReserve.TabIndex = 2
        Me.chkARS010ViaReserve.Text = "Via Reserve"
        Me.chkARS010ViaReserve.UseVisualStyleBackColor = True
        '
        'rdoARS010XR
        '
        Me.rdoARS010XR.AutoSize = True
        Me.rdoARS010XR.Location = New System.Drawing.Point(20, 45)
        Me.rdoARS010XR.Name = "rdoARS010XR"
        Me.rdoARS010XR.Size = New System.Drawing.Size(108, 17)
        Me.rdoARS010XR.TabIndex = 1
        Me.rdoARS010XR.TabStop = True
        Me.rdoARS010XR.Text = "Current Year (XR)"
        Me.rdoARS010XR.UseVisualStyleBackColor = True
        '
        'rdoARS010AR
        '
        Me.rdoARS010AR.AutoSize = True
        Me.rdoARS010AR.Location = New System.Drawing.Point(19, 22)
        Me.rdoARS010AR.Name = "rdoARS010AR"
        Me.rdoARS010AR.Size = New System.Drawing.Size(85, 17)
        Me.rdoARS010AR.TabIndex = 0
        Me.rdoARS010AR.TabStop = True
        Me.rdoARS010AR.Text = "Accrual (AR)"
        Me.rdoARS010AR.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkARS010SearchRevenue)
        Me.GroupBox1.Controls.Add(Me.chkARS010SearchAR)
        Me.GroupBox1.Controls.Add(Me.chkARS010SearchReserve)
        Me.GroupBox1.Controls.Add(Me.chkARS010SearchXR)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 127)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter"
        '
        'chkARS010SearchRevenue
        '
        Me.chkARS010SearchRevenue.AutoSize = True
        Me.chkARS010SearchRevenue.Location = New System.Drawing.Point(43, 90)
        Me.chkARS010SearchRevenue.Name = "chkARS010SearchRevenue"
        Me.chkARS010SearchRevenue.Size = New System.Drawing.Size(88, 17)
        Me.chkARS010SearchRevenue.TabIndex = 3
        Me.chkARS010SearchRevenue.Text = "Via Revenue"
        Me.chkARS010SearchRevenue.UseVisualStyleBackColor = True
        '
        'chkARS010SearchAR
        '
        Me.chkARS010SearchAR.AutoSize = True
        Me.chkARS010SearchAR.Location = New System.Drawing.Point(22, 23)
        Me.chkARS010SearchAR.Name = "chkARS010SearchAR"
        Me.chkARS010SearchAR.Size = New System.Drawing.Size(86, 17)
        Me.chkARS010SearchAR.TabIndex = 0
        Me.chkARS010SearchAR.Text = "Accrual (AR)"
        Me.chkARS010SearchAR.UseVisualStyleBackColor = True
        '
        'chkARS010SearchReserve
        '
        Me.chkARS010SearchReserve.AutoSize = True
        Me.chkARS010SearchReserve.Location = New System.Drawing.Point(43, 69)
        Me.chkARS010SearchReserve.Name = "chkARS010SearchReserve"
        Me.chkARS010SearchReserve.Size = New System.Drawing.Size(84, 17)
        Me.chkARS010SearchReserve.TabIndex = 2
        Me.chkARS010SearchReserve.Text = "Via Reserve"
        Me.chkARS010SearchReserve.UseVisualStyleBackColor = True
        '
        'chkARS010SearchXR
        '
        Me.chkARS010SearchXR.AutoSize = True
        Me.chkARS010SearchXR.Location = New System.Drawing.Point(22, 46)
        Me.chkARS010SearchXR.Name = "chkARS010SearchXR"
        Me.chkARS010SearchXR.Size = New System.Drawing.Size(109, 17)
        Me.chkARS010SearchXR.TabIndex = 1
        Me.chkARS010SearchXR.Text = "Current Year (XR)"
        Me.chkARS010SearchXR.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GroupBox10)
        Me.GroupBox6.Location = New System.Drawing.Point(410, 143)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(213, 163)
        Me.GroupBox6.TabIndex = 24
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Post Receipts - AR/RR (ARS020/21)"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.chkARS020SearchRevenue)
        Me.GroupBox10.Controls.Add(Me.chkARS020SearchAR)
        Me.GroupBox10.Controls.Add(Me.chkARS020SearchReserve)
        Me.GroupBox10.Controls.Add(Me.chkARS020SearchXR)
        Me.GroupBox10.Location = New System.Drawing.Point(18, 19)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(160, 127)
        Me.GroupBox10.TabIndex = 22
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Filter"
        '
        'chkARS020SearchRevenue
        '
        Me.chkARS020SearchRevenue.AutoSize = True
        Me.chkARS020SearchRevenue.Location = New System.Drawing.Point(40, 90)
        Me.chkARS020SearchRevenue.Name = "chkARS020SearchRevenue"
        Me.chkARS020SearchRevenue.Size = New System.Drawing.Size(88, 17)
        Me.chkARS020SearchRevenue.TabIndex = 3
        Me.chkARS020SearchRevenue.Text = "Via Revenue"
        Me.chkARS020SearchRevenue.UseVisualStyleBackColor = True
        '
        'chkARS020SearchAR
        '
        Me.chkARS020SearchAR.AutoSize = True
        Me.chkARS020SearchAR.Location = New System.Drawing.Point(20, 23)
        Me.chkARS020SearchAR.Name = "chkARS020SearchAR"
        Me.chkARS020SearchAR.Size = New System.Drawing.Size(86, 17)
        Me.chkARS020SearchAR.TabIndex = 0
        Me.chkARS020SearchAR.Text = "Accrual (AR)"
        Me.chkARS020SearchAR.UseVisualStyleBackColor = True
        '
        'chkARS020SearchReserve
        '
        Me.chkARS020SearchReserve.AutoSize = True
        Me.chkARS020SearchReserve.Location = New System.Drawing.Point(40, 69)
        Me.chkARS020SearchReserve.Name = "chkARS020SearchReserve"
        Me.chkARS020SearchReserve.Size = New System.Drawing.Size(84, 17)
        Me.chkARS020SearchReserve.TabIndex = 2
        Me.chkARS020SearchReserve.Text = "Via Reserve"
        Me.chkARS020SearchReserve.UseVisualStyleBackColor = True
        '
        'chkARS020SearchXR
        '
        Me.chkARS020SearchXR.AutoSize = True
        Me.chkARS020SearchXR.Location = New System.Drawing.Point(20, 46)
        Me.chkARS020SearchXR.Name = "chkARS020SearchXR"
        Me.chkARS020SearchXR.Size = New System.Drawing.Size(109, 17)
        Me.chkARS020SearchXR.TabIndex = 1
        Me.chkARS020SearchXR.Text = "Current Year (XR)"
        Me.chkARS020SearchXR.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdoDefaultPost)
        Me.GroupBox2.Controls.Add(Me.rdoDefaultSetup)
        Me.GroupBox2.Location = New System.Drawing.Point(17, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(605, 48)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Default Start Tab"
        '
        'rdoDefaultPost
        '
        Me.rdoDefaultPost.AutoSize = True
        Me.rdoDefaultPost.Location = New System.Drawing.Point(264, 19)
        Me.rdoDefaultPost.Name = "rdoDefaultPost"
        Me.rdoDefaultPost.Size = New System.Drawing.Size(202, 17)
        Me.rdoDefaultPost.TabIndex = 1
        Me.rdoDefaultPost.TabStop = True
        Me.rdoDefaultPost.Text = "Post Receipts - AR/RR (ARS020/21)"
        Me.rdoDefaultPost.UseVisualStyleBackColor = True
        '
        'rdoDefaultSetup
        '
        Me.rdoDefaultSetup.AutoSize = True
        Me.rdoDefaultSetup.Location = New System.Drawing.Point(18, 19)
        Me.rdoDefaultSetup.Name = "rdoDefaultSetup"
        Me.rdoDefaultSetup.Size = New System.Drawing.Size(225, 17)
        Me.rdoDefaultSetup.TabIndex = 0
        Me.rdoDefaultSetup.TabStop = True
        Me.rdoDefaultSetup.Text = "Setup Receivables - AR/XR (ARS010/11)"
        Me.rdoDefaultSetup.UseVisualStyleBackColor = True
        '
        'frmSettings1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 366)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.stStatus)
        Me.Controls.Add(Me.tsStatus)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.mnuMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(643, 400)
        Me.MinimumSize = New System.Drawing.Size(643, 400)
        Me.Name = "frmSettings1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "GLAR - Settings"
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.tsStatus.ResumeLayout(False)
        Me.tsStatus.PerformLayout()
        CType(Me.dsDistrict, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.stStatus.ResumeLayout(False)
        Me.stStatus.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSaveandExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tslStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tspStatus As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tmrStatus As System.Windows.Forms.Timer
    Friend WithEvents imgToolbar As System.Windows.Forms.ImageList
    Friend WithEvents dsDistrict As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSaveandExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tslUserSec As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbOption As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslOption As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoARS010XR As System.Windows.Forms.RadioButton
    Friend WithEvents rdoARS010AR As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents chkARS010ViaReserve As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkARS010SearchRevenue As System.Windows.Forms.CheckBox
    Friend WithEvents chkARS010SearchAR As System.Windows.Forms.CheckBox
    Friend WithEvents chkARS010SearchReserve As System.Windows.Forms.CheckBox
    Friend WithEvents chkARS010SearchXR As System.Windows.Forms.CheckBox
    Friend WithEvents chkARS020SearchRevenue As System.Windows.Forms.CheckBox
    Friend WithEvents chkARS020SearchAR As System.Windows.Forms.CheckBox
    Friend WithEvents chkARS020SearchReserve As System.Windows.Forms.CheckBox
    Friend WithEvents chkARS020SearchXR As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoDefaultPost As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDefaultSetup As System.Windows.Forms.RadioButton


End Class
