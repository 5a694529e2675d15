' The receipts window (designer part): the expected receivable at the top, its receipts in
' qgrdPostRecs below. Text buttons only, so no resources.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPostReceipts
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInspect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.tsbAdd = New System.Windows.Forms.ToolStripButton()
        Me.tsbChange = New System.Windows.Forms.ToolStripButton()
        Me.tsbInspect = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbExit = New System.Windows.Forms.ToolStripButton()
        Me.tsStatus = New System.Windows.Forms.StatusStrip()
        Me.tslStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslOption = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblRecNum = New System.Windows.Forms.Label()
        Me.txtRecNum = New System.Windows.Forms.TextBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.lblRecsToDate = New System.Windows.Forms.Label()
        Me.txtRecsToDate = New System.Windows.Forms.TextBox()
        Me.lblRemaining = New System.Windows.Forms.Label()
        Me.txtRemaining = New System.Windows.Forms.TextBox()
        Me.qgrdPostRecs = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAmountRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOUAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOUObject = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDepositNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAuditDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAuditID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colArrIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.mnuMain.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.tsStatus.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.qgrdPostRecs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(760, 24)
        Me.mnuMain.TabIndex = 0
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
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.mnuChange, Me.mnuInspect, Me.mnuDelete})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(56, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuAdd
        '
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(152, 22)
        Me.mnuAdd.Text = "Add"
        '
        'mnuChange
        '
        Me.mnuChange.Name = "mnuChange"
        Me.mnuChange.Size = New System.Drawing.Size(152, 22)
        Me.mnuChange.Text = "Change"
        '
        'mnuInspect
        '
        Me.mnuInspect.Name = "mnuInspect"
        Me.mnuInspect.Size = New System.Drawing.Size(152, 22)
        Me.mnuInspect.Text = "Inspect"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(152, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAdd, Me.tsbChange, Me.tsbInspect, Me.tsbDelete, Me.ToolStripSeparator1, Me.tsbExit})
        Me.tsMain.Location = New System.Drawing.Point(0, 24)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(760, 25)
        Me.tsMain.TabIndex = 1
        Me.tsMain.Text = "ToolStrip1"
        '
        'tsbAdd
        '
        Me.tsbAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbAdd.Name = "tsbAdd"
        Me.tsbAdd.Text = "Add"
        Me.tsbAdd.ToolTipText = "Add a receipt"
        '
        'tsbChange
        '
        Me.tsbChange.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbChange.Name = "tsbChange"
        Me.tsbChange.Text = "Change"
        Me.tsbChange.ToolTipText = "Change the selected receipt"
        '
        'tsbInspect
        '
        Me.tsbInspect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbInspect.Name = "tsbInspect"
        Me.tsbInspect.Text = "Inspect"
        Me.tsbInspect.ToolTipText = "Inspect the selected receipt"
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.ToolTipText = "Delete the selected receipt"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbExit
        '
        Me.tsbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbExit.Name = "tsbExit"
        Me.tsbExit.Text = "Exit"
        Me.tsbExit.ToolTipText = "Close [F12]"
        '
        'tsStatus
        '
        Me.tsStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.tsStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatus, Me.tslOption})
        Me.tsStatus.Location = New System.Drawing.Point(0, 49)
        Me.tsStatus.Name = "tsStatus"
        Me.tsStatus.Size = New System.Drawing.Size(760, 22)
        Me.tsStatus.TabIndex = 2
        Me.tsStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(690, 17)
        Me.tslStatus.Spring = True
        Me.tslStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tslOption
        '
        Me.tslOption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslOption.Name = "tslOption"
        Me.tslOption.Size = New System.Drawing.Size(55, 17)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblRecNum)
        Me.GroupBox1.Controls.Add(Me.txtRecNum)
        Me.GroupBox1.Controls.Add(Me.lblType)
        Me.GroupBox1.Controls.Add(Me.txtType)
        Me.GroupBox1.Controls.Add(Me.lblDesc)
        Me.GroupBox1.Controls.Add(Me.txtDesc)
        Me.GroupBox1.Controls.Add(Me.lblAmount)
        Me.GroupBox1.Controls.Add(Me.txtAmount)
        Me.GroupBox1.Controls.Add(Me.lblRecsToDate)
        Me.GroupBox1.Controls.Add(Me.txtRecsToDate)
        Me.GroupBox1.Controls.Add(Me.lblRemaining)
        Me.GroupBox1.Controls.Add(Me.txtRemaining)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 76)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(748, 90)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Expected Receivable"
        '
        'lblRecNum
        '
        Me.lblRecNum.AutoSize = True
        Me.lblRecNum.Location = New System.Drawing.Point(10, 23)
        Me.lblRecNum.Name = "lblRecNum"
        Me.lblRecNum.Text = "Receivable No:"
        '
        'txtRecNum
        '
        Me.txtRecNum.Location = New System.Drawing.Point(110, 20)
        Me.txtRecNum.Name = "txtRecNum"
        Me.txtRecNum.ReadOnly = True
        Me.txtRecNum.Size = New System.Drawing.Size(80, 20)
        Me.txtRecNum.TabStop = False
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(210, 23)
        Me.lblType.Name = "lblType"
        Me.lblType.Text = "Type:"
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(255, 20)
        Me.txtType.Name = "txtType"
        Me.txtType.ReadOnly = True
        Me.txtType.Size = New System.Drawing.Size(40, 20)
        Me.txtType.TabStop = False
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Location = New System.Drawing.Point(320, 23)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Text = "Description:"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(400, 20)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.ReadOnly = True
        Me.txtDesc.Size = New System.Drawing.Size(330, 20)
        Me.txtDesc.TabStop = False
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(10, 58)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Text = "Amount:"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(110, 55)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.ReadOnly = True
        Me.txtAmount.Size = New System.Drawing.Size(110, 20)
        Me.txtAmount.TabStop = False
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRecsToDate
        '
        Me.lblRecsToDate.AutoSize = True
        Me.lblRecsToDate.Location = New System.Drawing.Point(240, 58)
        Me.lblRecsToDate.Name = "lblRecsToDate"
        Me.lblRecsToDate.Text = "Received to Date:"
        '
        'txtRecsToDate
        '
        Me.txtRecsToDate.Location = New System.Drawing.Point(350, 55)
        Me.txtRecsToDate.Name = "txtRecsToDate"
        Me.txtRecsToDate.ReadOnly = True
        Me.txtRecsToDate.Size = New System.Drawing.Size(110, 20)
        Me.txtRecsToDate.TabStop = False
        Me.txtRecsToDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRemaining
        '
        Me.lblRemaining.AutoSize = True
        Me.lblRemaining.Location = New System.Drawing.Point(480, 58)
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.Text = "Remaining:"
        '
        'txtRemaining
        '
        Me.txtRemaining.Location = New System.Drawing.Point(560, 55)
        Me.txtRemaining.Name = "txtRemaining"
        Me.txtRemaining.ReadOnly = True
        Me.txtRemaining.Size = New System.Drawing.Size(110, 20)
        Me.txtRemaining.TabStop = False
        Me.txtRemaining.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qgrdPostRecs
        '
        Me.qgrdPostRecs.AllowUserToAddRows = False
        Me.qgrdPostRecs.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Info
        Me.qgrdPostRecs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.qgrdPostRecs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.qgrdPostRecs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.qgrdPostRecs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdPostRecs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDate, Me.colPF, Me.colDesc, Me.colAmountRec, Me.colOUAmount, Me.colOUObject, Me.colDepositNo, Me.colAuditDate, Me.colAuditID, Me.colArrIndex})
        Me.qgrdPostRecs.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.qgrdPostRecs.Location = New System.Drawing.Point(6, 172)
        Me.qgrdPostRecs.MultiSelect = False
        Me.qgrdPostRecs.Name = "qgrdPostRecs"
        Me.qgrdPostRecs.ReadOnly = True
        Me.qgrdPostRecs.RowHeadersWidth = 40
        Me.qgrdPostRecs.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.qgrdPostRecs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.qgrdPostRecs.Size = New System.Drawing.Size(748, 240)
        Me.qgrdPostRecs.TabIndex = 4
        '
        'colDate .. colArrIndex, in the order of the C_GPRS_* positions (Declarations.vb)
        '
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "Date"
        Me.colPF.HeaderText = "P/F"
        Me.colPF.Name = "PF"
        Me.colDesc.HeaderText = "Description"
        Me.colDesc.Name = "Description"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmountRec.DefaultCellStyle = DataGridViewCellStyle2
        Me.colAmountRec.HeaderText = "Amount Rec'd"
        Me.colAmountRec.Name = "AmountRec"
        Me.colOUAmount.DefaultCellStyle = DataGridViewCellStyle2
        Me.colOUAmount.HeaderText = "Over/Under"
        Me.colOUAmount.Name = "OUAmount"
        Me.colOUObject.HeaderText = "O/U Objt"
        Me.colOUObject.Name = "OUObject"
        Me.colDepositNo.HeaderText = "Deposit No"
        Me.colDepositNo.Name = "DepositNo"
        Me.colAuditDate.HeaderText = "Audit Date"
        Me.colAuditDate.Name = "AuditDate"
        Me.colAuditID.HeaderText = "Audit ID"
        Me.colAuditID.Name = "AuditID"
        Me.colArrIndex.HeaderText = "ArrIndex"
        Me.colArrIndex.Name = "ArrIndex"
        Me.colArrIndex.Visible = False
        '
        'frmPostReceipts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 420)
        Me.Controls.Add(Me.qgrdPostRecs)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tsStatus)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.mnuMain)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmPostReceipts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GLAR - Post Receipts"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.tsStatus.ResumeLayout(False)
        Me.tsStatus.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.qgrdPostRecs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInspect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbChange As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbInspect As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tslStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslOption As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblRecNum As System.Windows.Forms.Label
    Friend WithEvents txtRecNum As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblRecsToDate As System.Windows.Forms.Label
    Friend WithEvents txtRecsToDate As System.Windows.Forms.TextBox
    Friend WithEvents lblRemaining As System.Windows.Forms.Label
    Friend WithEvents txtRemaining As System.Windows.Forms.TextBox
    Friend WithEvents qgrdPostRecs As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmountRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOUAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOUObject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDepositNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAuditDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAuditID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colArrIndex As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
