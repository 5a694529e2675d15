Partial Class frmMain
  Inherits System.Windows.Forms.Form

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponentPart5()
    Me.Label37.Location = New System.Drawing.Point(23, 259)
    Me.Label37.Name = "Label37"
    Me.Label37.Size = New System.Drawing.Size(167, 13)
    Me.Label37.TabIndex = 49
    Me.Label37.Text = "Established Receivables (Cur FY):"
    Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.QssTextBox13.AllowNegativeNumbers = False
    Me.QssTextBox13.AssociateLabelAutoSize = True
    Me.QssTextBox13.AssociateLabelHighlightOnFocus = True
    Me.QssTextBox13.AssociateLabelPadding = 5
    Me.QssTextBox13.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssTextBox13.AssociateLabelText = ""
    Me.QssTextBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox13.ChangeBackColorOnFocus = True
    Me.QssTextBox13.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Dollars
    Me.QssTextBox13.Editable = False
    Me.QssTextBox13.Enabled = False
    Me.QssTextBox13.EnforceLowerCase = False
    Me.QssTextBox13.EnforceNormalCase = False
    Me.QssTextBox13.EnforceUpperCase = False
    Me.QssTextBox13.HasAssociateLabel = True
    Me.QssTextBox13.Location = New System.Drawing.Point(367, 256)
    Me.QssTextBox13.MoneyPrecision = 2
    Me.QssTextBox13.Name = "QssTextBox13"
    Me.QssTextBox13.ReadOnly = True
    Me.QssTextBox13.Size = New System.Drawing.Size(107, 20)
    Me.QssTextBox13.StripTabsAndNewlinesFromClipboardText = False
    Me.QssTextBox13.StripTabsFromClipboardText = True
    Me.QssTextBox13.TabIndex = 46
    Me.QssTextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.QssTextBox14.AllowNegativeNumbers = False
    Me.QssTextBox14.AssociateLabelAutoSize = True
    Me.QssTextBox14.AssociateLabelHighlightOnFocus = True
    Me.QssTextBox14.AssociateLabelPadding = 5
    Me.QssTextBox14.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssTextBox14.AssociateLabelText = ""
    Me.QssTextBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox14.ChangeBackColorOnFocus = True
    Me.QssTextBox14.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Any
    Me.QssTextBox14.Editable = False
    Me.QssTextBox14.Enabled = False
    Me.QssTextBox14.EnforceLowerCase = False
    Me.QssTextBox14.EnforceNormalCase = False
    Me.QssTextBox14.EnforceUpperCase = False
    Me.QssTextBox14.HasAssociateLabel = True
    Me.QssTextBox14.Location = New System.Drawing.Point(214, 256)
    Me.QssTextBox14.MoneyPrecision = 2
    Me.QssTextBox14.Name = "QssTextBox14"
    Me.QssTextBox14.ReadOnly = True
    Me.QssTextBox14.Size = New System.Drawing.Size(107, 20)
    Me.QssTextBox14.StripTabsAndNewlinesFromClipboardText = False
    Me.QssTextBox14.StripTabsFromClipboardText = True
    Me.QssTextBox14.TabIndex = 45
    Me.QssTextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.GroupBox10.Controls.Add(Me.CheckBox1)
    Me.GroupBox10.Controls.Add(Me.CheckBox2)
    Me.GroupBox10.Controls.Add(Me.Label38)
    Me.GroupBox10.Controls.Add(Me.QssDateTimePicker5)
    Me.GroupBox10.Controls.Add(Me.QssAccountClassEditingControl2)
    Me.GroupBox10.Controls.Add(Me.QssDateTimePicker6)
    Me.GroupBox10.Controls.Add(Me.QssCheckBox3)
    Me.GroupBox10.Controls.Add(Me.QssCheckBox4)
    Me.GroupBox10.Controls.Add(Me.Label39)
    Me.GroupBox10.Controls.Add(Me.Label40)
    Me.GroupBox10.Controls.Add(Me.Label41)
    Me.GroupBox10.Controls.Add(Me.Label42)
    Me.GroupBox10.Controls.Add(Me.Label43)
    Me.GroupBox10.Controls.Add(Me.QssTextBox15)
    Me.GroupBox10.Controls.Add(Me.Label44)
    Me.GroupBox10.Controls.Add(Me.Label45)
    Me.GroupBox10.Controls.Add(Me.QssTextBox16)
    Me.GroupBox10.Controls.Add(Me.RadioButton5)
    Me.GroupBox10.Controls.Add(Me.RadioButton6)
    Me.GroupBox10.Controls.Add(Me.QssTextBox17)
    Me.GroupBox10.Controls.Add(Me.Label46)
    Me.GroupBox10.Controls.Add(Me.QssTextBox18)
    Me.GroupBox10.Controls.Add(Me.GroupBox11)
    Me.GroupBox10.Controls.Add(Me.Label49)
    Me.GroupBox10.Controls.Add(Me.QssTextBox21)
    Me.GroupBox10.Controls.Add(Me.QssTextBox22)
    Me.GroupBox10.Controls.Add(Me.QssComboBox1)
    Me.GroupBox10.Controls.Add(Me.QssTextBox23)
    Me.GroupBox10.Controls.Add(Me.QssTextBox24)
    Me.GroupBox10.Location = New System.Drawing.Point(6, 9)
    Me.GroupBox10.Name = "GroupBox10"
    Me.GroupBox10.Size = New System.Drawing.Size(898, 237)
    Me.GroupBox10.TabIndex = 41
    Me.GroupBox10.TabStop = False
    Me.GroupBox10.Text = "Filter"
    Me.Label38.AutoSize = True
    Me.Label38.Location = New System.Drawing.Point(597, 23)
    Me.Label38.Name = "Label38"
    Me.Label38.Size = New System.Drawing.Size(25, 13)
    Me.Label38.TabIndex = 124
    Me.Label38.Text = "Via:"
    Me.QssDateTimePicker5.AssociateLabel = Nothing
    Me.QssDateTimePicker5.AssociateLabelAutoSize = False
    Me.QssDateTimePicker5.AssociateLabelHighlightOnFocus = False
    Me.QssDateTimePicker5.AssociateLabelPadding = 0
    Me.QssDateTimePicker5.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssDateTimePicker5.AssociateLabelText = Nothing
    Me.QssDateTimePicker5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.QssDateTimePicker5.ChangeBackColorOnFocus = True
    Me.QssDateTimePicker5.CustomFormat = "MM/dd/yyyy"
    Me.QssDateTimePicker5.DateOnError = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDateOnErrorSpecs.Nothing_
    Me.QssDateTimePicker5.DateOnScreen = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.QssDateTimePicker5.DateTimeFormat = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDateTimeFormat.Default
    Me.QssDateTimePicker5.Editable = True
    Me.QssDateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.QssDateTimePicker5.HasAssociateLabel = False
    Me.QssDateTimePicker5.Location = New System.Drawing.Point(136, 100)
    Me.QssDateTimePicker5.Name = "QssDateTimePicker5"
    Me.QssDateTimePicker5.Size = New System.Drawing.Size(107, 20)
    Me.QssDateTimePicker5.Style = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDatePickerStyle.StandardVistaToLeft
    Me.QssDateTimePicker5.TabIndex = 4
    Me.QssDateTimePicker5.TabStop = False
    Me.QssDateTimePicker5.Value = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.QssAccountClassEditingControl2.AcctTitle = "Set Fields"
    Me.QssAccountClassEditingControl2.AllowDropList = True
    Me.QssAccountClassEditingControl2.AllowLookUp = True
    Me.QssAccountClassEditingControl2.AllowPseudo = True
    Me.QssAccountClassEditingControl2.AllowQuestionMark = True
    Me.QssAccountClassEditingControl2.AllowQuestionMarksHistory = False
    Me.QssAccountClassEditingControl2.AssociateLabelAutoSize = False
    Me.QssAccountClassEditingControl2.AssociateLabelHighlightOnFocus = True
    Me.QssAccountClassEditingControl2.AssociateLabelPadding = 5
    Me.QssAccountClassEditingControl2.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Top
    Me.QssAccountClassEditingControl2.AssociateLabelText = "Set Fields"
    Me.QssAccountClassEditingControl2.BackColor = System.Drawing.Color.White
    Me.QssAccountClassEditingControl2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssAccountClassEditingControl2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.QssAccountClassEditingControl2.ChangeBackColorOnFocus = True
    Me.QssAccountClassEditingControl2.ClipText = ""
    Me.QssAccountClassEditingControl2.DataName = "Account"
    Me.QssAccountClassEditingControl2.Editable = True
    Me.QssAccountClassEditingControl2.EditingControlDataGridView = Nothing
    Me.QssAccountClassEditingControl2.EditingControlFormattedValue = CType("", Object)
    Me.QssAccountClassEditingControl2.EditingControlRowIndex = 0
    Me.QssAccountClassEditingControl2.EditingControlValueChanged = True
    Me.QssAccountClassEditingControl2.FldCount = 0
    Me.QssAccountClassEditingControl2.FldPresetAllFields = ""
    Me.QssAccountClassEditingControl2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.QssAccountClassEditingControl2.FormattedText = ""
    Me.QssAccountClassEditingControl2.FormattingEnabled = True
    Me.QssAccountClassEditingControl2.GrowOnGotFocus = False
    Me.QssAccountClassEditingControl2.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
    Me.QssAccountClassEditingControl2.HasAssociateLabel = True
    Me.QssAccountClassEditingControl2.HeaderToolTip = "([Shift]+F1 for Help)"
    Me.QssAccountClassEditingControl2.IsMasterFile = False
    Me.QssAccountClassEditingControl2.Location = New System.Drawing.Point(152, 196)
    Me.QssAccountClassEditingControl2.Name = "QssAccountClassEditingControl2"
    Me.QssAccountClassEditingControl2.PromptChar = Global.Microsoft.VisualBasic.ChrW(95)
    Me.QssAccountClassEditingControl2.PseudoMode = False
    Me.QssAccountClassEditingControl2.SelLength = 0
    Me.QssAccountClassEditingControl2.SelStart = 0
    Me.QssAccountClassEditingControl2.Size = New System.Drawing.Size(338, 23)
    Me.QssAccountClassEditingControl2.TabIndex = 40
    Me.QssDateTimePicker6.AssociateLabel = Nothing
    Me.QssDateTimePicker6.AssociateLabelAutoSize = False
    Me.QssDateTimePicker6.AssociateLabelHighlightOnFocus = False
    Me.QssDateTimePicker6.AssociateLabelPadding = 0
    Me.QssDateTimePicker6.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssDateTimePicker6.AssociateLabelText = Nothing
    Me.QssDateTimePicker6.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.QssDateTimePicker6.ChangeBackColorOnFocus = True
    Me.QssDateTimePicker6.CustomFormat = "MM/dd/yyyy"
    Me.QssDateTimePicker6.DateOnError = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDateOnErrorSpecs.Nothing_
    Me.QssDateTimePicker6.DateOnScreen = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.QssDateTimePicker6.DateTimeFormat = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDateTimeFormat.Default
    Me.QssDateTimePicker6.Editable = True
    Me.QssDateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.QssDateTimePicker6.HasAssociateLabel = False
    Me.QssDateTimePicker6.Location = New System.Drawing.Point(265, 100)
    Me.QssDateTimePicker6.Name = "QssDateTimePicker6"
    Me.QssDateTimePicker6.Size = New System.Drawing.Size(107, 20)
    Me.QssDateTimePicker6.Style = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDatePickerStyle.StandardVistaToLeft
    Me.QssDateTimePicker6.TabIndex = 5
    Me.QssDateTimePicker6.TabStop = False
    Me.QssDateTimePicker6.Value = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.QssCheckBox3.AutoSize = True
    Me.QssCheckBox3.Editable = True
    Me.QssCheckBox3.Location = New System.Drawing.Point(136, 22)
    Me.QssCheckBox3.Name = "QssCheckBox3"
    Me.QssCheckBox3.Size = New System.Drawing.Size(187, 17)
    Me.QssCheckBox3.TabIndex = 0
    Me.QssCheckBox3.Text = "Accrual  (AR - Set up in FY ####)"
    Me.QssCheckBox3.UseVisualStyleBackColor = True
    Me.QssCheckBox4.AutoSize = True
    Me.QssCheckBox4.Editable = True
    Me.QssCheckBox4.Location = New System.Drawing.Point(136, 45)
    Me.QssCheckBox4.Name = "QssCheckBox4"
    Me.QssCheckBox4.Size = New System.Drawing.Size(109, 17)
    Me.QssCheckBox4.TabIndex = 1
    Me.QssCheckBox4.Text = "Current Year (XR)"
    Me.QssCheckBox4.UseVisualStyleBackColor = True
    Me.Label39.AutoSize = True
    Me.Label39.Location = New System.Drawing.Point(67, 155)
    Me.Label39.Name = "Label39"
    Me.Label39.Size = New System.Drawing.Size(63, 13)
    Me.Label39.TabIndex = 98
    Me.Label39.Text = "Description:"
    Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.Label40.AutoSize = True
    Me.Label40.Location = New System.Drawing.Point(70, 129)
    Me.Label40.Name = "Label40"
    Me.Label40.Size = New System.Drawing.Size(60, 13)
    Me.Label40.TabIndex = 97
    Me.Label40.Text = "Reference:"
    Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.Label41.AutoSize = True
    Me.Label41.Location = New System.Drawing.Point(26, 77)
    Me.Label41.Name = "Label41"
    Me.Label41.Size = New System.Drawing.Size(104, 13)
    Me.Label41.TabIndex = 95
    Me.Label41.Text = "Receivable Number:"
    Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.Label42.AutoSize = True
    Me.Label42.Location = New System.Drawing.Point(576, 103)
    Me.Label42.Name = "Label42"
    Me.Label42.Size = New System.Drawing.Size(46, 13)
    Me.Label42.TabIndex = 99
    Me.Label42.Text = "Amount:"
    Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.Label43.AutoSize = True
    Me.Label43.Location = New System.Drawing.Point(97, 103)
    Me.Label43.Name = "Label43"
    Me.Label43.Size = New System.Drawing.Size(33, 13)
    Me.Label43.TabIndex = 96
    Me.Label43.Text = "Date:"
    Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.QssTextBox15.AllowNegativeNumbers = False
    Me.QssTextBox15.AssociateLabelAutoSize = True
    Me.QssTextBox15.AssociateLabelHighlightOnFocus = True
    Me.QssTextBox15.AssociateLabelPadding = 5
    Me.QssTextBox15.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssTextBox15.AssociateLabelText = ""
    Me.QssTextBox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox15.ChangeBackColorOnFocus = True
    Me.QssTextBox15.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Alphanumerics
    Me.QssTextBox15.Editable = True
    Me.QssTextBox15.EnforceLowerCase = False
    Me.QssTextBox15.EnforceNormalCase = False
    Me.QssTextBox15.EnforceUpperCase = False
    Me.QssTextBox15.HasAssociateLabel = True
    Me.QssTextBox15.Location = New System.Drawing.Point(136, 126)
    Me.QssTextBox15.MaxLength = 6
    Me.QssTextBox15.MoneyPrecision = 2
    Me.QssTextBox15.Name = "QssTextBox15"
    Me.QssTextBox15.Size = New System.Drawing.Size(107, 20)
    Me.QssTextBox15.StripTabsAndNewlinesFromClipboardText = False
    Me.QssTextBox15.StripTabsFromClipboardText = True
    Me.QssTextBox15.TabIndex = 6
    Me.Label44.AutoSize = True
    Me.Label44.Location = New System.Drawing.Point(39, 22)
    Me.Label44.Name = "Label44"
    Me.Label44.Size = New System.Drawing.Size(91, 13)
    Me.Label44.TabIndex = 82
    Me.Label44.Text = "Receivable Type:"
    Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.Label45.AutoSize = True
    Me.Label45.Location = New System.Drawing.Point(509, 77)
    Me.Label45.Name = "Label45"
    Me.Label45.Size = New System.Drawing.Size(113, 13)
    Me.Label45.TabIndex = 114
    Me.Label45.Text = "Years back to include:"
    Me.QssTextBox16.AllowNegativeNumbers = False
    Me.QssTextBox16.AssociateLabelAutoSize = True
    Me.QssTextBox16.AssociateLabelHighlightOnFocus = True
    Me.QssTextBox16.AssociateLabelPadding = 5
    Me.QssTextBox16.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssTextBox16.AssociateLabelText = ""
    Me.QssTextBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox16.ChangeBackColorOnFocus = True
    Me.QssTextBox16.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Alphanumerics
    Me.QssTextBox16.Editable = True
    Me.QssTextBox16.EnforceLowerCase = False
    Me.QssTextBox16.EnforceNormalCase = False
    Me.QssTextBox16.EnforceUpperCase = False
    Me.QssTextBox16.HasAssociateLabel = True
    Me.QssTextBox16.Location = New System.Drawing.Point(265, 74)
    Me.QssTextBox16.MaxLength = 6
    Me.QssTextBox16.MoneyPrecision = 2
    Me.QssTextBox16.Name = "QssTextBox16"
    Me.QssTextBox16.Size = New System.Drawing.Size(107, 20)
    Me.QssTextBox16.StripTabsAndNewlinesFromClipboardText = False
    Me.QssTextBox16.StripTabsFromClipboardText = True
    Me.QssTextBox16.TabIndex = 3
    Me.RadioButton5.AutoSize = True
    Me.RadioButton5.Location = New System.Drawing.Point(22, -62)
    Me.RadioButton5.Name = "RadioButton5"
    Me.RadioButton5.Size = New System.Drawing.Size(184, 17)
    Me.RadioButton5.TabIndex = 31
    Me.RadioButton5.Text = "Update Current Year Receivables"
    Me.RadioButton5.UseVisualStyleBackColor = True
    Me.RadioButton6.AutoSize = True
    Me.RadioButton6.Location = New System.Drawing.Point(22, -85)
    Me.RadioButton6.Name = "RadioButton6"
    Me.RadioButton6.Size = New System.Drawing.Size(180, 17)
    Me.RadioButton6.TabIndex = 30
    Me.RadioButton6.Text = "Setup Receivables for Next Year"
    Me.RadioButton6.UseVisualStyleBackColor = True
    Me.QssTextBox17.AllowNegativeNumbers = False
    Me.QssTextBox17.AssociateLabelAutoSize = True
    Me.QssTextBox17.AssociateLabelHighlightOnFocus = True
    Me.QssTextBox17.AssociateLabelPadding = 5
    Me.QssTextBox17.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssTextBox17.AssociateLabelText = ""
    Me.QssTextBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox17.ChangeBackColorOnFocus = True
    Me.QssTextBox17.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Any
    Me.QssTextBox17.Editable = True
    Me.QssTextBox17.EnforceLowerCase = False
    Me.QssTextBox17.EnforceNormalCase = False
    Me.QssTextBox17.EnforceUpperCase = False
    Me.QssTextBox17.HasAssociateLabel = True
    Me.QssTextBox17.Location = New System.Drawing.Point(136, 152)
    Me.QssTextBox17.MaxLength = 30
    Me.QssTextBox17.MoneyPrecision = 2
    Me.QssTextBox17.Name = "QssTextBox17"
    Me.QssTextBox17.Size = New System.Drawing.Size(236, 20)
    Me.QssTextBox17.StripTabsAndNewlinesFromClipboardText = False
    Me.QssTextBox17.StripTabsFromClipboardText = True
    Me.QssTextBox17.TabIndex = 8
    Me.Label46.AutoSize = True
    Me.Label46.Location = New System.Drawing.Point(558, 129)
    Me.Label46.Name = "Label46"
    Me.Label46.Size = New System.Drawing.Size(64, 13)
    Me.Label46.TabIndex = 103
    Me.Label46.Text = "Rcv Object:"
    Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.QssTextBox18.AllowNegativeNumbers = False
    Me.QssTextBox18.AssociateLabelAutoSize = True
    Me.QssTextBox18.AssociateLabelHighlightOnFocus = True
    Me.QssTextBox18.AssociateLabelPadding = 5
    Me.QssTextBox18.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssTextBox18.AssociateLabelText = ""
    Me.QssTextBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox18.ChangeBackColorOnFocus = True
    Me.QssTextBox18.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Alphanumerics
    Me.QssTextBox18.Editable = True
    Me.QssTextBox18.EnforceLowerCase = False
    Me.QssTextBox18.EnforceNormalCase = False
    Me.QssTextBox18.EnforceUpperCase = False
    Me.QssTextBox18.HasAssociateLabel = True
    Me.QssTextBox18.Location = New System.Drawing.Point(265, 126)
    Me.QssTextBox18.MaxLength = 6
    Me.QssTextBox18.MoneyPrecision = 2
    Me.QssTextBox18.Name = "QssTextBox18"
    Me.QssTextBox18.Size = New System.Drawing.Size(107, 20)
    Me.QssTextBox18.StripTabsAndNewlinesFromClipboardText = False
    Me.QssTextBox18.StripTabsFromClipboardText = True
    Me.QssTextBox18.TabIndex = 7
    Me.GroupBox11.Controls.Add(Me.QssDateTimePicker7)
    Me.GroupBox11.Controls.Add(Me.Label47)
    Me.GroupBox11.Controls.Add(Me.QssDateTimePicker8)
    Me.GroupBox11.Controls.Add(Me.Label48)
    Me.GroupBox11.Controls.Add(Me.QssTextBox19)
    Me.GroupBox11.Controls.Add(Me.QssTextBox20)
    Me.GroupBox11.Location = New System.Drawing.Point(510, 146)
    Me.GroupBox11.Name = "GroupBox11"
    Me.GroupBox11.Size = New System.Drawing.Size(360, 73)
    Me.GroupBox11.TabIndex = 15
    Me.GroupBox11.TabStop = False
    Me.QssDateTimePicker7.AssociateLabel = Nothing
    Me.QssDateTimePicker7.AssociateLabelAutoSize = False
    Me.QssDateTimePicker7.AssociateLabelHighlightOnFocus = False
    Me.QssDateTimePicker7.AssociateLabelPadding = 0
    Me.QssDateTimePicker7.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssDateTimePicker7.AssociateLabelText = Nothing
    Me.QssDateTimePicker7.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.QssDateTimePicker7.ChangeBackColorOnFocus = True
    Me.QssDateTimePicker7.CustomFormat = "MM/dd/yyyy"
    Me.QssDateTimePicker7.DateOnError = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDateOnErrorSpecs.Nothing_
    Me.QssDateTimePicker7.DateOnScreen = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.QssDateTimePicker7.DateTimeFormat = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDateTimeFormat.Default
    Me.QssDateTimePicker7.Editable = True
    Me.QssDateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.QssDateTimePicker7.HasAssociateLabel = False
    Me.QssDateTimePicker7.Location = New System.Drawing.Point(118, 15)
    Me.QssDateTimePicker7.Name = "QssDateTimePicker7"
    Me.QssDateTimePicker7.Size = New System.Drawing.Size(106, 20)
    Me.QssDateTimePicker7.Style = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDatePickerStyle.StandardVistaToLeft
    Me.QssDateTimePicker7.TabIndex = 0
    Me.QssDateTimePicker7.TabStop = False
    Me.QssDateTimePicker7.Value = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.Label47.AutoSize = True
    Me.Label47.Location = New System.Drawing.Point(64, 45)
    Me.Label47.Name = "Label47"
    Me.Label47.Size = New System.Drawing.Size(48, 13)
    Me.Label47.TabIndex = 59
    Me.Label47.Text = "Audit ID:"
    Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.QssDateTimePicker8.AssociateLabel = Nothing
    Me.QssDateTimePicker8.AssociateLabelAutoSize = False
    Me.QssDateTimePicker8.AssociateLabelHighlightOnFocus = False
    Me.QssDateTimePicker8.AssociateLabelPadding = 0
    Me.QssDateTimePicker8.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssDateTimePicker8.AssociateLabelText = Nothing
    Me.QssDateTimePicker8.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.QssDateTimePicker8.ChangeBackColorOnFocus = True
    Me.QssDateTimePicker8.CustomFormat = "MM/dd/yyyy"
    Me.QssDateTimePicker8.DateOnError = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDateOnErrorSpecs.Nothing_
    Me.QssDateTimePicker8.DateOnScreen = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.QssDateTimePicker8.DateTimeFormat = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDateTimeFormat.Default
    Me.QssDateTimePicker8.Editable = True
    Me.QssDateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.QssDateTimePicker8.HasAssociateLabel = False
    Me.QssDateTimePicker8.Location = New System.Drawing.Point(247, 15)
    Me.QssDateTimePicker8.Name = "QssDateTimePicker8"
    Me.QssDateTimePicker8.Size = New System.Drawing.Size(107, 20)
    Me.QssDateTimePicker8.Style = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDatePickerStyle.StandardVistaToLeft
    Me.QssDateTimePicker8.TabIndex = 1
    Me.QssDateTimePicker8.TabStop = False
    Me.QssDateTimePicker8.Value = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.Label48.AutoSize = True
    Me.Label48.Location = New System.Drawing.Point(52, 19)
    Me.Label48.Name = "Label48"
    Me.Label48.Size = New System.Drawing.Size(60, 13)
    Me.Label48.TabIndex = 58
    Me.Label48.Text = "Audit Date:"
    Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.QssTextBox19.AllowNegativeNumbers = False
    Me.QssTextBox19.AssociateLabelAutoSize = True
    Me.QssTextBox19.AssociateLabelHighlightOnFocus = True
    Me.QssTextBox19.AssociateLabelPadding = 5
    Me.QssTextBox19.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssTextBox19.AssociateLabelText = ""
    Me.QssTextBox19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox19.ChangeBackColorOnFocus = True
    Me.QssTextBox19.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Any
    Me.QssTextBox19.Editable = True
    Me.QssTextBox19.EnforceLowerCase = False
    Me.QssTextBox19.EnforceNormalCase = False
    Me.QssTextBox19.EnforceUpperCase = False
    Me.QssTextBox19.HasAssociateLabel = True
    Me.QssTextBox19.Location = New System.Drawing.Point(247, 41)
    Me.QssTextBox19.MaxLength = 4
    Me.QssTextBox19.MoneyPrecision = 2
    Me.QssTextBox19.Name = "QssTextBox19"
    Me.QssTextBox19.Size = New System.Drawing.Size(107, 20)
    Me.QssTextBox19.StripTabsAndNewlinesFromClipboardText = False
    Me.QssTextBox19.StripTabsFromClipboardText = True
    Me.QssTextBox19.TabIndex = 3
    Me.QssTextBox20.AllowNegativeNumbers = False
    Me.QssTextBox20.AssociateLabelAutoSize = True
    Me.QssTextBox20.AssociateLabelHighlightOnFocus = True
    Me.QssTextBox20.AssociateLabelPadding = 5
    Me.QssTextBox20.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssTextBox20.AssociateLabelText = ""
    Me.QssTextBox20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox20.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox20.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox20.ChangeBackColorOnFocus = True
    Me.QssTextBox20.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Any
    Me.QssTextBox20.Editable = True
    Me.QssTextBox20.EnforceLowerCase = False
    Me.QssTextBox20.EnforceNormalCase = False
    Me.QssTextBox20.EnforceUpperCase = False
    Me.QssTextBox20.HasAssociateLabel = True
    Me.QssTextBox20.Location = New System.Drawing.Point(118, 41)
    Me.QssTextBox20.MaxLength = 4
    Me.QssTextBox20.MoneyPrecision = 2
    Me.QssTextBox20.Name = "QssTextBox20"
    Me.QssTextBox20.Size = New System.Drawing.Size(107, 20)
    Me.QssTextBox20.StripTabsAndNewlinesFromClipboardText = False
    Me.QssTextBox20.StripTabsFromClipboardText = True
    Me.QssTextBox20.TabIndex = 2
    Me.Label49.AutoSize = True
    Me.Label49.Location = New System.Drawing.Point(80, 200)
    Me.Label49.Name = "Label49"
    Me.Label49.Size = New System.Drawing.Size(50, 13)
    Me.Label49.TabIndex = 41
    Me.Label49.Text = "Account:"
    Me.QssTextBox21.AllowNegativeNumbers = False
    Me.QssTextBox21.AssociateLabelAutoSize = True
    Me.QssTextBox21.AssociateLabelHighlightOnFocus = True
    Me.QssTextBox21.AssociateLabelPadding = 5
    Me.QssTextBox21.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssTextBox21.AssociateLabelText = ""
    Me.QssTextBox21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox21.ChangeBackColorOnFocus = True
    Me.QssTextBox21.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Alphanumerics
    Me.QssTextBox21.Editable = True
    Me.QssTextBox21.EnforceLowerCase = False
    Me.QssTextBox21.EnforceNormalCase = False
    Me.QssTextBox21.EnforceUpperCase = False
    Me.QssTextBox21.HasAssociateLabel = True
    Me.QssTextBox21.Location = New System.Drawing.Point(136, 74)
    Me.QssTextBox21.MaxLength = 6
    Me.QssTextBox21.MoneyPrecision = 2
    Me.QssTextBox21.Name = "QssTextBox21"
    Me.QssTextBox21.Size = New System.Drawing.Size(107, 20)
    Me.QssTextBox21.StripTabsAndNewlinesFromClipboardText = False
    Me.QssTextBox21.StripTabsFromClipboardText = True
    Me.QssTextBox21.TabIndex = 2
    Me.QssTextBox22.AllowNegativeNumbers = False
    Me.QssTextBox22.AssociateLabel = Nothing
    Me.QssTextBox22.AssociateLabelAutoSize = True
    Me.QssTextBox22.AssociateLabelHighlightOnFocus = True
    Me.QssTextBox22.AssociateLabelPadding = 5
    Me.QssTextBox22.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssTextBox22.AssociateLabelText = "Rcv Object:"
    Me.QssTextBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox22.ChangeBackColorOnFocus = True
    Me.QssTextBox22.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Alphanumerics
    Me.QssTextBox22.Editable = True
    Me.QssTextBox22.EnforceLowerCase = False
    Me.QssTextBox22.EnforceNormalCase = False
    Me.QssTextBox22.EnforceUpperCase = False
    Me.QssTextBox22.HasAssociateLabel = False
    Me.QssTextBox22.Location = New System.Drawing.Point(627, 126)
    Me.QssTextBox22.MaxLength = 8
    Me.QssTextBox22.MoneyPrecision = 2
    Me.QssTextBox22.Name = "QssTextBox22"
    Me.QssTextBox22.Size = New System.Drawing.Size(107, 20)
    Me.QssTextBox22.StripTabsAndNewlinesFromClipboardText = False
    Me.QssTextBox22.StripTabsFromClipboardText = True
    Me.QssTextBox22.TabIndex = 14
    Me.QssComboBox1.AssociateLabel = Nothing
    Me.QssComboBox1.AssociateLabelAutoSize = False
    Me.QssComboBox1.AssociateLabelHighlightOnFocus = False
    Me.QssComboBox1.AssociateLabelPadding = 0
    Me.QssComboBox1.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssComboBox1.AssociateLabelText = Nothing
    Me.QssComboBox1.BackColor = System.Drawing.Color.White
    Me.QssComboBox1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.QssComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.QssComboBox1.Editable = True
    Me.QssComboBox1.FormattingEnabled = True
    Me.QssComboBox1.GrowOnGotFocus = False
    Me.QssComboBox1.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
    Me.QssComboBox1.HasAssociateLabel = False
    Me.QssComboBox1.IsMasterFile = False
    Me.QssComboBox1.Location = New System.Drawing.Point(627, 74)
    Me.QssComboBox1.Name = "QssComboBox1"
    Me.QssComboBox1.Size = New System.Drawing.Size(119, 21)
    Me.QssComboBox1.TabIndex = 12
    Me.QssTextBox23.AllowNegativeNumbers = False
    Me.QssTextBox23.AssociateLabelAutoSize = False
    Me.QssTextBox23.AssociateLabelHighlightOnFocus = True
    Me.QssTextBox23.AssociateLabelPadding = 5
    Me.QssTextBox23.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssTextBox23.AssociateLabelText = ""
    Me.QssTextBox23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox23.ChangeBackColorOnFocus = True
    Me.QssTextBox23.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Dollars
    Me.QssTextBox23.Editable = True
    Me.QssTextBox23.EnforceLowerCase = False
    Me.QssTextBox23.EnforceNormalCase = False
    Me.QssTextBox23.EnforceUpperCase = False
    Me.QssTextBox23.HasAssociateLabel = True
    Me.QssTextBox23.Location = New System.Drawing.Point(628, 100)
    Me.QssTextBox23.MaxLength = 14
    Me.QssTextBox23.MoneyPrecision = 2
    Me.QssTextBox23.Name = "QssTextBox23"
    Me.QssTextBox23.Size = New System.Drawing.Size(106, 20)
    Me.QssTextBox23.StripTabsAndNewlinesFromClipboardText = False
    Me.QssTextBox23.StripTabsFromClipboardText = True
    Me.QssTextBox23.TabIndex = 13
    Me.QssTextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.QssTextBox24.AllowNegativeNumbers = False
    Me.QssTextBox24.AssociateLabelAutoSize = False
    Me.QssTextBox24.AssociateLabelHighlightOnFocus = True
    Me.QssTextBox24.AssociateLabelPadding = 5
    Me.QssTextBox24.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
    Me.QssTextBox24.AssociateLabelText = ""
    Me.QssTextBox24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.QssTextBox24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.QssTextBox24.ChangeBackColorOnFocus = True
    Me.QssTextBox24.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Dollars
    Me.QssTextBox24.Editable = True
    Me.QssTextBox24.EnforceLowerCase = False
    Me.QssTextBox24.EnforceNormalCase = False
    Me.QssTextBox24.EnforceUpperCase = False
    Me.QssTextBox24.HasAssociateLabel = True
    Me.QssTextBox24.Location = New System.Drawing.Point(757, 100)
    Me.QssTextBox24.MaxLength = 14
    Me.QssTextBox24.MoneyPrecision = 2
    Me.QssTextBox24.Name = "QssTextBox24"
    Me.QssTextBox24.Size = New System.Drawing.Size(107, 20)
    Me.QssTextBox24.StripTabsAndNewlinesFromClipboardText = False
    Me.QssTextBox24.StripTabsFromClipboardText = True
    Me.QssTextBox24.TabIndex = 13
    Me.QssTextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.BackgroundWorker1.WorkerSupportsCancellation = True
    Me.cmsStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsStatus_Copy, Me.cmsStatus_Clear})
    Me.cmsStatus.Name = "cmsStatus"
    Me.cmsStatus.Size = New System.Drawing.Size(100, 48)
    Me.cmsStatus_Copy.Name = "cmsStatus_Copy"
    Me.cmsStatus_Copy.Size = New System.Drawing.Size(99, 22)
    Me.cmsStatus_Copy.Text = "Copy"
    Me.cmsStatus_Clear.Name = "cmsStatus_Clear"
    Me.cmsStatus_Clear.Size = New System.Drawing.Size(99, 22)
    Me.cmsStatus_Clear.Text = "Clear"
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1189, 616)
    Me.Controls.Add(Me.SSTMain)
    Me.Controls.Add(Me.tsStatus)
    Me.Controls.Add(Me.tsMain)
    Me.Controls.Add(Me.stStatus)
    Me.Controls.Add(Me.mnuMain)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.MainMenuStrip = Me.mnuMain
    Me.Name = "frmMain"
    Me.Text = "ARLite - Accounts Receivable (No Invoicing)"
    Me.stStatus.ResumeLayout(False)
    Me.stStatus.PerformLayout()
    Me.mnuMain.ResumeLayout(False)
    Me.mnuMain.PerformLayout()
    Me.tsStatus.ResumeLayout(False)
    Me.tsStatus.PerformLayout()
    Me.SSTMain.ResumeLayout(False)
    Me.ARS010.ResumeLayout(False)
    Me.grpMain.ResumeLayout(False)
    Me.grpMain.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.grpQuickARS01.ResumeLayout(False)
    Me.grpQuickARS01.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.ARS010qgrdSetUp, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ARS020.ResumeLayout(False)
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    CType(Me.ARS020qgrdPostRecs, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox4.ResumeLayout(False)
    Me.GroupBox4.PerformLayout()
    Me.grpQuickARS02.ResumeLayout(False)
    Me.grpQuickARS02.PerformLayout()
    Me.GroupBox5.ResumeLayout(False)
    Me.GroupBox5.PerformLayout()
    Me.tsMain.ResumeLayout(False)
    Me.tsMain.PerformLayout()
    Me.TabControl1.ResumeLayout(False)
    Me.TabPage1.ResumeLayout(False)
    Me.GroupBox6.ResumeLayout(False)
    Me.GroupBox6.PerformLayout()
    Me.GroupBox7.ResumeLayout(False)
    Me.GroupBox7.PerformLayout()
    Me.GroupBox8.ResumeLayout(False)
    Me.GroupBox8.PerformLayout()
    CType(Me.QssGridNET1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage2.ResumeLayout(False)
    Me.GroupBox9.ResumeLayout(False)
    Me.GroupBox9.PerformLayout()
    CType(Me.QssGridNET2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox10.ResumeLayout(False)
    Me.GroupBox10.PerformLayout()
    Me.GroupBox11.ResumeLayout(False)
    Me.GroupBox11.PerformLayout()
    Me.cmsStatus.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub


End Class
