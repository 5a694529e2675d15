<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPostReceipt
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

    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip

    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents mnuSaveandExit As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mnuSaveandStay As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mnuCancel As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mnuPrintScreen As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents mnuPrev As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mnuNext As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    Friend WithEvents Label15 As System.Windows.Forms.Label

    Friend WithEvents Label14 As System.Windows.Forms.Label

    Friend WithEvents Label12 As System.Windows.Forms.Label

    Friend WithEvents Label11 As System.Windows.Forms.Label

    Friend WithEvents Label10 As System.Windows.Forms.Label

    Friend WithEvents Label9 As System.Windows.Forms.Label

    Friend WithEvents qtxtpLineNo As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents qnbrpDepositNo As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents rdoFinal As System.Windows.Forms.RadioButton

    Friend WithEvents rdoPartial As System.Windows.Forms.RadioButton

    Friend WithEvents qmnypOUAmount As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents qtxtpOUObject As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents qmnypAmount As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents lblAuditData As System.Windows.Forms.Label

    Friend WithEvents Label13 As System.Windows.Forms.Label

    Friend WithEvents lblARS010ERCurYear As System.Windows.Forms.Label

    Friend WithEvents qmnyRemaining As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents qmnyRecsToDate As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents Label8 As System.Windows.Forms.Label

    Friend WithEvents Label7 As System.Windows.Forms.Label

    Friend WithEvents Label6 As System.Windows.Forms.Label

    Friend WithEvents Label3 As System.Windows.Forms.Label

    Friend WithEvents Label5 As System.Windows.Forms.Label

    Friend WithEvents Label2 As System.Windows.Forms.Label

    Friend WithEvents Label1 As System.Windows.Forms.Label

    Friend WithEvents Label4 As System.Windows.Forms.Label

    Friend WithEvents chkRevenue As TELTANORSystem.GUI.Controls.TELTANORCheckBox

    Friend WithEvents qActAccount As TELTANORSystem.GUI.Controls.TELTANORAccountClassEditingControl

    Friend WithEvents ARS010_lbl_Type As System.Windows.Forms.Label

    Friend WithEvents qtxtPO As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents qtxtvendor As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents rdoTypeXR As System.Windows.Forms.RadioButton

    Friend WithEvents rdoTypeAccrual As System.Windows.Forms.RadioButton

    Friend WithEvents ARS010_lbl_Account As System.Windows.Forms.Label

    Friend WithEvents qtxtRcvObject As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents qtxtReference As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents qmnyAmount As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents qtxtRecNum As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents qtxtDesc As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents stStatus As System.Windows.Forms.StatusStrip

    Friend WithEvents tslTime As System.Windows.Forms.ToolStripStatusLabel

    Friend WithEvents tslDate As System.Windows.Forms.ToolStripStatusLabel

    Friend WithEvents tslInfo As System.Windows.Forms.ToolStripStatusLabel

    Friend WithEvents Label17 As System.Windows.Forms.Label

    Friend WithEvents Label16 As System.Windows.Forms.Label

    Friend WithEvents qtxtpDesc As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Friend WithEvents lblOUObject As System.Windows.Forms.Label

    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip

    Friend WithEvents tsbSaveandExit As System.Windows.Forms.ToolStripButton

    Friend WithEvents tsbSaveandStay As System.Windows.Forms.ToolStripButton

    Friend WithEvents tsbCancel As System.Windows.Forms.ToolStripButton

    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton

    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents tsbPrev As System.Windows.Forms.ToolStripButton

    Friend WithEvents tsbNext As System.Windows.Forms.ToolStripButton

    Friend WithEvents tsStatus As System.Windows.Forms.StatusStrip

    Friend WithEvents tslStatus As System.Windows.Forms.ToolStripStatusLabel

    Friend WithEvents tspStatus As System.Windows.Forms.ToolStripProgressBar

    Friend WithEvents tsbOption As System.Windows.Forms.ToolStripStatusLabel

    Friend WithEvents tslOption As System.Windows.Forms.ToolStripStatusLabel

    Friend WithEvents qdtedate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2

    Friend WithEvents qdtepDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2

    Friend WithEvents lblPostToFundsAwaitingDepositInsteadOfCash As System.Windows.Forms.Label

    Friend WithEvents qtbPostToFundsAwaitingDepositInsteadOfCash As TELTANORSystem.GUI.Controls.TELTANORTextBox

	Private WithEvents tslDirtyFlag As System.Windows.Forms.ToolStripStatusLabel

	Private WithEvents mnuDEVELOPER As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents tsmARSCTLGlobal As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents tsmARSCTLLogon As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents cmsStatus As System.Windows.Forms.ContextMenuStrip
	Private WithEvents cmsStatus_Copy As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents cmsStatus_Clear As System.Windows.Forms.ToolStripMenuItem

End Class
