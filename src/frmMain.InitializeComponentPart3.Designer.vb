Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.qtbQuickARS02.MaxLength = 6
        Me.qtbQuickARS02.MoneyPrecision = 2
        Me.qtbQuickARS02.Name = "qtbQuickARS02"
        Me.qtbQuickARS02.Size = New System.Drawing.Size(105, 20)
        Me.qtbQuickARS02.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbQuickARS02.StripTabsFromClipboardText = True
        Me.qtbQuickARS02.TabIndex = 3
        '
        'ARS020chkViaReserve
        '
        Me.ARS020chkViaReserve.AutoSize = True
        Me.ARS020chkViaReserve.Location = New System.Drawing.Point(309, 46)
        Me.ARS020chkViaReserve.Name = "ARS020chkViaReserve"
        Me.ARS020chkViaReserve.Size = New System.Drawing.Size(66, 17)
        Me.ARS020chkViaReserve.TabIndex = 5
        Me.ARS020chkViaReserve.Text = "Reserve"
        Me.ARS020chkViaReserve.UseVisualStyleBackColor = True
        '
        'ARS020chkViaRevenue
        '
        Me.ARS020chkViaRevenue.AutoSize = True
        Me.ARS020chkViaRevenue.Location = New System.Drawing.Point(398, 47)
        Me.ARS020chkViaRevenue.Name = "ARS020chkViaRevenue"
        Me.ARS020chkViaRevenue.Size = New System.Drawing.Size(70, 17)
        Me.ARS020chkViaRevenue.TabIndex = 6
        Me.ARS020chkViaRevenue.Text = "Revenue"
        Me.ARS020chkViaRevenue.UseVisualStyleBackColor = True
        '
        'ARS020qdteToDate
        '
        Me.ARS020qdteToDate.AssociateLabel = Nothing
        Me.ARS020qdteToDate.AssociateLabelAutoSize = False
        Me.ARS020qdteToDate.AssociateLabelHighlightOnFocus = False
        Me.ARS020qdteToDate.AssociateLabelPadding = 0
        Me.ARS020qdteToDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qdteToDate.AssociateLabelText = Nothing
        Me.ARS020qdteToDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.ARS020qdteToDate.ChangeBackColorOnFocus = True
        Me.ARS020qdteToDate.CustomFormat = "MM/dd/yyyy"
        Me.ARS020qdteToDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.TELTANOR_CURDATE
        Me.ARS020qdteToDate.DateOnScreen = New Date(2007, 4, 4, 0, 0, 0, 0)
        Me.ARS020qdteToDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.TELTANOR_YYYYMMDD
        Me.ARS020qdteToDate.Editable = True
        Me.ARS020qdteToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ARS020qdteToDate.HasAssociateLabel = False
        Me.ARS020qdteToDate.Location = New System.Drawing.Point(282, 135)
        Me.ARS020qdteToDate.Name = "ARS020qdteToDate"
        Me.ARS020qdteToDate.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qdteToDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.TELTANOR_NORMAL
        Me.ARS020qdteToDate.TabIndex = 14
        Me.ARS020qdteToDate.TabStop = False
        Me.ARS020qdteToDate.Value = New Date(2007, 4, 4, 0, 0, 0, 0)
        '
        'ARS020qdteFromDate
        '
        Me.ARS020qdteFromDate.AssociateLabel = Nothing
        Me.ARS020qdteFromDate.AssociateLabelAutoSize = False
        Me.ARS020qdteFromDate.AssociateLabelHighlightOnFocus = False
        Me.ARS020qdteFromDate.AssociateLabelPadding = 0
        Me.ARS020qdteFromDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qdteFromDate.AssociateLabelText = Nothing
        Me.ARS020qdteFromDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.ARS020qdteFromDate.ChangeBackColorOnFocus = True
        Me.ARS020qdteFromDate.CustomFormat = "MM/dd/yyyy"
        Me.ARS020qdteFromDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.TELTANOR_CURDATE
        Me.ARS020qdteFromDate.DateOnScreen = New Date(2007, 4, 4, 0, 0, 0, 0)
        Me.ARS020qdteFromDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.TELTANOR_YYYYMMDD
        Me.ARS020qdteFromDate.Editable = True
        Me.ARS020qdteFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ARS020qdteFromDate.HasAssociateLabel = False
        Me.ARS020qdteFromDate.Location = New System.Drawing.Point(153, 135)
        Me.ARS020qdteFromDate.Name = "ARS020qdteFromDate"
        Me.ARS020qdteFromDate.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qdteFromDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.TELTANOR_NORMAL
        Me.ARS020qdteFromDate.TabIndex = 13
        Me.ARS020qdteFromDate.TabStop = False
        Me.ARS020qdteFromDate.Value = New Date(2007, 4, 4, 0, 0, 0, 0)
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(271, 47)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(25, 13)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Via:"
        '
        'ARS020chkTypeAR
        '
        Me.ARS020chkTypeAR.AutoSize = True
        Me.ARS020chkTypeAR.Editable = True
        Me.ARS020chkTypeAR.Location = New System.Drawing.Point(130, 22)
        Me.ARS020chkTypeAR.Name = "ARS020chkTypeAR"
        Me.ARS020chkTypeAR.Size = New System.Drawing.Size(187, 17)
        Me.ARS020chkTypeAR.TabIndex = 2
        Me.ARS020chkTypeAR.Text = "Accrual  (AR - Set up in FY ####)"
        Me.ARS020chkTypeAR.UseVisualStyleBackColor = True
        '
        'ARS020chkTypeXR
        '
        Me.ARS020chkTypeXR.AutoSize = True
        Me.ARS020chkTypeXR.Editable = True
        Me.ARS020chkTypeXR.Location = New System.Drawing.Point(130, 45)
        Me.ARS020chkTypeXR.Name = "ARS020chkTypeXR"
        Me.ARS020chkTypeXR.Size = New System.Drawing.Size(109, 17)
        Me.ARS020chkTypeXR.TabIndex = 3
        Me.ARS020chkTypeXR.Text = "Current Year (XR)"
        Me.ARS020chkTypeXR.UseVisualStyleBackColor = True
        '
        'ARS020qactAccount
        '
        Me.ARS020qactAccount.AcctTitle = "Set Fields"
        Me.ARS020qactAccount.AllowDropList = True
        Me.ARS020qactAccount.AllowLookUp = True
        Me.ARS020qactAccount.AllowPseudo = True
        Me.ARS020qactAccount.AllowQuestionMark = True
        Me.ARS020qactAccount.AllowQuestionMarksHistory = False
        Me.ARS020qactAccount.AssociateLabelAutoSize = False
        Me.ARS020qactAccount.AssociateLabelHighlightOnFocus = True
        Me.ARS020qactAccount.AssociateLabelPadding = 5
        Me.ARS020qactAccount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_TOP
        Me.ARS020qactAccount.AssociateLabelText = "Set Fields"
        Me.ARS020qactAccount.BackColor = System.Drawing.Color.White
        Me.ARS020qactAccount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qactAccount.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.ARS020qactAccount.ChangeBackColorOnFocus = True
        Me.ARS020qactAccount.ClipText = ""
        Me.ARS020qactAccount.DataName = "Account"
        Me.ARS020qactAccount.Editable = True
        Me.ARS020qactAccount.EditingControlDataGridView = Nothing
        Me.ARS020qactAccount.EditingControlFormattedValue = CType("", Object)
        Me.ARS020qactAccount.EditingControlRowIndex = 0
        Me.ARS020qactAccount.EditingControlValueChanged = True
        Me.ARS020qactAccount.FldCount = 0
        Me.ARS020qactAccount.FldPresetAllFields = ""
        Me.ARS020qactAccount.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ARS020qactAccount.FormattedText = ""
        Me.ARS020qactAccount.FormattingEnabled = True
        Me.ARS020qactAccount.GrowOnGotFocus = False
        Me.ARS020qactAccount.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.TELTANOR_NORESIZE
        Me.ARS020qactAccount.HasAssociateLabel = True
        Me.ARS020qactAccount.HeaderToolTip = "([Shift]+F1 for Help)"
        Me.ARS020qactAccount.IsMasterFile = False
        Me.ARS020qactAccount.Location = New System.Drawing.Point(497, 106)
        Me.ARS020qactAccount.Name = "ARS020qactAccount"
        Me.ARS020qactAccount.PromptChar = Global.Microsoft.VisualBasic.ChrW(95)
        Me.ARS020qactAccount.PseudoMode = False
        Me.ARS020qactAccount.SelLength = 0
        Me.ARS020qactAccount.SelStart = 0
        Me.ARS020qactAccount.Size = New System.Drawing.Size(476, 23)
        Me.ARS020qactAccount.TabIndex = 24
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 190)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(142, 21)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Description:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 164)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(142, 21)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "Reference:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 112)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(142, 21)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Receivable Number:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 138)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(142, 21)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Date:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS020qtxtFromReference
        '
        Me.ARS020qtxtFromReference.AllowNegativeNumbers = False
        Me.ARS020qtxtFromReference.AssociateLabelAutoSize = True
        Me.ARS020qtxtFromReference.AssociateLabelHighlightOnFocus = True
        Me.ARS020qtxtFromReference.AssociateLabelPadding = 5
        Me.ARS020qtxtFromReference.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qtxtFromReference.AssociateLabelText = ""
        Me.ARS020qtxtFromReference.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtFromReference.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtFromReference.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qtxtFromReference.ChangeBackColorOnFocus = True
        Me.ARS020qtxtFromReference.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_ANY_ALPHANUMERICAL_PUNCTUATION
        Me.ARS020qtxtFromReference.Editable = True
        Me.ARS020qtxtFromReference.EnforceLowerCase = False
        Me.ARS020qtxtFromReference.EnforceNormalCase = False
        Me.ARS020qtxtFromReference.EnforceUpperCase = False
        Me.ARS020qtxtFromReference.HasAssociateLabel = True
        Me.ARS020qtxtFromReference.Location = New System.Drawing.Point(153, 161)
        Me.ARS020qtxtFromReference.MaxLength = 6
        Me.ARS020qtxtFromReference.MoneyPrecision = 2
        Me.ARS020qtxtFromReference.Name = "ARS020qtxtFromReference"
        Me.ARS020qtxtFromReference.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qtxtFromReference.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS020qtxtFromReference.StripTabsFromClipboardText = True
        Me.ARS020qtxtFromReference.TabIndex = 16
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 216)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(142, 21)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "Amount:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Receivable Type:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS020qtxtToRecNum
        '
        Me.ARS020qtxtToRecNum.AllowNegativeNumbers = False
        Me.ARS020qtxtToRecNum.AssociateLabelAutoSize = True
        Me.ARS020qtxtToRecNum.AssociateLabelHighlightOnFocus = True
        Me.ARS020qtxtToRecNum.AssociateLabelPadding = 5
        Me.ARS020qtxtToRecNum.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qtxtToRecNum.AssociateLabelText = ""
        Me.ARS020qtxtToRecNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtToRecNum.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtToRecNum.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qtxtToRecNum.ChangeBackColorOnFocus = True
        Me.ARS020qtxtToRecNum.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_ANY_ALPHANUMERICAL_PUNCTUATION
        Me.ARS020qtxtToRecNum.Editable = True
        Me.ARS020qtxtToRecNum.EnforceLowerCase = False
        Me.ARS020qtxtToRecNum.EnforceNormalCase = False
        Me.ARS020qtxtToRecNum.EnforceUpperCase = False
        Me.ARS020qtxtToRecNum.HasAssociateLabel = True
        Me.ARS020qtxtToRecNum.Location = New System.Drawing.Point(282, 109)
        Me.ARS020qtxtToRecNum.MaxLength = 6
        Me.ARS020qtxtToRecNum.MoneyPrecision = 2
        Me.ARS020qtxtToRecNum.Name = "ARS020qtxtToRecNum"
        Me.ARS020qtxtToRecNum.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qtxtToRecNum.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS020qtxtToRecNum.StripTabsFromClipboardText = True
        Me.ARS020qtxtToRecNum.TabIndex = 11
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(22, -62)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(184, 17)
        Me.RadioButton3.TabIndex = 31
        Me.RadioButton3.Text = "Update Current Year Receivables"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(22, -85)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(180, 17)
        Me.RadioButton4.TabIndex = 30
        Me.RadioButton4.Text = "Setup Receivables for Next Year"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'ARS020qtxtDesc
        '
        Me.ARS020qtxtDesc.AllowNegativeNumbers = False
        Me.ARS020qtxtDesc.AssociateLabelAutoSize = True
        Me.ARS020qtxtDesc.AssociateLabelHighlightOnFocus = True
        Me.ARS020qtxtDesc.AssociateLabelPadding = 5
        Me.ARS020qtxtDesc.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qtxtDesc.AssociateLabelText = ""
        Me.ARS020qtxtDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtDesc.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtDesc.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qtxtDesc.ChangeBackColorOnFocus = True
        Me.ARS020qtxtDesc.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_ALL_CHARACTERS
        Me.ARS020qtxtDesc.Editable = True
        Me.ARS020qtxtDesc.EnforceLowerCase = False
        Me.ARS020qtxtDesc.EnforceNormalCase = False
        Me.ARS020qtxtDesc.EnforceUpperCase = False
        Me.ARS020qtxtDesc.HasAssociateLabel = True
        Me.ARS020qtxtDesc.Location = New System.Drawing.Point(153, 187)
        Me.ARS020qtxtDesc.MaxLength = 30
        Me.ARS020qtxtDesc.MoneyPrecision = 2
        Me.ARS020qtxtDesc.Name = "ARS020qtxtDesc"
        Me.ARS020qtxtDesc.Size = New System.Drawing.Size(236, 20)
        Me.ARS020qtxtDesc.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS020qtxtDesc.StripTabsFromClipboardText = True
        Me.ARS020qtxtDesc.TabIndex = 19
        '
        'ARS020qtxtToReference
        '
        Me.ARS020qtxtToReference.AllowNegativeNumbers = False
        Me.ARS020qtxtToReference.AssociateLabelAutoSize = True
        Me.ARS020qtxtToReference.AssociateLabelHighlightOnFocus = True
        Me.ARS020qtxtToReference.AssociateLabelPadding = 5
        Me.ARS020qtxtToReference.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qtxtToReference.AssociateLabelText = ""
        Me.ARS020qtxtToReference.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtToReference.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtToReference.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qtxtToReference.ChangeBackColorOnFocus = True
        Me.ARS020qtxtToReference.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_ANY_ALPHANUMERICAL_PUNCTUATION
        Me.ARS020qtxtToReference.Editable = True
        Me.ARS020qtxtToReference.EnforceLowerCase = False
        Me.ARS020qtxtToReference.EnforceNormalCase = False
        Me.ARS020qtxtToReference.EnforceUpperCase = False
        Me.ARS020qtxtToReference.HasAssociateLabel = True
        Me.ARS020qtxtToReference.Location = New System.Drawing.Point(282, 161)
        Me.ARS020qtxtToReference.MaxLength = 6
        Me.ARS020qtxtToReference.MoneyPrecision = 2
        Me.ARS020qtxtToReference.Name = "ARS020qtxtToReference"
        Me.ARS020qtxtToReference.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qtxtToReference.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS020qtxtToReference.StripTabsFromClipboardText = True
        Me.ARS020qtxtToReference.TabIndex = 17
        '
        'ARS020qtxtFromRecNum
        '
        Me.ARS020qtxtFromRecNum.AllowNegativeNumbers = False
        Me.ARS020qtxtFromRecNum.AssociateLabelAutoSize = True
        Me.ARS020qtxtFromRecNum.AssociateLabelHighlightOnFocus = True
        Me.ARS020qtxtFromRecNum.AssociateLabelPadding = 5
        Me.ARS020qtxtFromRecNum.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qtxtFromRecNum.AssociateLabelText = ""
        Me.ARS020qtxtFromRecNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtFromRecNum.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtFromRecNum.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qtxtFromRecNum.ChangeBackColorOnFocus = True
        Me.ARS020qtxtFromRecNum.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_ANY_ALPHANUMERICAL_PUNCTUATION
        Me.ARS020qtxtFromRecNum.Editable = True
        Me.ARS020qtxtFromRecNum.EnforceLowerCase = False
        Me.ARS020qtxtFromRecNum.EnforceNormalCase = False
        Me.ARS020qtxtFromRecNum.EnforceUpperCase = False
        Me.ARS020qtxtFromRecNum.HasAssociateLabel = True
        Me.ARS020qtxtFromRecNum.Location = New System.Drawing.Point(153, 109)
        Me.ARS020qtxtFromRecNum.MaxLength = 6
        Me.ARS020qtxtFromRecNum.MoneyPrecision = 2
        Me.ARS020qtxtFromRecNum.Name = "ARS020qtxtFromRecNum"
        Me.ARS020qtxtFromRecNum.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qtxtFromRecNum.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS020qtxtFromRecNum.StripTabsFromClipboardText = True
        Me.ARS020qtxtFromRecNum.TabIndex = 10
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label55)
        Me.GroupBox5.Controls.Add(Me.Label56)
        Me.GroupBox5.Controls.Add(Me.ARS020qdteToAuditDate)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.ARS020qtxtToAuditId)
        Me.GroupBox5.Controls.Add(Me.ARS020qdteFromAuditDate)
        Me.GroupBox5.Controls.Add(Me.ARS020qtxtFromAuditId)
        Me.GroupBox5.Location = New System.Drawing.Point(413, 164)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(376, 73)
        Me.GroupBox5.TabIndex = 27
        Me.GroupBox5.TabStop = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(228, 22)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(16, 13)
        Me.Label55.TabIndex = 9
        Me.Label55.Text = "to"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(228, 45)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(16, 13)
        Me.Label56.TabIndex = 8
        Me.Label56.Text = "to"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS020qdteToAuditDate
        '
        Me.ARS020qdteToAuditDate.AssociateLabel = Nothing
        Me.ARS020qdteToAuditDate.AssociateLabelAutoSize = False
        Me.ARS020qdteToAuditDate.AssociateLabelHighlightOnFocus = False
        Me.ARS020qdteToAuditDate.AssociateLabelPadding = 0
        Me.ARS020qdteToAuditDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qdteToAuditDate.AssociateLabelText = Nothing
        Me.ARS020qdteToAuditDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.ARS020qdteToAuditDate.ChangeBackColorOnFocus = True
        Me.ARS020qdteToAuditDate.CustomFormat = "MM/dd/yyyy"
        Me.ARS020qdteToAuditDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.TELTANOR_CURDATE
        Me.ARS020qdteToAuditDate.DateOnScreen = New Date(2007, 4, 4, 0, 0, 0, 0)
        Me.ARS020qdteToAuditDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.TELTANOR_YYYYMMDD
        Me.ARS020qdteToAuditDate.Editable = True
        Me.ARS020qdteToAuditDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ARS020qdteToAuditDate.HasAssociateLabel = False
        Me.ARS020qdteToAuditDate.Location = New System.Drawing.Point(253, 20)
        Me.ARS020qdteToAuditDate.Name = "ARS020qdteToAuditDate"
        Me.ARS020qdteToAuditDate.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qdteToAuditDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.TELTANOR_NORMAL
        Me.ARS020qdteToAuditDate.TabIndex = 2
        Me.ARS020qdteToAuditDate.TabStop = False
        Me.ARS020qdteToAuditDate.Value = New Date(2007, 4, 4, 0, 0, 0, 0)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(2, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(111, 21)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Audit ID from:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(2, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(111, 21)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Audit Date from:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS020qtxtToAuditId
        '
        Me.ARS020qtxtToAuditId.AllowNegativeNumbers = False
        Me.ARS020qtxtToAuditId.AssociateLabelAutoSize = True
        Me.ARS020qtxtToAuditId.AssociateLabelHighlightOnFocus = True
        Me.ARS020qtxtToAuditId.AssociateLabelPadding = 5
        Me.ARS020qtxtToAuditId.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qtxtToAuditId.AssociateLabelText = ""
        Me.ARS020qtxtToAuditId.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtToAuditId.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtToAuditId.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qtxtToAuditId.ChangeBackColorOnFocus = True
        Me.ARS020qtxtToAuditId.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_ALL_CHARACTERS
        Me.ARS020qtxtToAuditId.Editable = True
        Me.ARS020qtxtToAuditId.EnforceLowerCase = False
        Me.ARS020qtxtToAuditId.EnforceNormalCase = False
        Me.ARS020qtxtToAuditId.EnforceUpperCase = False
        Me.ARS020qtxtToAuditId.HasAssociateLabel = True
        Me.ARS020qtxtToAuditId.Location = New System.Drawing.Point(253, 46)
        Me.ARS020qtxtToAuditId.MaxLength = 4
        Me.ARS020qtxtToAuditId.MoneyPrecision = 2
        Me.ARS020qtxtToAuditId.Name = "ARS020qtxtToAuditId"
        Me.ARS020qtxtToAuditId.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qtxtToAuditId.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS020qtxtToAuditId.StripTabsFromClipboardText = True
        Me.ARS020qtxtToAuditId.TabIndex = 5
        '
        'ARS020qdteFromAuditDate
        '
        Me.ARS020qdteFromAuditDate.AssociateLabel = Nothing
        Me.ARS020qdteFromAuditDate.AssociateLabelAutoSize = False
        Me.ARS020qdteFromAuditDate.AssociateLabelHighlightOnFocus = False
        Me.ARS020qdteFromAuditDate.AssociateLabelPadding = 0
        Me.ARS020qdteFromAuditDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qdteFromAuditDate.AssociateLabelText = Nothing
        Me.ARS020qdteFromAuditDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.ARS020qdteFromAuditDate.ChangeBackColorOnFocus = True
        Me.ARS020qdteFromAuditDate.CustomFormat = "MM/dd/yyyy"
        Me.ARS020qdteFromAuditDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.TELTANOR_CURDATE
        Me.ARS020qdteFromAuditDate.DateOnScreen = New Date(2007, 4, 4, 0, 0, 0, 0)
        Me.ARS020qdteFromAuditDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.TELTANOR_YYYYMMDD
        Me.ARS020qdteFromAuditDate.Editable = True
        Me.ARS020qdteFromAuditDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ARS020qdteFromAuditDate.HasAssociateLabel = False
        Me.ARS020qdteFromAuditDate.Location = New System.Drawing.Point(118, 20)
        Me.ARS020qdteFromAuditDate.Name = "ARS020qdteFromAuditDate"
        Me.ARS020qdteFromAuditDate.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qdteFromAuditDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.TELTANOR_NORMAL
        Me.ARS020qdteFromAuditDate.TabIndex = 1
        Me.ARS020qdteFromAuditDate.TabStop = False
        Me.ARS020qdteFromAuditDate.Value = New Date(2007, 4, 4, 0, 0, 0, 0)
        '
        'ARS020qtxtFromAuditId
        '
        Me.ARS020qtxtFromAuditId.AllowNegativeNumbers = False
        Me.ARS020qtxtFromAuditId.AssociateLabelAutoSize = True
        Me.ARS020qtxtFromAuditId.AssociateLabelHighlightOnFocus = True
        Me.ARS020qtxtFromAuditId.AssociateLabelPadding = 5
        Me.ARS020qtxtFromAuditId.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qtxtFromAuditId.AssociateLabelText = ""
        Me.ARS020qtxtFromAuditId.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtFromAuditId.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtFromAuditId.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qtxtFromAuditId.ChangeBackColorOnFocus = True
        Me.ARS020qtxtFromAuditId.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_ALL_CHARACTERS
        Me.ARS020qtxtFromAuditId.Editable = True
        Me.ARS020qtxtFromAuditId.EnforceLowerCase = False
        Me.ARS020qtxtFromAuditId.EnforceNormalCase = False
        Me.ARS020qtxtFromAuditId.EnforceUpperCase = False
        Me.ARS020qtxtFromAuditId.HasAssociateLabel = True
        Me.ARS020qtxtFromAuditId.Location = New System.Drawing.Point(118, 46)
        Me.ARS020qtxtFromAuditId.MaxLength = 4
        Me.ARS020qtxtFromAuditId.MoneyPrecision = 2
        Me.ARS020qtxtFromAuditId.Name = "ARS020qtxtFromAuditId"
        Me.ARS020qtxtFromAuditId.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qtxtFromAuditId.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS020qtxtFromAuditId.StripTabsFromClipboardText = True
        Me.ARS020qtxtFromAuditId.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(405, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 21)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Account:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS020qmnyFromAmount
        '
        Me.ARS020qmnyFromAmount.AllowNegativeNumbers = False
        Me.ARS020qmnyFromAmount.AssociateLabelAutoSize = False
        Me.ARS020qmnyFromAmount.AssociateLabelHighlightOnFocus = True
        Me.ARS020qmnyFromAmount.AssociateLabelPadding = 5
        Me.ARS020qmnyFromAmount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qmnyFromAmount.AssociateLabelText = ""
        Me.ARS020qmnyFromAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qmnyFromAmount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qmnyFromAmount.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qmnyFromAmount.ChangeBackColorOnFocus = True
        Me.ARS020qmnyFromAmount.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_MONEY
        Me.ARS020qmnyFromAmount.Editable = True
        Me.ARS020qmnyFromAmount.EnforceLowerCase = False
        Me.ARS020qmnyFromAmount.EnforceNormalCase = False
        Me.ARS020qmnyFromAmount.EnforceUpperCase = False
        Me.ARS020qmnyFromAmount.HasAssociateLabel = True
        Me.ARS020qmnyFromAmount.Location = New System.Drawing.Point(153, 213)
        Me.ARS020qmnyFromAmount.MaxLength = 14
        Me.ARS020qmnyFromAmount.MoneyPrecision = 2
        Me.ARS020qmnyFromAmount.Name = "ARS020qmnyFromAmount"
        Me.ARS020qmnyFromAmount.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qmnyFromAmount.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS020qmnyFromAmount.StripTabsFromClipboardText = True
        Me.ARS020qmnyFromAmount.TabIndex = 21
        Me.ARS020qmnyFromAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ARS020qmnyToAmount
        '
        Me.ARS020qmnyToAmount.AllowNegativeNumbers = False
        Me.ARS020qmnyToAmount.AssociateLabelAutoSize = False
        Me.ARS020qmnyToAmount.AssociateLabelHighlightOnFocus = True
        Me.ARS020qmnyToAmount.AssociateLabelPadding = 5
        Me.ARS020qmnyToAmount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qmnyToAmount.AssociateLabelText = ""
        Me.ARS020qmnyToAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qmnyToAmount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qmnyToAmount.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qmnyToAmount.ChangeBackColorOnFocus = True
        Me.ARS020qmnyToAmount.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_MONEY
        Me.ARS020qmnyToAmount.Editable = True
        Me.ARS020qmnyToAmount.EnforceLowerCase = False
        Me.ARS020qmnyToAmount.EnforceNormalCase = False
        Me.ARS020qmnyToAmount.EnforceUpperCase = False
        Me.ARS020qmnyToAmount.HasAssociateLabel = True
        Me.ARS020qmnyToAmount.Location = New System.Drawing.Point(282, 213)
        Me.ARS020qmnyToAmount.MaxLength = 14
        Me.ARS020qmnyToAmount.MoneyPrecision = 2
        Me.ARS020qmnyToAmount.Name = "ARS020qmnyToAmount"
        Me.ARS020qmnyToAmount.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qmnyToAmount.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS020qmnyToAmount.StripTabsFromClipboardText = True
        Me.ARS020qmnyToAmount.TabIndex = 22
        Me.ARS020qmnyToAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(391, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(113, 13)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "Years back to include:"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(395, 138)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(92, 21)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "Rcv Object:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS020qtxtRcvObject
        '
        Me.ARS020qtxtRcvObject.AllowNegativeNumbers = False
        Me.ARS020qtxtRcvObject.AssociateLabel = Nothing
        Me.ARS020qtxtRcvObject.AssociateLabelAutoSize = True
        Me.ARS020qtxtRcvObject.AssociateLabelHighlightOnFocus = True
        Me.ARS020qtxtRcvObject.AssociateLabelPadding = 5
        Me.ARS020qtxtRcvObject.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.ARS020qtxtRcvObject.AssociateLabelText = "Rcv Object:"
        Me.ARS020qtxtRcvObject.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtRcvObject.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qtxtRcvObject.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qtxtRcvObject.ChangeBackColorOnFocus = True
        Me.ARS020qtxtRcvObject.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_ANY_ALPHANUMERICAL_PUNCTUATION
        Me.ARS020qtxtRcvObject.Editable = True
        Me.ARS020qtxtRcvObject.EnforceLowerCase = False
        Me.ARS020qtxtRcvObject.EnforceNormalCase = False
        Me.ARS020qtxtRcvObject.EnforceUpperCase = False
        Me.ARS020qtxtRcvObject.HasAssociateLabel = False
        Me.ARS020qtxtRcvObject.Location = New System.Drawing.Point(499, 135)
        Me.ARS020qtxtRcvObject.MaxLength = 8
        Me.ARS020qtxtRcvObject.MoneyPrecision = 2
        Me.ARS020qtxtRcvObject.Name = "ARS020qtxtRcvObject"
        Me.ARS020qtxtRcvObject.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qtxtRcvObject.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS020qtxtRcvObject.StripTabsFromClipboardText = True
        Me.ARS020qtxtRcvObject.TabIndex = 26
        '
        'qdrpYearsBack
        '
        Me.qdrpYearsBack.AssociateLabel = Nothing
        Me.qdrpYearsBack.AssociateLabelAutoSize = False
        Me.qdrpYearsBack.AssociateLabelHighlightOnFocus = False
        Me.qdrpYearsBack.AssociateLabelPadding = 0
        Me.qdrpYearsBack.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.qdrpYearsBack.AssociateLabelText = Nothing
        Me.qdrpYearsBack.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qdrpYearsBack.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qdrpYearsBack.BackColor = System.Drawing.Color.White
        Me.qdrpYearsBack.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdrpYearsBack.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qdrpYearsBack.Editable = True
        Me.qdrpYearsBack.FormattingEnabled = True
        Me.qdrpYearsBack.GrowOnGotFocus = False
        Me.qdrpYearsBack.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.TELTANOR_NORESIZE
        Me.qdrpYearsBack.HasAssociateLabel = False
        Me.qdrpYearsBack.IsMasterFile = False
        Me.qdrpYearsBack.Location = New System.Drawing.Point(543, 19)
        Me.qdrpYearsBack.Name = "qdrpYearsBack"
        Me.qdrpYearsBack.Size = New System.Drawing.Size(75, 21)
        Me.qdrpYearsBack.TabIndex = 8
        '
        'tsbChange
        '
        Me.tsbChange.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbChange.Image = CType(resources.GetObject("tsbChange.Image"), System.Drawing.Image)
        Me.tsbChange.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbChange.Name = "tsbChange"
        Me.tsbChange.Size = New System.Drawing.Size(28, 28)
        Me.tsbChange.Text = "Change"
        Me.tsbChange.ToolTipText = "Change [Ctrl+F9]"
        '
        'tsbAdd
        '
        Me.tsbAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAdd.Image = CType(resources.GetObject("tsbAdd.Image"), System.Drawing.Image)
        Me.tsbAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAdd.Name = "tsbAdd"
        Me.tsbAdd.Size = New System.Drawing.Size(28, 28)
        Me.tsbAdd.Text = "Add"
        Me.tsbAdd.ToolTipText = "Add [Ctrl+F6]"
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), System.Drawing.Image)
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(28, 28)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbSearch
        '
        Me.tsbSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSearch.Image = CType(resources.GetObject("tsbSearch.Image"), System.Drawing.Image)
        Me.tsbSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSearch.Name = "tsbSearch"
        Me.tsbSearch.Size = New System.Drawing.Size(28, 28)
        Me.tsbSearch.Text = "Search"
        Me.tsbSearch.ToolTipText = "Search [F3]"
        '
        'tsbReport
        '
        Me.tsbReport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbReport.Image = CType(resources.GetObject("tsbReport.Image"), System.Drawing.Image)
        Me.tsbReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReport.Name = "tsbReport"
        Me.tsbReport.Size = New System.Drawing.Size(28, 28)
        Me.tsbReport.Text = "Report"
        Me.tsbReport.ToolTipText = "Report [Shft+F11]"
        '
        'tsMain
        '
        Me.tsMain.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbChange, Me.tsbAdd, Me.tsbInspect, Me.tsbSearch, Me.tsbClearSelection, Me.tsbGridOutput, Me.tsbReport, Me.ToolStripSeparator1, Me.tsbDelete, Me.ToolStripSeparator2, Me.tsbPrintScreen, Me.ToolStripSeparator3})
        Me.tsMain.Location = New System.Drawing.Point(0, 24)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(1189, 31)
        Me.tsMain.TabIndex = 2
        Me.tsMain.Text = "ToolStrip1"
        '
        'tsbInspect
        '
        Me.tsbInspect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInspect.Image = CType(resources.GetObject("tsbInspect.Image"), System.Drawing.Image)
        Me.tsbInspect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInspect.Name = "tsbInspect"
        Me.tsbInspect.Size = New System.Drawing.Size(28, 28)
        Me.tsbInspect.Text = "Inspect"
        Me.tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
        '
        'tsbClearSelection
        '
        Me.tsbClearSelection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClearSelection.Image = CType(resources.GetObject("tsbClearSelection.Image"), System.Drawing.Image)
        Me.tsbClearSelection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearSelection.Name = "tsbClearSelection"
        Me.tsbClearSelection.Size = New System.Drawing.Size(28, 28)
        Me.tsbClearSelection.Text = "ClearFields"
        Me.tsbClearSelection.ToolTipText = "Clear Selection [Ctrl+F]"
        '
        'tsbGridOutput
        '
        Me.tsbGridOutput.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbGridOutput.Image = CType(resources.GetObject("tsbGridOutput.Image"), System.Drawing.Image)
        Me.tsbGridOutput.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGridOutput.Name = "tsbGridOutput"
        Me.tsbGridOutput.Size = New System.Drawing.Size(28, 28)
        Me.tsbGridOutput.Text = "GridOutput"
        Me.tsbGridOutput.ToolTipText = "Grid Output [Shft+Ctrl+F11]"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(627, 45)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox1.TabIndex = 11
        Me.CheckBox1.Text = "Revenue"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(627, 22)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox2.TabIndex = 10
        Me.CheckBox2.Text = "Reserve"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(200, 100)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(192, 74)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Setup Receivables - AR/XR (ARS010/11)"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.TeltanorTextBox1)
        Me.GroupBox6.Controls.Add(Me.TeltanorTextBox2)
        Me.GroupBox6.Controls.Add(Me.GroupBox7)
        Me.GroupBox6.Controls.Add(Me.TeltanorGridNET1)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(181, 62)
        Me.GroupBox6.TabIndex = 25
        Me.GroupBox6.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(327, 259)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 13)
        Me.Label24.TabIndex = 49
        Me.Label24.Text = "Total:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(23, 259)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(167, 13)
        Me.Label25.TabIndex = 48
        Me.Label25.Text = "Established Receivables (Cur FY):"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TeltanorTextBox1
        '
        Me.TeltanorTextBox1.AllowNegativeNumbers = False
        Me.TeltanorTextBox1.AssociateLabel = Nothing
        Me.TeltanorTextBox1.AssociateLabelAutoSize = True
        Me.TeltanorTextBox1.AssociateLabelHighlightOnFocus = True
        Me.TeltanorTextBox1.AssociateLabelPadding = 5
        Me.TeltanorTextBox1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.TeltanorTextBox1.AssociateLabelText = "Total:"
        Me.TeltanorTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.TeltanorTextBox1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TeltanorTextBox1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.TeltanorTextBox1.ChangeBackColorOnFocus = True
        Me.TeltanorTextBox1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_MONEY
        Me.TeltanorTextBox1.Editable = False
        Me.TeltanorTextBox1.Enabled = False
        Me.TeltanorTextBox1.EnforceLowerCase = False
        Me.TeltanorTextBox1.EnforceNormalCase = False
        Me.TeltanorTextBox1.EnforceUpperCase = False
        Me.TeltanorTextBox1.HasAssociateLabel = False
        Me.TeltanorTextBox1.Location = New System.Drawing.Point(367, 256)
        Me.TeltanorTextBox1.MoneyPrecision = 2
        Me.TeltanorTextBox1.Name = "TeltanorTextBox1"
        Me.TeltanorTextBox1.ReadOnly = True
        Me.TeltanorTextBox1.Size = New System.Drawing.Size(107, 20)
        Me.TeltanorTextBox1.StripTabsAndNewlinesFromClipboardText = False
        Me.TeltanorTextBox1.StripTabsFromClipboardText = True
        Me.TeltanorTextBox1.TabIndex = 46
        Me.TeltanorTextBox1.TabStop = False
        Me.TeltanorTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TeltanorTextBox2
        '
        Me.TeltanorTextBox2.AllowNegativeNumbers = False
        Me.TeltanorTextBox2.AssociateLabel = Nothing
        Me.TeltanorTextBox2.AssociateLabelAutoSize = True
        Me.TeltanorTextBox2.AssociateLabelHighlightOnFocus = True
        Me.TeltanorTextBox2.AssociateLabelPadding = 5
        Me.TeltanorTextBox2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_LEFT
        Me.TeltanorTextBox2.AssociateLabelText = "Established Receivables (Cur FY):"
        Me.TeltanorTextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.TeltanorTextBox2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TeltanorTextBox2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.TeltanorTextBox2.ChangeBackColorOnFocus = True
        Me.TeltanorTextBox2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_ANY_ALPHANUMERICAL_PUNCTUATION
        Me.TeltanorTextBox2.Editable = False
        Me.TeltanorTextBox2.Enabled = False
        Me.TeltanorTextBox2.EnforceLowerCase = False
        Me.TeltanorTextBox2.EnforceNormalCase = False
        Me.TeltanorTextBox2.EnforceUpperCase = False
        Me.TeltanorTextBox2.HasAssociateLabel = False
        Me.TeltanorTextBox2.Location = New System.Drawing.Point(214, 256)
        Me.TeltanorTextBox2.MoneyPrecision = 2
        Me.TeltanorTextBox2.Name = "TeltanorTextBox2"
        Me.TeltanorTextBox2.ReadOnly = True
        Me.TeltanorTextBox2.Size = New System.Drawing.Size(107, 20)
        Me.TeltanorTextBox2.StripTabsAndNewlinesFromClipboardText = False
        Me.TeltanorTextBox2.StripTabsFromClipboardText = True
        Me.TeltanorTextBox2.TabIndex = 5
        Me.TeltanorTextBox2.TabStop = False
        Me.TeltanorTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.TeltanorCheckBox1)
        Me.GroupBox7.Controls.Add(Me.TeltanorCheckBox2)
        Me.GroupBox7.Controls.Add(Me.TeltanorTextBox3)
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.TeltanorTextBox6)
        Me.GroupBox7.Controls.Add(Me.TeltanorDateTimePicker3)
        Me.GroupBox7.Controls.Add(Me.TeltanorDateTimePicker4)
        Me.GroupBox7.Controls.Add(Me.RadioButton1)
        Me.GroupBox7.Controls.Add(Me.RadioButton2)
        Me.GroupBox7.Controls.Add(Me.TeltanorAccountClassEditingControl1)
        Me.GroupBox7.Controls.Add(Me.TeltanorTextBox7)
        Me.GroupBox7.Controls.Add(Me.TeltanorTextBox8)
        Me.GroupBox7.Controls.Add(Me.TeltanorTextBox9)
        Me.GroupBox7.Controls.Add(Me.TeltanorTextBox10)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Controls.Add(Me.TeltanorTextBox11)
        Me.GroupBox7.Controls.Add(Me.TeltanorTextBox12)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 9)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(169, 236)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Filter"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(70, 129)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 13)
        Me.Label26.TabIndex = 65
        Me.Label26.Text = "Reference:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(97, 103)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(33, 13)
        Me.Label27.TabIndex = 64
        Me.Label27.Text = "Date:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(39, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(91, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Receivable Type:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(80, 200)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 13)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = "Account:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TeltanorCheckBox1
        '
        Me.TeltanorCheckBox1.AutoSize = True
        Me.TeltanorCheckBox1.Editable = True
        Me.TeltanorCheckBox1.Location = New System.Drawing.Point(136, 22)
        Me.TeltanorCheckBox1.Name = "TeltanorCheckBox1"
        Me.TeltanorCheckBox1.Size = New System.Drawing.Size(220, 17)
        Me.TeltanorCheckBox1.TabIndex = 0
        Me.TeltanorCheckBox1.Text = "Accrual (AR to be Received in FY ####)"
        Me.TeltanorCheckBox1.UseVisualStyleBackColor = True
        '
        'TeltanorCheckBox2
        '
        Me.TeltanorCheckBox2.AutoSize = True
        Me.TeltanorCheckBox2.Editable = True
        Me.TeltanorCheckBox2.Location = New System.Drawing.Point(136, 45)
        Me.TeltanorCheckBox2.Name = "TeltanorCheckBox2"
    End Sub

End Class
