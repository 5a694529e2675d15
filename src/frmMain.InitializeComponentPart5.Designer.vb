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
    Me.TeltanorTextBox13.AllowNegativeNumbers = False
    Me.TeltanorTextBox13.AssociateLabelAutoSize = True
    Me.TeltanorTextBox13.AssociateLabelHighlightOnFocus = True
    Me.TeltanorTextBox13.AssociateLabelPadding = 5
    Me.TeltanorTextBox13.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorTextBox13.AssociateLabelText = ""
    Me.TeltanorTextBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox13.ChangeBackColorOnFocus = True
    Me.TeltanorTextBox13.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Dollars
    Me.TeltanorTextBox13.Editable = False
    Me.TeltanorTextBox13.Enabled = False
    Me.TeltanorTextBox13.EnforceLowerCase = False
    Me.TeltanorTextBox13.EnforceNormalCase = False
    Me.TeltanorTextBox13.EnforceUpperCase = False
    Me.TeltanorTextBox13.HasAssociateLabel = True
    Me.TeltanorTextBox13.Location = New System.Drawing.Point(367, 256)
    Me.TeltanorTextBox13.MoneyPrecision = 2
    Me.TeltanorTextBox13.Name = "TeltanorTextBox13"
    Me.TeltanorTextBox13.ReadOnly = True
    Me.TeltanorTextBox13.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorTextBox13.StripTabsAndNewlinesFromClipboardText = False
    Me.TeltanorTextBox13.StripTabsFromClipboardText = True
    Me.TeltanorTextBox13.TabIndex = 46
    Me.TeltanorTextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.TeltanorTextBox14.AllowNegativeNumbers = False
    Me.TeltanorTextBox14.AssociateLabelAutoSize = True
    Me.TeltanorTextBox14.AssociateLabelHighlightOnFocus = True
    Me.TeltanorTextBox14.AssociateLabelPadding = 5
    Me.TeltanorTextBox14.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorTextBox14.AssociateLabelText = ""
    Me.TeltanorTextBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox14.ChangeBackColorOnFocus = True
    Me.TeltanorTextBox14.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
    Me.TeltanorTextBox14.Editable = False
    Me.TeltanorTextBox14.Enabled = False
    Me.TeltanorTextBox14.EnforceLowerCase = False
    Me.TeltanorTextBox14.EnforceNormalCase = False
    Me.TeltanorTextBox14.EnforceUpperCase = False
    Me.TeltanorTextBox14.HasAssociateLabel = True
    Me.TeltanorTextBox14.Location = New System.Drawing.Point(214, 256)
    Me.TeltanorTextBox14.MoneyPrecision = 2
    Me.TeltanorTextBox14.Name = "TeltanorTextBox14"
    Me.TeltanorTextBox14.ReadOnly = True
    Me.TeltanorTextBox14.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorTextBox14.StripTabsAndNewlinesFromClipboardText = False
    Me.TeltanorTextBox14.StripTabsFromClipboardText = True
    Me.TeltanorTextBox14.TabIndex = 45
    Me.TeltanorTextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.GroupBox10.Controls.Add(Me.CheckBox1)
    Me.GroupBox10.Controls.Add(Me.CheckBox2)
    Me.GroupBox10.Controls.Add(Me.Label38)
    Me.GroupBox10.Controls.Add(Me.TeltanorDateTimePicker5)
    Me.GroupBox10.Controls.Add(Me.TeltanorAccountClassEditingControl2)
    Me.GroupBox10.Controls.Add(Me.TeltanorDateTimePicker6)
    Me.GroupBox10.Controls.Add(Me.TeltanorCheckBox3)
    Me.GroupBox10.Controls.Add(Me.TeltanorCheckBox4)
    Me.GroupBox10.Controls.Add(Me.Label39)
    Me.GroupBox10.Controls.Add(Me.Label40)
    Me.GroupBox10.Controls.Add(Me.Label41)
    Me.GroupBox10.Controls.Add(Me.Label42)
    Me.GroupBox10.Controls.Add(Me.Label43)
    Me.GroupBox10.Controls.Add(Me.TeltanorTextBox15)
    Me.GroupBox10.Controls.Add(Me.Label44)
    Me.GroupBox10.Controls.Add(Me.Label45)
    Me.GroupBox10.Controls.Add(Me.TeltanorTextBox16)
    Me.GroupBox10.Controls.Add(Me.RadioButton5)
    Me.GroupBox10.Controls.Add(Me.RadioButton6)
    Me.GroupBox10.Controls.Add(Me.TeltanorTextBox17)
    Me.GroupBox10.Controls.Add(Me.Label46)
    Me.GroupBox10.Controls.Add(Me.TeltanorTextBox18)
    Me.GroupBox10.Controls.Add(Me.GroupBox11)
    Me.GroupBox10.Controls.Add(Me.Label49)
    Me.GroupBox10.Controls.Add(Me.TeltanorTextBox21)
    Me.GroupBox10.Controls.Add(Me.TeltanorTextBox22)
    Me.GroupBox10.Controls.Add(Me.TeltanorComboBox1)
    Me.GroupBox10.Controls.Add(Me.TeltanorTextBox23)
    Me.GroupBox10.Controls.Add(Me.TeltanorTextBox24)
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
    Me.TeltanorDateTimePicker5.AssociateLabel = Nothing
    Me.TeltanorDateTimePicker5.AssociateLabelAutoSize = False
    Me.TeltanorDateTimePicker5.AssociateLabelHighlightOnFocus = False
    Me.TeltanorDateTimePicker5.AssociateLabelPadding = 0
    Me.TeltanorDateTimePicker5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorDateTimePicker5.AssociateLabelText = Nothing
    Me.TeltanorDateTimePicker5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.TeltanorDateTimePicker5.ChangeBackColorOnFocus = True
    Me.TeltanorDateTimePicker5.CustomFormat = "MM/dd/yyyy"
    Me.TeltanorDateTimePicker5.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Nothing_
    Me.TeltanorDateTimePicker5.DateOnScreen = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.TeltanorDateTimePicker5.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.Default
    Me.TeltanorDateTimePicker5.Editable = True
    Me.TeltanorDateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.TeltanorDateTimePicker5.HasAssociateLabel = False
    Me.TeltanorDateTimePicker5.Location = New System.Drawing.Point(136, 100)
    Me.TeltanorDateTimePicker5.Name = "TeltanorDateTimePicker5"
    Me.TeltanorDateTimePicker5.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorDateTimePicker5.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.StandardVistaToLeft
    Me.TeltanorDateTimePicker5.TabIndex = 4
    Me.TeltanorDateTimePicker5.TabStop = False
    Me.TeltanorDateTimePicker5.Value = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.TeltanorAccountClassEditingControl2.AcctTitle = "Set Fields"
    Me.TeltanorAccountClassEditingControl2.AllowDropList = True
    Me.TeltanorAccountClassEditingControl2.AllowLookUp = True
    Me.TeltanorAccountClassEditingControl2.AllowPseudo = True
    Me.TeltanorAccountClassEditingControl2.AllowQuestionMark = True
    Me.TeltanorAccountClassEditingControl2.AllowQuestionMarksHistory = False
    Me.TeltanorAccountClassEditingControl2.AssociateLabelAutoSize = False
    Me.TeltanorAccountClassEditingControl2.AssociateLabelHighlightOnFocus = True
    Me.TeltanorAccountClassEditingControl2.AssociateLabelPadding = 5
    Me.TeltanorAccountClassEditingControl2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
    Me.TeltanorAccountClassEditingControl2.AssociateLabelText = "Set Fields"
    Me.TeltanorAccountClassEditingControl2.BackColor = System.Drawing.Color.White
    Me.TeltanorAccountClassEditingControl2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorAccountClassEditingControl2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.TeltanorAccountClassEditingControl2.ChangeBackColorOnFocus = True
    Me.TeltanorAccountClassEditingControl2.ClipText = ""
    Me.TeltanorAccountClassEditingControl2.DataName = "Account"
    Me.TeltanorAccountClassEditingControl2.Editable = True
    Me.TeltanorAccountClassEditingControl2.EditingControlDataGridView = Nothing
    Me.TeltanorAccountClassEditingControl2.EditingControlFormattedValue = CType("", Object)
    Me.TeltanorAccountClassEditingControl2.EditingControlRowIndex = 0
    Me.TeltanorAccountClassEditingControl2.EditingControlValueChanged = True
    Me.TeltanorAccountClassEditingControl2.FldCount = 0
    Me.TeltanorAccountClassEditingControl2.FldPresetAllFields = ""
    Me.TeltanorAccountClassEditingControl2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TeltanorAccountClassEditingControl2.FormattedText = ""
    Me.TeltanorAccountClassEditingControl2.FormattingEnabled = True
    Me.TeltanorAccountClassEditingControl2.GrowOnGotFocus = False
    Me.TeltanorAccountClassEditingControl2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
    Me.TeltanorAccountClassEditingControl2.HasAssociateLabel = True
    Me.TeltanorAccountClassEditingControl2.HeaderToolTip = "([Shift]+F1 for Help)"
    Me.TeltanorAccountClassEditingControl2.IsMasterFile = False
    Me.TeltanorAccountClassEditingControl2.Location = New System.Drawing.Point(152, 196)
    Me.TeltanorAccountClassEditingControl2.Name = "TeltanorAccountClassEditingControl2"
    Me.TeltanorAccountClassEditingControl2.PromptChar = Global.Microsoft.VisualBasic.ChrW(95)
    Me.TeltanorAccountClassEditingControl2.PseudoMode = False
    Me.TeltanorAccountClassEditingControl2.SelLength = 0
    Me.TeltanorAccountClassEditingControl2.SelStart = 0
    Me.TeltanorAccountClassEditingControl2.Size = New System.Drawing.Size(338, 23)
    Me.TeltanorAccountClassEditingControl2.TabIndex = 40
    Me.TeltanorDateTimePicker6.AssociateLabel = Nothing
    Me.TeltanorDateTimePicker6.AssociateLabelAutoSize = False
    Me.TeltanorDateTimePicker6.AssociateLabelHighlightOnFocus = False
    Me.TeltanorDateTimePicker6.AssociateLabelPadding = 0
    Me.TeltanorDateTimePicker6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorDateTimePicker6.AssociateLabelText = Nothing
    Me.TeltanorDateTimePicker6.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.TeltanorDateTimePicker6.ChangeBackColorOnFocus = True
    Me.TeltanorDateTimePicker6.CustomFormat = "MM/dd/yyyy"
    Me.TeltanorDateTimePicker6.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Nothing_
    Me.TeltanorDateTimePicker6.DateOnScreen = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.TeltanorDateTimePicker6.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.Default
    Me.TeltanorDateTimePicker6.Editable = True
    Me.TeltanorDateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.TeltanorDateTimePicker6.HasAssociateLabel = False
    Me.TeltanorDateTimePicker6.Location = New System.Drawing.Point(265, 100)
    Me.TeltanorDateTimePicker6.Name = "TeltanorDateTimePicker6"
    Me.TeltanorDateTimePicker6.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorDateTimePicker6.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.StandardVistaToLeft
    Me.TeltanorDateTimePicker6.TabIndex = 5
    Me.TeltanorDateTimePicker6.TabStop = False
    Me.TeltanorDateTimePicker6.Value = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.TeltanorCheckBox3.AutoSize = True
    Me.TeltanorCheckBox3.Editable = True
    Me.TeltanorCheckBox3.Location = New System.Drawing.Point(136, 22)
    Me.TeltanorCheckBox3.Name = "TeltanorCheckBox3"
    Me.TeltanorCheckBox3.Size = New System.Drawing.Size(187, 17)
    Me.TeltanorCheckBox3.TabIndex = 0
    Me.TeltanorCheckBox3.Text = "Accrual  (AR - Set up in FY ####)"
    Me.TeltanorCheckBox3.UseVisualStyleBackColor = True
    Me.TeltanorCheckBox4.AutoSize = True
    Me.TeltanorCheckBox4.Editable = True
    Me.TeltanorCheckBox4.Location = New System.Drawing.Point(136, 45)
    Me.TeltanorCheckBox4.Name = "TeltanorCheckBox4"
    Me.TeltanorCheckBox4.Size = New System.Drawing.Size(109, 17)
    Me.TeltanorCheckBox4.TabIndex = 1
    Me.TeltanorCheckBox4.Text = "Current Year (XR)"
    Me.TeltanorCheckBox4.UseVisualStyleBackColor = True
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
    Me.TeltanorTextBox15.AllowNegativeNumbers = False
    Me.TeltanorTextBox15.AssociateLabelAutoSize = True
    Me.TeltanorTextBox15.AssociateLabelHighlightOnFocus = True
    Me.TeltanorTextBox15.AssociateLabelPadding = 5
    Me.TeltanorTextBox15.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorTextBox15.AssociateLabelText = ""
    Me.TeltanorTextBox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox15.ChangeBackColorOnFocus = True
    Me.TeltanorTextBox15.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumerics
    Me.TeltanorTextBox15.Editable = True
    Me.TeltanorTextBox15.EnforceLowerCase = False
    Me.TeltanorTextBox15.EnforceNormalCase = False
    Me.TeltanorTextBox15.EnforceUpperCase = False
    Me.TeltanorTextBox15.HasAssociateLabel = True
    Me.TeltanorTextBox15.Location = New System.Drawing.Point(136, 126)
    Me.TeltanorTextBox15.MaxLength = 6
    Me.TeltanorTextBox15.MoneyPrecision = 2
    Me.TeltanorTextBox15.Name = "TeltanorTextBox15"
    Me.TeltanorTextBox15.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorTextBox15.StripTabsAndNewlinesFromClipboardText = False
    Me.TeltanorTextBox15.StripTabsFromClipboardText = True
    Me.TeltanorTextBox15.TabIndex = 6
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
    Me.TeltanorTextBox16.AllowNegativeNumbers = False
    Me.TeltanorTextBox16.AssociateLabelAutoSize = True
    Me.TeltanorTextBox16.AssociateLabelHighlightOnFocus = True
    Me.TeltanorTextBox16.AssociateLabelPadding = 5
    Me.TeltanorTextBox16.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorTextBox16.AssociateLabelText = ""
    Me.TeltanorTextBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox16.ChangeBackColorOnFocus = True
    Me.TeltanorTextBox16.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumerics
    Me.TeltanorTextBox16.Editable = True
    Me.TeltanorTextBox16.EnforceLowerCase = False
    Me.TeltanorTextBox16.EnforceNormalCase = False
    Me.TeltanorTextBox16.EnforceUpperCase = False
    Me.TeltanorTextBox16.HasAssociateLabel = True
    Me.TeltanorTextBox16.Location = New System.Drawing.Point(265, 74)
    Me.TeltanorTextBox16.MaxLength = 6
    Me.TeltanorTextBox16.MoneyPrecision = 2
    Me.TeltanorTextBox16.Name = "TeltanorTextBox16"
    Me.TeltanorTextBox16.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorTextBox16.StripTabsAndNewlinesFromClipboardText = False
    Me.TeltanorTextBox16.StripTabsFromClipboardText = True
    Me.TeltanorTextBox16.TabIndex = 3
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
    Me.TeltanorTextBox17.AllowNegativeNumbers = False
    Me.TeltanorTextBox17.AssociateLabelAutoSize = True
    Me.TeltanorTextBox17.AssociateLabelHighlightOnFocus = True
    Me.TeltanorTextBox17.AssociateLabelPadding = 5
    Me.TeltanorTextBox17.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorTextBox17.AssociateLabelText = ""
    Me.TeltanorTextBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox17.ChangeBackColorOnFocus = True
    Me.TeltanorTextBox17.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
    Me.TeltanorTextBox17.Editable = True
    Me.TeltanorTextBox17.EnforceLowerCase = False
    Me.TeltanorTextBox17.EnforceNormalCase = False
    Me.TeltanorTextBox17.EnforceUpperCase = False
    Me.TeltanorTextBox17.HasAssociateLabel = True
    Me.TeltanorTextBox17.Location = New System.Drawing.Point(136, 152)
    Me.TeltanorTextBox17.MaxLength = 30
    Me.TeltanorTextBox17.MoneyPrecision = 2
    Me.TeltanorTextBox17.Name = "TeltanorTextBox17"
    Me.TeltanorTextBox17.Size = New System.Drawing.Size(236, 20)
    Me.TeltanorTextBox17.StripTabsAndNewlinesFromClipboardText = False
    Me.TeltanorTextBox17.StripTabsFromClipboardText = True
    Me.TeltanorTextBox17.TabIndex = 8
    Me.Label46.AutoSize = True
    Me.Label46.Location = New System.Drawing.Point(558, 129)
    Me.Label46.Name = "Label46"
    Me.Label46.Size = New System.Drawing.Size(64, 13)
    Me.Label46.TabIndex = 103
    Me.Label46.Text = "Rcv Object:"
    Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.TeltanorTextBox18.AllowNegativeNumbers = False
    Me.TeltanorTextBox18.AssociateLabelAutoSize = True
    Me.TeltanorTextBox18.AssociateLabelHighlightOnFocus = True
    Me.TeltanorTextBox18.AssociateLabelPadding = 5
    Me.TeltanorTextBox18.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorTextBox18.AssociateLabelText = ""
    Me.TeltanorTextBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox18.ChangeBackColorOnFocus = True
    Me.TeltanorTextBox18.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumerics
    Me.TeltanorTextBox18.Editable = True
    Me.TeltanorTextBox18.EnforceLowerCase = False
    Me.TeltanorTextBox18.EnforceNormalCase = False
    Me.TeltanorTextBox18.EnforceUpperCase = False
    Me.TeltanorTextBox18.HasAssociateLabel = True
    Me.TeltanorTextBox18.Location = New System.Drawing.Point(265, 126)
    Me.TeltanorTextBox18.MaxLength = 6
    Me.TeltanorTextBox18.MoneyPrecision = 2
    Me.TeltanorTextBox18.Name = "TeltanorTextBox18"
    Me.TeltanorTextBox18.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorTextBox18.StripTabsAndNewlinesFromClipboardText = False
    Me.TeltanorTextBox18.StripTabsFromClipboardText = True
    Me.TeltanorTextBox18.TabIndex = 7
    Me.GroupBox11.Controls.Add(Me.TeltanorDateTimePicker7)
    Me.GroupBox11.Controls.Add(Me.Label47)
    Me.GroupBox11.Controls.Add(Me.TeltanorDateTimePicker8)
    Me.GroupBox11.Controls.Add(Me.Label48)
    Me.GroupBox11.Controls.Add(Me.TeltanorTextBox19)
    Me.GroupBox11.Controls.Add(Me.TeltanorTextBox20)
    Me.GroupBox11.Location = New System.Drawing.Point(510, 146)
    Me.GroupBox11.Name = "GroupBox11"
    Me.GroupBox11.Size = New System.Drawing.Size(360, 73)
    Me.GroupBox11.TabIndex = 15
    Me.GroupBox11.TabStop = False
    Me.TeltanorDateTimePicker7.AssociateLabel = Nothing
    Me.TeltanorDateTimePicker7.AssociateLabelAutoSize = False
    Me.TeltanorDateTimePicker7.AssociateLabelHighlightOnFocus = False
    Me.TeltanorDateTimePicker7.AssociateLabelPadding = 0
    Me.TeltanorDateTimePicker7.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorDateTimePicker7.AssociateLabelText = Nothing
    Me.TeltanorDateTimePicker7.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.TeltanorDateTimePicker7.ChangeBackColorOnFocus = True
    Me.TeltanorDateTimePicker7.CustomFormat = "MM/dd/yyyy"
    Me.TeltanorDateTimePicker7.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Nothing_
    Me.TeltanorDateTimePicker7.DateOnScreen = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.TeltanorDateTimePicker7.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.Default
    Me.TeltanorDateTimePicker7.Editable = True
    Me.TeltanorDateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.TeltanorDateTimePicker7.HasAssociateLabel = False
    Me.TeltanorDateTimePicker7.Location = New System.Drawing.Point(118, 15)
    Me.TeltanorDateTimePicker7.Name = "TeltanorDateTimePicker7"
    Me.TeltanorDateTimePicker7.Size = New System.Drawing.Size(106, 20)
    Me.TeltanorDateTimePicker7.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.StandardVistaToLeft
    Me.TeltanorDateTimePicker7.TabIndex = 0
    Me.TeltanorDateTimePicker7.TabStop = False
    Me.TeltanorDateTimePicker7.Value = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.Label47.AutoSize = True
    Me.Label47.Location = New System.Drawing.Point(64, 45)
    Me.Label47.Name = "Label47"
    Me.Label47.Size = New System.Drawing.Size(48, 13)
    Me.Label47.TabIndex = 59
    Me.Label47.Text = "Audit ID:"
    Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.TeltanorDateTimePicker8.AssociateLabel = Nothing
    Me.TeltanorDateTimePicker8.AssociateLabelAutoSize = False
    Me.TeltanorDateTimePicker8.AssociateLabelHighlightOnFocus = False
    Me.TeltanorDateTimePicker8.AssociateLabelPadding = 0
    Me.TeltanorDateTimePicker8.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorDateTimePicker8.AssociateLabelText = Nothing
    Me.TeltanorDateTimePicker8.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.TeltanorDateTimePicker8.ChangeBackColorOnFocus = True
    Me.TeltanorDateTimePicker8.CustomFormat = "MM/dd/yyyy"
    Me.TeltanorDateTimePicker8.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Nothing_
    Me.TeltanorDateTimePicker8.DateOnScreen = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.TeltanorDateTimePicker8.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.Default
    Me.TeltanorDateTimePicker8.Editable = True
    Me.TeltanorDateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.TeltanorDateTimePicker8.HasAssociateLabel = False
    Me.TeltanorDateTimePicker8.Location = New System.Drawing.Point(247, 15)
    Me.TeltanorDateTimePicker8.Name = "TeltanorDateTimePicker8"
    Me.TeltanorDateTimePicker8.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorDateTimePicker8.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.StandardVistaToLeft
    Me.TeltanorDateTimePicker8.TabIndex = 1
    Me.TeltanorDateTimePicker8.TabStop = False
    Me.TeltanorDateTimePicker8.Value = New Date(2007, 3, 28, 0, 0, 0, 0)
    Me.Label48.AutoSize = True
    Me.Label48.Location = New System.Drawing.Point(52, 19)
    Me.Label48.Name = "Label48"
    Me.Label48.Size = New System.Drawing.Size(60, 13)
    Me.Label48.TabIndex = 58
    Me.Label48.Text = "Audit Date:"
    Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.TeltanorTextBox19.AllowNegativeNumbers = False
    Me.TeltanorTextBox19.AssociateLabelAutoSize = True
    Me.TeltanorTextBox19.AssociateLabelHighlightOnFocus = True
    Me.TeltanorTextBox19.AssociateLabelPadding = 5
    Me.TeltanorTextBox19.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorTextBox19.AssociateLabelText = ""
    Me.TeltanorTextBox19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox19.ChangeBackColorOnFocus = True
    Me.TeltanorTextBox19.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
    Me.TeltanorTextBox19.Editable = True
    Me.TeltanorTextBox19.EnforceLowerCase = False
    Me.TeltanorTextBox19.EnforceNormalCase = False
    Me.TeltanorTextBox19.EnforceUpperCase = False
    Me.TeltanorTextBox19.HasAssociateLabel = True
    Me.TeltanorTextBox19.Location = New System.Drawing.Point(247, 41)
    Me.TeltanorTextBox19.MaxLength = 4
    Me.TeltanorTextBox19.MoneyPrecision = 2
    Me.TeltanorTextBox19.Name = "TeltanorTextBox19"
    Me.TeltanorTextBox19.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorTextBox19.StripTabsAndNewlinesFromClipboardText = False
    Me.TeltanorTextBox19.StripTabsFromClipboardText = True
    Me.TeltanorTextBox19.TabIndex = 3
    Me.TeltanorTextBox20.AllowNegativeNumbers = False
    Me.TeltanorTextBox20.AssociateLabelAutoSize = True
    Me.TeltanorTextBox20.AssociateLabelHighlightOnFocus = True
    Me.TeltanorTextBox20.AssociateLabelPadding = 5
    Me.TeltanorTextBox20.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorTextBox20.AssociateLabelText = ""
    Me.TeltanorTextBox20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox20.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox20.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox20.ChangeBackColorOnFocus = True
    Me.TeltanorTextBox20.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
    Me.TeltanorTextBox20.Editable = True
    Me.TeltanorTextBox20.EnforceLowerCase = False
    Me.TeltanorTextBox20.EnforceNormalCase = False
    Me.TeltanorTextBox20.EnforceUpperCase = False
    Me.TeltanorTextBox20.HasAssociateLabel = True
    Me.TeltanorTextBox20.Location = New System.Drawing.Point(118, 41)
    Me.TeltanorTextBox20.MaxLength = 4
    Me.TeltanorTextBox20.MoneyPrecision = 2
    Me.TeltanorTextBox20.Name = "TeltanorTextBox20"
    Me.TeltanorTextBox20.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorTextBox20.StripTabsAndNewlinesFromClipboardText = False
    Me.TeltanorTextBox20.StripTabsFromClipboardText = True
    Me.TeltanorTextBox20.TabIndex = 2
    Me.Label49.AutoSize = True
    Me.Label49.Location = New System.Drawing.Point(80, 200)
    Me.Label49.Name = "Label49"
    Me.Label49.Size = New System.Drawing.Size(50, 13)
    Me.Label49.TabIndex = 41
    Me.Label49.Text = "Account:"
    Me.TeltanorTextBox21.AllowNegativeNumbers = False
    Me.TeltanorTextBox21.AssociateLabelAutoSize = True
    Me.TeltanorTextBox21.AssociateLabelHighlightOnFocus = True
    Me.TeltanorTextBox21.AssociateLabelPadding = 5
    Me.TeltanorTextBox21.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorTextBox21.AssociateLabelText = ""
    Me.TeltanorTextBox21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox21.ChangeBackColorOnFocus = True
    Me.TeltanorTextBox21.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumerics
    Me.TeltanorTextBox21.Editable = True
    Me.TeltanorTextBox21.EnforceLowerCase = False
    Me.TeltanorTextBox21.EnforceNormalCase = False
    Me.TeltanorTextBox21.EnforceUpperCase = False
    Me.TeltanorTextBox21.HasAssociateLabel = True
    Me.TeltanorTextBox21.Location = New System.Drawing.Point(136, 74)
    Me.TeltanorTextBox21.MaxLength = 6
    Me.TeltanorTextBox21.MoneyPrecision = 2
    Me.TeltanorTextBox21.Name = "TeltanorTextBox21"
    Me.TeltanorTextBox21.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorTextBox21.StripTabsAndNewlinesFromClipboardText = False
    Me.TeltanorTextBox21.StripTabsFromClipboardText = True
    Me.TeltanorTextBox21.TabIndex = 2
    Me.TeltanorTextBox22.AllowNegativeNumbers = False
    Me.TeltanorTextBox22.AssociateLabel = Nothing
    Me.TeltanorTextBox22.AssociateLabelAutoSize = True
    Me.TeltanorTextBox22.AssociateLabelHighlightOnFocus = True
    Me.TeltanorTextBox22.AssociateLabelPadding = 5
    Me.TeltanorTextBox22.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorTextBox22.AssociateLabelText = "Rcv Object:"
    Me.TeltanorTextBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox22.ChangeBackColorOnFocus = True
    Me.TeltanorTextBox22.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumerics
    Me.TeltanorTextBox22.Editable = True
    Me.TeltanorTextBox22.EnforceLowerCase = False
    Me.TeltanorTextBox22.EnforceNormalCase = False
    Me.TeltanorTextBox22.EnforceUpperCase = False
    Me.TeltanorTextBox22.HasAssociateLabel = False
    Me.TeltanorTextBox22.Location = New System.Drawing.Point(627, 126)
    Me.TeltanorTextBox22.MaxLength = 8
    Me.TeltanorTextBox22.MoneyPrecision = 2
    Me.TeltanorTextBox22.Name = "TeltanorTextBox22"
    Me.TeltanorTextBox22.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorTextBox22.StripTabsAndNewlinesFromClipboardText = False
    Me.TeltanorTextBox22.StripTabsFromClipboardText = True
    Me.TeltanorTextBox22.TabIndex = 14
    Me.TeltanorComboBox1.AssociateLabel = Nothing
    Me.TeltanorComboBox1.AssociateLabelAutoSize = False
    Me.TeltanorComboBox1.AssociateLabelHighlightOnFocus = False
    Me.TeltanorComboBox1.AssociateLabelPadding = 0
    Me.TeltanorComboBox1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorComboBox1.AssociateLabelText = Nothing
    Me.TeltanorComboBox1.BackColor = System.Drawing.Color.White
    Me.TeltanorComboBox1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.TeltanorComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.TeltanorComboBox1.Editable = True
    Me.TeltanorComboBox1.FormattingEnabled = True
    Me.TeltanorComboBox1.GrowOnGotFocus = False
    Me.TeltanorComboBox1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
    Me.TeltanorComboBox1.HasAssociateLabel = False
    Me.TeltanorComboBox1.IsMasterFile = False
    Me.TeltanorComboBox1.Location = New System.Drawing.Point(627, 74)
    Me.TeltanorComboBox1.Name = "TeltanorComboBox1"
    Me.TeltanorComboBox1.Size = New System.Drawing.Size(119, 21)
    Me.TeltanorComboBox1.TabIndex = 12
    Me.TeltanorTextBox23.AllowNegativeNumbers = False
    Me.TeltanorTextBox23.AssociateLabelAutoSize = False
    Me.TeltanorTextBox23.AssociateLabelHighlightOnFocus = True
    Me.TeltanorTextBox23.AssociateLabelPadding = 5
    Me.TeltanorTextBox23.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorTextBox23.AssociateLabelText = ""
    Me.TeltanorTextBox23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox23.ChangeBackColorOnFocus = True
    Me.TeltanorTextBox23.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Dollars
    Me.TeltanorTextBox23.Editable = True
    Me.TeltanorTextBox23.EnforceLowerCase = False
    Me.TeltanorTextBox23.EnforceNormalCase = False
    Me.TeltanorTextBox23.EnforceUpperCase = False
    Me.TeltanorTextBox23.HasAssociateLabel = True
    Me.TeltanorTextBox23.Location = New System.Drawing.Point(628, 100)
    Me.TeltanorTextBox23.MaxLength = 14
    Me.TeltanorTextBox23.MoneyPrecision = 2
    Me.TeltanorTextBox23.Name = "TeltanorTextBox23"
    Me.TeltanorTextBox23.Size = New System.Drawing.Size(106, 20)
    Me.TeltanorTextBox23.StripTabsAndNewlinesFromClipboardText = False
    Me.TeltanorTextBox23.StripTabsFromClipboardText = True
    Me.TeltanorTextBox23.TabIndex = 13
    Me.TeltanorTextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.TeltanorTextBox24.AllowNegativeNumbers = False
    Me.TeltanorTextBox24.AssociateLabelAutoSize = False
    Me.TeltanorTextBox24.AssociateLabelHighlightOnFocus = True
    Me.TeltanorTextBox24.AssociateLabelPadding = 5
    Me.TeltanorTextBox24.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.TeltanorTextBox24.AssociateLabelText = ""
    Me.TeltanorTextBox24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.TeltanorTextBox24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.TeltanorTextBox24.ChangeBackColorOnFocus = True
    Me.TeltanorTextBox24.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Dollars
    Me.TeltanorTextBox24.Editable = True
    Me.TeltanorTextBox24.EnforceLowerCase = False
    Me.TeltanorTextBox24.EnforceNormalCase = False
    Me.TeltanorTextBox24.EnforceUpperCase = False
    Me.TeltanorTextBox24.HasAssociateLabel = True
    Me.TeltanorTextBox24.Location = New System.Drawing.Point(757, 100)
    Me.TeltanorTextBox24.MaxLength = 14
    Me.TeltanorTextBox24.MoneyPrecision = 2
    Me.TeltanorTextBox24.Name = "TeltanorTextBox24"
    Me.TeltanorTextBox24.Size = New System.Drawing.Size(107, 20)
    Me.TeltanorTextBox24.StripTabsAndNewlinesFromClipboardText = False
    Me.TeltanorTextBox24.StripTabsFromClipboardText = True
    Me.TeltanorTextBox24.TabIndex = 13
    Me.TeltanorTextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
    CType(Me.TeltanorGridNET1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage2.ResumeLayout(False)
    Me.GroupBox9.ResumeLayout(False)
    Me.GroupBox9.PerformLayout()
    CType(Me.TeltanorGridNET2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox10.ResumeLayout(False)
    Me.GroupBox10.PerformLayout()
    Me.GroupBox11.ResumeLayout(False)
    Me.GroupBox11.PerformLayout()
    Me.cmsStatus.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub


End Class
