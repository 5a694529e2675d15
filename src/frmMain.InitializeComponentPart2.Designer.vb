Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.ARS010_rbn_Cur_Year.Size = New System.Drawing.Size(184, 17)
        Me.ARS010_rbn_Cur_Year.TabIndex = 0
        Me.ARS010_rbn_Cur_Year.Text = "Update Current Year Receivables"
        Me.ARS010_rbn_Cur_Year.UseVisualStyleBackColor = True
        '
        'ARS010_rbn_Next_Year
        '
        Me.ARS010_rbn_Next_Year.AutoSize = True
        Me.ARS010_rbn_Next_Year.Location = New System.Drawing.Point(22, -85)
        Me.ARS010_rbn_Next_Year.Name = "ARS010_rbn_Next_Year"
        Me.ARS010_rbn_Next_Year.Size = New System.Drawing.Size(180, 17)
        Me.ARS010_rbn_Next_Year.TabIndex = 1
        Me.ARS010_rbn_Next_Year.Text = "Setup Receivables for Next Year"
        Me.ARS010_rbn_Next_Year.UseVisualStyleBackColor = True
        '
        'ARS010qtxtDesc
        '
        Me.ARS010qtxtDesc.AllowNegativeNumbers = False
        Me.ARS010qtxtDesc.AssociateLabel = Nothing
        Me.ARS010qtxtDesc.AssociateLabelAutoSize = True
        Me.ARS010qtxtDesc.AssociateLabelHighlightOnFocus = True
        Me.ARS010qtxtDesc.AssociateLabelPadding = 5
        Me.ARS010qtxtDesc.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qtxtDesc.AssociateLabelText = "Description:"
        Me.ARS010qtxtDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtDesc.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtDesc.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qtxtDesc.ChangeBackColorOnFocus = True
        Me.ARS010qtxtDesc.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.ARS010qtxtDesc.Editable = True
        Me.ARS010qtxtDesc.EnforceLowerCase = False
        Me.ARS010qtxtDesc.EnforceNormalCase = False
        Me.ARS010qtxtDesc.EnforceUpperCase = False
        Me.ARS010qtxtDesc.HasAssociateLabel = False
        Me.ARS010qtxtDesc.Location = New System.Drawing.Point(153, 187)
        Me.ARS010qtxtDesc.MaxLength = 30
        Me.ARS010qtxtDesc.MoneyPrecision = 2
        Me.ARS010qtxtDesc.Name = "ARS010qtxtDesc"
        Me.ARS010qtxtDesc.Size = New System.Drawing.Size(236, 20)
        Me.ARS010qtxtDesc.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS010qtxtDesc.StripTabsFromClipboardText = True
        Me.ARS010qtxtDesc.TabIndex = 21
        '
        'ARS010qtxtFromReference
        '
        Me.ARS010qtxtFromReference.AllowNegativeNumbers = False
        Me.ARS010qtxtFromReference.AssociateLabel = Nothing
        Me.ARS010qtxtFromReference.AssociateLabelAutoSize = True
        Me.ARS010qtxtFromReference.AssociateLabelHighlightOnFocus = True
        Me.ARS010qtxtFromReference.AssociateLabelPadding = 5
        Me.ARS010qtxtFromReference.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qtxtFromReference.AssociateLabelText = "Reference:"
        Me.ARS010qtxtFromReference.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtFromReference.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtFromReference.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qtxtFromReference.ChangeBackColorOnFocus = True
        Me.ARS010qtxtFromReference.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.ARS010qtxtFromReference.Editable = True
        Me.ARS010qtxtFromReference.EnforceLowerCase = False
        Me.ARS010qtxtFromReference.EnforceNormalCase = False
        Me.ARS010qtxtFromReference.EnforceUpperCase = False
        Me.ARS010qtxtFromReference.HasAssociateLabel = False
        Me.ARS010qtxtFromReference.Location = New System.Drawing.Point(153, 161)
        Me.ARS010qtxtFromReference.MaxLength = 6
        Me.ARS010qtxtFromReference.MoneyPrecision = 2
        Me.ARS010qtxtFromReference.Name = "ARS010qtxtFromReference"
        Me.ARS010qtxtFromReference.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qtxtFromReference.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS010qtxtFromReference.StripTabsFromClipboardText = True
        Me.ARS010qtxtFromReference.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(405, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 19)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Account:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS010qtxtFromRecNum
        '
        Me.ARS010qtxtFromRecNum.AllowNegativeNumbers = False
        Me.ARS010qtxtFromRecNum.AssociateLabel = Nothing
        Me.ARS010qtxtFromRecNum.AssociateLabelAutoSize = True
        Me.ARS010qtxtFromRecNum.AssociateLabelHighlightOnFocus = True
        Me.ARS010qtxtFromRecNum.AssociateLabelPadding = 5
        Me.ARS010qtxtFromRecNum.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qtxtFromRecNum.AssociateLabelText = "Receivable Number:"
        Me.ARS010qtxtFromRecNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtFromRecNum.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtFromRecNum.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qtxtFromRecNum.ChangeBackColorOnFocus = True
        Me.ARS010qtxtFromRecNum.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.ARS010qtxtFromRecNum.Editable = True
        Me.ARS010qtxtFromRecNum.EnforceLowerCase = False
        Me.ARS010qtxtFromRecNum.EnforceNormalCase = False
        Me.ARS010qtxtFromRecNum.EnforceUpperCase = False
        Me.ARS010qtxtFromRecNum.HasAssociateLabel = False
        Me.ARS010qtxtFromRecNum.Location = New System.Drawing.Point(153, 109)
        Me.ARS010qtxtFromRecNum.MaxLength = 6
        Me.ARS010qtxtFromRecNum.MoneyPrecision = 2
        Me.ARS010qtxtFromRecNum.Name = "ARS010qtxtFromRecNum"
        Me.ARS010qtxtFromRecNum.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qtxtFromRecNum.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS010qtxtFromRecNum.StripTabsFromClipboardText = True
        Me.ARS010qtxtFromRecNum.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 21)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Receivable Number:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ARS010qtxtToAuditId)
        Me.GroupBox1.Controls.Add(Me.ARS010qtxtFromAuditId)
        Me.GroupBox1.Controls.Add(Me.ARS010qdteToAuditDate)
        Me.GroupBox1.Controls.Add(Me.ARS010qdteFromAuditDate)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Location = New System.Drawing.Point(413, 164)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(371, 73)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'ARS010qtxtToAuditId
        '
        Me.ARS010qtxtToAuditId.AllowNegativeNumbers = False
        Me.ARS010qtxtToAuditId.AssociateLabel = Nothing
        Me.ARS010qtxtToAuditId.AssociateLabelAutoSize = True
        Me.ARS010qtxtToAuditId.AssociateLabelHighlightOnFocus = True
        Me.ARS010qtxtToAuditId.AssociateLabelPadding = 5
        Me.ARS010qtxtToAuditId.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qtxtToAuditId.AssociateLabelText = "-"
        Me.ARS010qtxtToAuditId.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtToAuditId.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtToAuditId.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qtxtToAuditId.ChangeBackColorOnFocus = True
        Me.ARS010qtxtToAuditId.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.ARS010qtxtToAuditId.Editable = True
        Me.ARS010qtxtToAuditId.EnforceLowerCase = False
        Me.ARS010qtxtToAuditId.EnforceNormalCase = False
        Me.ARS010qtxtToAuditId.EnforceUpperCase = False
        Me.ARS010qtxtToAuditId.HasAssociateLabel = False
        Me.ARS010qtxtToAuditId.Location = New System.Drawing.Point(253, 46)
        Me.ARS010qtxtToAuditId.MaxLength = 4
        Me.ARS010qtxtToAuditId.MoneyPrecision = 2
        Me.ARS010qtxtToAuditId.Name = "ARS010qtxtToAuditId"
        Me.ARS010qtxtToAuditId.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qtxtToAuditId.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS010qtxtToAuditId.StripTabsFromClipboardText = True
        Me.ARS010qtxtToAuditId.TabIndex = 5
        '
        'ARS010qtxtFromAuditId
        '
        Me.ARS010qtxtFromAuditId.AllowNegativeNumbers = False
        Me.ARS010qtxtFromAuditId.AssociateLabel = Nothing
        Me.ARS010qtxtFromAuditId.AssociateLabelAutoSize = True
        Me.ARS010qtxtFromAuditId.AssociateLabelHighlightOnFocus = True
        Me.ARS010qtxtFromAuditId.AssociateLabelPadding = 5
        Me.ARS010qtxtFromAuditId.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qtxtFromAuditId.AssociateLabelText = "Audit ID:"
        Me.ARS010qtxtFromAuditId.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtFromAuditId.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtFromAuditId.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qtxtFromAuditId.ChangeBackColorOnFocus = True
        Me.ARS010qtxtFromAuditId.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.ARS010qtxtFromAuditId.Editable = True
        Me.ARS010qtxtFromAuditId.EnforceLowerCase = False
        Me.ARS010qtxtFromAuditId.EnforceNormalCase = False
        Me.ARS010qtxtFromAuditId.EnforceUpperCase = False
        Me.ARS010qtxtFromAuditId.HasAssociateLabel = False
        Me.ARS010qtxtFromAuditId.Location = New System.Drawing.Point(118, 46)
        Me.ARS010qtxtFromAuditId.MaxLength = 4
        Me.ARS010qtxtFromAuditId.MoneyPrecision = 2
        Me.ARS010qtxtFromAuditId.Name = "ARS010qtxtFromAuditId"
        Me.ARS010qtxtFromAuditId.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qtxtFromAuditId.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS010qtxtFromAuditId.StripTabsFromClipboardText = True
        Me.ARS010qtxtFromAuditId.TabIndex = 4
        '
        'ARS010qdteToAuditDate
        '
        Me.ARS010qdteToAuditDate.AssociateLabel = Nothing
        Me.ARS010qdteToAuditDate.AssociateLabelAutoSize = False
        Me.ARS010qdteToAuditDate.AssociateLabelHighlightOnFocus = False
        Me.ARS010qdteToAuditDate.AssociateLabelPadding = 0
        Me.ARS010qdteToAuditDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qdteToAuditDate.AssociateLabelText = Nothing
        Me.ARS010qdteToAuditDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.ARS010qdteToAuditDate.ChangeBackColorOnFocus = True
        Me.ARS010qdteToAuditDate.CustomFormat = "MM/dd/yyyy"
        Me.ARS010qdteToAuditDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.MinValue
        Me.ARS010qdteToAuditDate.DateOnScreen = New Date(2007, 4, 4, 0, 0, 0, 0)
        Me.ARS010qdteToAuditDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.LongDate
        Me.ARS010qdteToAuditDate.Editable = True
        Me.ARS010qdteToAuditDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ARS010qdteToAuditDate.HasAssociateLabel = False
        Me.ARS010qdteToAuditDate.Location = New System.Drawing.Point(253, 20)
        Me.ARS010qdteToAuditDate.Name = "ARS010qdteToAuditDate"
        Me.ARS010qdteToAuditDate.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qdteToAuditDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.ComboBox
        Me.ARS010qdteToAuditDate.TabIndex = 2
        Me.ARS010qdteToAuditDate.TabStop = False
        Me.ARS010qdteToAuditDate.Value = New Date(2007, 4, 4, 0, 0, 0, 0)
        '
        'ARS010qdteFromAuditDate
        '
        Me.ARS010qdteFromAuditDate.AssociateLabel = Nothing
        Me.ARS010qdteFromAuditDate.AssociateLabelAutoSize = False
        Me.ARS010qdteFromAuditDate.AssociateLabelHighlightOnFocus = False
        Me.ARS010qdteFromAuditDate.AssociateLabelPadding = 0
        Me.ARS010qdteFromAuditDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qdteFromAuditDate.AssociateLabelText = Nothing
        Me.ARS010qdteFromAuditDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.ARS010qdteFromAuditDate.ChangeBackColorOnFocus = True
        Me.ARS010qdteFromAuditDate.CustomFormat = "MM/dd/yyyy"
        Me.ARS010qdteFromAuditDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.MinValue
        Me.ARS010qdteFromAuditDate.DateOnScreen = New Date(2007, 4, 4, 0, 0, 0, 0)
        Me.ARS010qdteFromAuditDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.LongDate
        Me.ARS010qdteFromAuditDate.Editable = True
        Me.ARS010qdteFromAuditDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ARS010qdteFromAuditDate.HasAssociateLabel = False
        Me.ARS010qdteFromAuditDate.Location = New System.Drawing.Point(118, 20)
        Me.ARS010qdteFromAuditDate.Name = "ARS010qdteFromAuditDate"
        Me.ARS010qdteFromAuditDate.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qdteFromAuditDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.ComboBox
        Me.ARS010qdteFromAuditDate.TabIndex = 1
        Me.ARS010qdteFromAuditDate.TabStop = False
        Me.ARS010qdteFromAuditDate.Value = New Date(2007, 4, 4, 0, 0, 0, 0)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(2, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 21)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Audit ID from:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(2, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 21)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Audit Date from:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(228, 22)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(16, 13)
        Me.Label53.TabIndex = 3
        Me.Label53.Text = "to"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(228, 45)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(16, 13)
        Me.Label54.TabIndex = 3
        Me.Label54.Text = "to"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(142, 21)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Amount:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS010qmnyFromAmount
        '
        Me.ARS010qmnyFromAmount.AllowNegativeNumbers = False
        Me.ARS010qmnyFromAmount.AssociateLabel = Nothing
        Me.ARS010qmnyFromAmount.AssociateLabelAutoSize = False
        Me.ARS010qmnyFromAmount.AssociateLabelHighlightOnFocus = True
        Me.ARS010qmnyFromAmount.AssociateLabelPadding = 5
        Me.ARS010qmnyFromAmount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qmnyFromAmount.AssociateLabelText = "Amount:"
        Me.ARS010qmnyFromAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qmnyFromAmount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qmnyFromAmount.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qmnyFromAmount.ChangeBackColorOnFocus = True
        Me.ARS010qmnyFromAmount.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Comma
        Me.ARS010qmnyFromAmount.Editable = True
        Me.ARS010qmnyFromAmount.EnforceLowerCase = False
        Me.ARS010qmnyFromAmount.EnforceNormalCase = False
        Me.ARS010qmnyFromAmount.EnforceUpperCase = False
        Me.ARS010qmnyFromAmount.HasAssociateLabel = False
        Me.ARS010qmnyFromAmount.Location = New System.Drawing.Point(153, 213)
        Me.ARS010qmnyFromAmount.MaxLength = 14
        Me.ARS010qmnyFromAmount.MoneyPrecision = 2
        Me.ARS010qmnyFromAmount.Name = "ARS010qmnyFromAmount"
        Me.ARS010qmnyFromAmount.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qmnyFromAmount.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS010qmnyFromAmount.StripTabsFromClipboardText = True
        Me.ARS010qmnyFromAmount.TabIndex = 23
        Me.ARS010qmnyFromAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(395, 138)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 21)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Rcv Object:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS010qmnyToAmount
        '
        Me.ARS010qmnyToAmount.AllowNegativeNumbers = False
        Me.ARS010qmnyToAmount.AssociateLabel = Nothing
        Me.ARS010qmnyToAmount.AssociateLabelAutoSize = False
        Me.ARS010qmnyToAmount.AssociateLabelHighlightOnFocus = True
        Me.ARS010qmnyToAmount.AssociateLabelPadding = 5
        Me.ARS010qmnyToAmount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qmnyToAmount.AssociateLabelText = "-"
        Me.ARS010qmnyToAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qmnyToAmount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qmnyToAmount.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qmnyToAmount.ChangeBackColorOnFocus = True
        Me.ARS010qmnyToAmount.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Comma
        Me.ARS010qmnyToAmount.Editable = True
        Me.ARS010qmnyToAmount.EnforceLowerCase = False
        Me.ARS010qmnyToAmount.EnforceNormalCase = False
        Me.ARS010qmnyToAmount.EnforceUpperCase = False
        Me.ARS010qmnyToAmount.HasAssociateLabel = False
        Me.ARS010qmnyToAmount.Location = New System.Drawing.Point(282, 213)
        Me.ARS010qmnyToAmount.MaxLength = 14
        Me.ARS010qmnyToAmount.MoneyPrecision = 2
        Me.ARS010qmnyToAmount.Name = "ARS010qmnyToAmount"
        Me.ARS010qmnyToAmount.Size = New System.Drawing.Size(107, 20)
        Me.ARS010qmnyToAmount.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS010qmnyToAmount.StripTabsFromClipboardText = True
        Me.ARS010qmnyToAmount.TabIndex = 24
        Me.ARS010qmnyToAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ARS010qactAccount
        '
        Me.ARS010qactAccount.AcctTitle = "Set Fields"
        Me.ARS010qactAccount.AllowDropList = True
        Me.ARS010qactAccount.AllowLookUp = True
        Me.ARS010qactAccount.AllowPseudo = True
        Me.ARS010qactAccount.AllowQuestionMark = True
        Me.ARS010qactAccount.AllowQuestionMarksHistory = False
        Me.ARS010qactAccount.AssociateLabelAutoSize = False
        Me.ARS010qactAccount.AssociateLabelHighlightOnFocus = True
        Me.ARS010qactAccount.AssociateLabelPadding = 5
        Me.ARS010qactAccount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.ControlsRight
        Me.ARS010qactAccount.AssociateLabelText = "Set Fields"
        Me.ARS010qactAccount.BackColor = System.Drawing.Color.White
        Me.ARS010qactAccount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qactAccount.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.ARS010qactAccount.ChangeBackColorOnFocus = True
        Me.ARS010qactAccount.ClipText = ""
        Me.ARS010qactAccount.DataName = "Account"
        Me.ARS010qactAccount.Editable = True
        Me.ARS010qactAccount.EditingControlDataGridView = Nothing
        Me.ARS010qactAccount.EditingControlFormattedValue = ""
        Me.ARS010qactAccount.EditingControlRowIndex = 0
        Me.ARS010qactAccount.EditingControlValueChanged = True
        Me.ARS010qactAccount.FldCount = 0
        Me.ARS010qactAccount.FldPresetAllFields = ""
        Me.ARS010qactAccount.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ARS010qactAccount.FormattedText = ""
        Me.ARS010qactAccount.FormattingEnabled = True
        Me.ARS010qactAccount.GrowOnGotFocus = False
        Me.ARS010qactAccount.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.GrowNone
        Me.ARS010qactAccount.HasAssociateLabel = True
        Me.ARS010qactAccount.HeaderToolTip = "([Shift]+F1 for Help)"
        Me.ARS010qactAccount.IsMasterFile = False
        Me.ARS010qactAccount.Location = New System.Drawing.Point(497, 106)
        Me.ARS010qactAccount.Name = "ARS010qactAccount"
        Me.ARS010qactAccount.PromptChar = Global.Microsoft.VisualBasic.ChrW(95)
        Me.ARS010qactAccount.PseudoMode = False
        Me.ARS010qactAccount.SelLength = 0
        Me.ARS010qactAccount.SelStart = 0
        Me.ARS010qactAccount.Size = New System.Drawing.Size(486, 23)
        Me.ARS010qactAccount.TabIndex = 26
        '
        'ARS010qtxtRcvObject
        '
        Me.ARS010qtxtRcvObject.AllowNegativeNumbers = False
        Me.ARS010qtxtRcvObject.AssociateLabel = Nothing
        Me.ARS010qtxtRcvObject.AssociateLabelAutoSize = True
        Me.ARS010qtxtRcvObject.AssociateLabelHighlightOnFocus = True
        Me.ARS010qtxtRcvObject.AssociateLabelPadding = 5
        Me.ARS010qtxtRcvObject.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS010qtxtRcvObject.AssociateLabelText = "Rcv Object:"
        Me.ARS010qtxtRcvObject.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtRcvObject.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS010qtxtRcvObject.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS010qtxtRcvObject.ChangeBackColorOnFocus = True
        Me.ARS010qtxtRcvObject.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.ARS010qtxtRcvObject.Editable = True
        Me.ARS010qtxtRcvObject.EnforceLowerCase = False
        Me.ARS010qtxtRcvObject.EnforceNormalCase = False
        Me.ARS010qtxtRcvObject.EnforceUpperCase = False
        Me.ARS010qtxtRcvObject.HasAssociateLabel = False
        Me.ARS010qtxtRcvObject.Location = New System.Drawing.Point(499, 135)
        Me.ARS010qtxtRcvObject.MaxLength = 8
        Me.ARS010qtxtRcvObject.MoneyPrecision = 2
        Me.ARS010qtxtRcvObject.Name = "ARS010qtxtRcvObject"
        Me.ARS010qtxtRcvObject.Size = New System.Drawing.Size(108, 20)
        Me.ARS010qtxtRcvObject.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS010qtxtRcvObject.StripTabsFromClipboardText = True
        Me.ARS010qtxtRcvObject.TabIndex = 0
        '
        'ARS010qgrdSetUp
        '
        Me.ARS010qgrdSetUp.AllowAddNew = False
        Me.ARS010qgrdSetUp.AllowUserToAddRows = False
        Me.ARS010qgrdSetUp.AllowUserToDeleteRows = False
        Me.ARS010qgrdSetUp.AllowUserToOrderColumns = True
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Info
        Me.ARS010qgrdSetUp.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.ARS010qgrdSetUp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ARS010qgrdSetUp.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.ARS010qgrdSetUp.AutoTabInReadOnlyCell = False
        Me.ARS010qgrdSetUp.ChangeCellOnRightClick = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ARS010qgrdSetUp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.ARS010qgrdSetUp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ARS010qgrdSetUp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Type, Me.Number, Me.RecDate, Me.Reference, Me.Account, Me.Description, Me.Amount, Me.Rev, Me.RcvObct, Me.Vendor, Me.PONum, Me.AuditDate, Me.AuditID, Me.ArrIndex})
        Me.ARS010qgrdSetUp.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ARS010qgrdSetUp.DefaultCellStyle = DataGridViewCellStyle5
        Me.ARS010qgrdSetUp.Editable = False
        Me.ARS010qgrdSetUp.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ARS010qgrdSetUp.FileSaveLocation = ""
        Me.ARS010qgrdSetUp.GlobalGLDSYSDistrict = Nothing
        Me.ARS010qgrdSetUp.GridBold = False
        Me.ARS010qgrdSetUp.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ARS010qgrdSetUp.GrowingCombo = False
        Me.ARS010qgrdSetUp.HeaderBold = False
        Me.ARS010qgrdSetUp.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ARS010qgrdSetUp.ImportAllowFixedLengthFile = False
        Me.ARS010qgrdSetUp.ImportAppendData = True
        Me.ARS010qgrdSetUp.ImportBypassRowsWithDuplicateData = False
        Me.ARS010qgrdSetUp.ImportColumns = 0
        Me.ARS010qgrdSetUp.ImportFileLocation = Nothing
        Me.ARS010qgrdSetUp.ImportFixedLengthFileFilter = ""
        Me.ARS010qgrdSetUp.ImportFixedLengthFileFilterCol = -1
        Me.ARS010qgrdSetUp.ImportMaximumRows = 10000
        Me.ARS010qgrdSetUp.ImportProcessEveryAcctLine = False
        Me.ARS010qgrdSetUp.ImportRemoveHeader = True
        Me.ARS010qgrdSetUp.ImportReturnFixedLengthFileRow = False
        Me.ARS010qgrdSetUp.InterceptTabs = True
        Me.ARS010qgrdSetUp.JustCalculateNoOfPages = False
        Me.ARS010qgrdSetUp.Location = New System.Drawing.Point(8, 288)
        Me.ARS010qgrdSetUp.MultiSelect = False
        Me.ARS010qgrdSetUp.Name = "ARS010qgrdSetUp"
        Me.ARS010qgrdSetUp.Persistence = False
        Me.ARS010qgrdSetUp.PresetNewAccountClassColumnWithWildCards = False
        Me.ARS010qgrdSetUp.ProcessBackTabKeyPressed = False
        Me.ARS010qgrdSetUp.RowHeadersWidth = 40
        Me.ARS010qgrdSetUp.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.ARS010qgrdSetUp.RowHeight = 22
        Me.ARS010qgrdSetUp.Size = New System.Drawing.Size(1156, 185)
        Me.ARS010qgrdSetUp.SmartCombo = False
        Me.ARS010qgrdSetUp.TabIndex = 4
        Me.ARS010qgrdSetUp.WordWrap = True
        '
        'Type
        '
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        Me.Type.Width = 56
        '
        'Number
        '
        Me.Number.HeaderText = "Number"
        Me.Number.Name = "Number"
        Me.Number.Width = 69
        '
        'RecDate
        '
        DataGridViewCellStyle6.Format = "U"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.RecDate.DefaultCellStyle = DataGridViewCellStyle6
        Me.RecDate.HeaderText = "Date"
        Me.RecDate.Name = "RecDate"
        Me.RecDate.Width = 55
        '
        'Reference
        '
        Me.Reference.HeaderText = "Reference"
        Me.Reference.Name = "Reference"
        Me.Reference.Width = 82
        '
        'Account
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Account.DefaultCellStyle = DataGridViewCellStyle7
        Me.Account.HeaderText = "Account Title"
        Me.Account.Name = "Account"
        Me.Account.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Account.Width = 95
        '
        'Description
        '
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Description.Width = 85
        '
        'Amount
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle8
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.Width = 68
        '
        'Rev
        '
        Me.Rev.HeaderText = "Rev"
        Me.Rev.Name = "Rev"
        Me.Rev.Width = 52
        '
        'RcvObct
        '
        Me.RcvObct.HeaderText = "Rcv Objt"
        Me.RcvObct.Name = "RcvObct"
        Me.RcvObct.Width = 74
        '
        'Vendor
        '
        Me.Vendor.HeaderText = "Vendor"
        Me.Vendor.Name = "Vendor"
        Me.Vendor.Width = 66
        '
        'PONum
        '
        Me.PONum.HeaderText = "PO Number"
        Me.PONum.Name = "PONum"
        Me.PONum.Width = 87
        '
        'AuditDate
        '
        DataGridViewCellStyle9.Format = "d"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.AuditDate.DefaultCellStyle = DataGridViewCellStyle9
        Me.AuditDate.HeaderText = "Audit Date"
        Me.AuditDate.Name = "AuditDate"
        Me.AuditDate.Width = 82
        '
        'AuditID
        '
        Me.AuditID.HeaderText = "Audit ID"
        Me.AuditID.Name = "AuditID"
        Me.AuditID.Width = 70
        '
        'ArrIndex
        '
        Me.ArrIndex.HeaderText = "ArrIndex"
        Me.ArrIndex.Name = "ArrIndex"
        Me.ArrIndex.Visible = False
        Me.ArrIndex.Width = 71
        '
        'ARS020
        '
        Me.ARS020.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ARS020.Controls.Add(Me.GroupBox3)
        Me.ARS020.Location = New System.Drawing.Point(4, 22)
        Me.ARS020.Name = "ARS020"
        Me.ARS020.Padding = New System.Windows.Forms.Padding(3)
        Me.ARS020.Size = New System.Drawing.Size(1181, 491)
        Me.ARS020.TabIndex = 1
        Me.ARS020.Text = "Post Receipts - AR/RR (ARS020/21)"
        Me.ARS020.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ARS020qgrdPostRecs)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.lblARS020ERCurYear)
        Me.GroupBox3.Controls.Add(Me.ARS020qmnyTotal)
        Me.GroupBox3.Controls.Add(Me.ARS020qnbrEstablishedRecs)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1172, 479)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        '
        'ARS020qgrdPostRecs
        '
        Me.ARS020qgrdPostRecs.AllowAddNew = False
        Me.ARS020qgrdPostRecs.AllowUserToAddRows = False
        Me.ARS020qgrdPostRecs.AllowUserToDeleteRows = False
        Me.ARS020qgrdPostRecs.AllowUserToOrderColumns = True
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Info
        Me.ARS020qgrdPostRecs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.ARS020qgrdPostRecs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ARS020qgrdPostRecs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.ARS020qgrdPostRecs.AutoTabInReadOnlyCell = False
        Me.ARS020qgrdPostRecs.ChangeCellOnRightClick = False
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ARS020qgrdPostRecs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.ARS020qgrdPostRecs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ARS020qgrdPostRecs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ARS020Type, Me.ARS020Number, Me.FY, Me.ARS020Date, Me.ARS020Reference, Me.ARS020Account, Me.ARS020Description, Me.ARS020Amount, Me.ARS020Rev, Me.ARS020Object, Me.ARS020Vendor, Me.ARS020PONumber, Me.ARS020AuditDate, Me.ARS020AuditID, Me.ARS020ArrIndex})
        Me.ARS020qgrdPostRecs.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ARS020qgrdPostRecs.DefaultCellStyle = DataGridViewCellStyle12
        Me.ARS020qgrdPostRecs.Editable = False
        Me.ARS020qgrdPostRecs.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ARS020qgrdPostRecs.FileSaveLocation = ""
        Me.ARS020qgrdPostRecs.GlobalGLDSYSDistrict = Nothing
        Me.ARS020qgrdPostRecs.GridBold = False
        Me.ARS020qgrdPostRecs.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ARS020qgrdPostRecs.GrowingCombo = False
        Me.ARS020qgrdPostRecs.HeaderBold = False
        Me.ARS020qgrdPostRecs.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ARS020qgrdPostRecs.ImportAllowFixedLengthFile = False
        Me.ARS020qgrdPostRecs.ImportAppendData = True
        Me.ARS020qgrdPostRecs.ImportBypassRowsWithDuplicateData = False
        Me.ARS020qgrdPostRecs.ImportColumns = 0
        Me.ARS020qgrdPostRecs.ImportFileLocation = Nothing
        Me.ARS020qgrdPostRecs.ImportFixedLengthFileFilter = ""
        Me.ARS020qgrdPostRecs.ImportFixedLengthFileFilterCol = -1
        Me.ARS020qgrdPostRecs.ImportMaximumRows = 10000
        Me.ARS020qgrdPostRecs.ImportProcessEveryAcctLine = False
        Me.ARS020qgrdPostRecs.ImportRemoveHeader = True
        Me.ARS020qgrdPostRecs.ImportReturnFixedLengthFileRow = False
        Me.ARS020qgrdPostRecs.InterceptTabs = True
        Me.ARS020qgrdPostRecs.JustCalculateNoOfPages = False
        Me.ARS020qgrdPostRecs.Location = New System.Drawing.Point(8, 288)
        Me.ARS020qgrdPostRecs.MultiSelect = False
        Me.ARS020qgrdPostRecs.Name = "ARS020qgrdPostRecs"
        Me.ARS020qgrdPostRecs.Persistence = False
        Me.ARS020qgrdPostRecs.PresetNewAccountClassColumnWithWildCards = False
        Me.ARS020qgrdPostRecs.ProcessBackTabKeyPressed = False
        Me.ARS020qgrdPostRecs.RowHeadersWidth = 40
        Me.ARS020qgrdPostRecs.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.ARS020qgrdPostRecs.RowHeight = 22
        Me.ARS020qgrdPostRecs.Size = New System.Drawing.Size(1156, 185)
        Me.ARS020qgrdPostRecs.SmartCombo = False
        Me.ARS020qgrdPostRecs.TabIndex = 4
        Me.ARS020qgrdPostRecs.WordWrap = True
        '
        'ARS020Type
        '
        Me.ARS020Type.HeaderText = "Type"
        Me.ARS020Type.Name = "ARS020Type"
        Me.ARS020Type.Width = 56
        '
        'ARS020Number
        '
        Me.ARS020Number.HeaderText = "Number"
        Me.ARS020Number.Name = "ARS020Number"
        Me.ARS020Number.Width = 69
        '
        'FY
        '
        Me.FY.HeaderText = "FY"
        Me.FY.Name = "FY"
        Me.FY.Width = 45
        '
        'ARS020Date
        '
        DataGridViewCellStyle13.Format = "U"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.ARS020Date.DefaultCellStyle = DataGridViewCellStyle13
        Me.ARS020Date.HeaderText = "Date"
        Me.ARS020Date.Name = "ARS020Date"
        Me.ARS020Date.Width = 55
        '
        'ARS020Reference
        '
        Me.ARS020Reference.HeaderText = "Reference"
        Me.ARS020Reference.Name = "ARS020Reference"
        Me.ARS020Reference.Width = 82
        '
        'ARS020Account
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ARS020Account.DefaultCellStyle = DataGridViewCellStyle14
        Me.ARS020Account.HeaderText = "Account Title"
        Me.ARS020Account.Name = "ARS020Account"
        Me.ARS020Account.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ARS020Account.Width = 95
        '
        'ARS020Description
        '
        Me.ARS020Description.HeaderText = "Description"
        Me.ARS020Description.Name = "ARS020Description"
        Me.ARS020Description.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ARS020Description.Width = 85
        '
        'ARS020Amount
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.ARS020Amount.DefaultCellStyle = DataGridViewCellStyle15
        Me.ARS020Amount.HeaderText = "Amount"
        Me.ARS020Amount.Name = "ARS020Amount"
        Me.ARS020Amount.Width = 68
        '
        'ARS020Rev
        '
        Me.ARS020Rev.HeaderText = "Rev"
        Me.ARS020Rev.Name = "ARS020Rev"
        Me.ARS020Rev.Width = 52
        '
        'ARS020Object
        '
        Me.ARS020Object.HeaderText = "Rcv Objt"
        Me.ARS020Object.Name = "ARS020Object"
        Me.ARS020Object.Width = 74
        '
        'ARS020Vendor
        '
        Me.ARS020Vendor.HeaderText = "Vendor"
        Me.ARS020Vendor.Name = "ARS020Vendor"
        Me.ARS020Vendor.Width = 66
        '
        'ARS020PONumber
        '
        Me.ARS020PONumber.HeaderText = "PO Number"
        Me.ARS020PONumber.Name = "ARS020PONumber"
        Me.ARS020PONumber.Width = 87
        '
        'ARS020AuditDate
        '
        DataGridViewCellStyle16.Format = "d"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.ARS020AuditDate.DefaultCellStyle = DataGridViewCellStyle16
        Me.ARS020AuditDate.HeaderText = "Audit Date"
        Me.ARS020AuditDate.Name = "ARS020AuditDate"
        Me.ARS020AuditDate.Width = 82
        '
        'ARS020AuditID
        '
        Me.ARS020AuditID.HeaderText = "Audit ID"
        Me.ARS020AuditID.Name = "ARS020AuditID"
        Me.ARS020AuditID.Width = 70
        '
        'ARS020ArrIndex
        '
        Me.ARS020ArrIndex.HeaderText = "ArrIndex"
        Me.ARS020ArrIndex.Name = "ARS020ArrIndex"
        Me.ARS020ArrIndex.Visible = False
        Me.ARS020ArrIndex.Width = 71
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(366, 262)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Total:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblARS020ERCurYear
        '
        Me.lblARS020ERCurYear.Location = New System.Drawing.Point(6, 262)
        Me.lblARS020ERCurYear.Name = "lblARS020ERCurYear"
        Me.lblARS020ERCurYear.Size = New System.Drawing.Size(235, 21)
        Me.lblARS020ERCurYear.TabIndex = 0
        Me.lblARS020ERCurYear.Text = "Established Receivables (Cur FY):"
        Me.lblARS020ERCurYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ARS020qmnyTotal
        '
        Me.ARS020qmnyTotal.AllowNegativeNumbers = False
        Me.ARS020qmnyTotal.AssociateLabelAutoSize = True
        Me.ARS020qmnyTotal.AssociateLabelHighlightOnFocus = True
        Me.ARS020qmnyTotal.AssociateLabelPadding = 5
        Me.ARS020qmnyTotal.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS020qmnyTotal.AssociateLabelText = ""
        Me.ARS020qmnyTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qmnyTotal.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qmnyTotal.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qmnyTotal.ChangeBackColorOnFocus = True
        Me.ARS020qmnyTotal.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Comma
        Me.ARS020qmnyTotal.Editable = False
        Me.ARS020qmnyTotal.Enabled = False
        Me.ARS020qmnyTotal.EnforceLowerCase = False
        Me.ARS020qmnyTotal.EnforceNormalCase = False
        Me.ARS020qmnyTotal.EnforceUpperCase = False
        Me.ARS020qmnyTotal.HasAssociateLabel = True
        Me.ARS020qmnyTotal.Location = New System.Drawing.Point(417, 259)
        Me.ARS020qmnyTotal.MoneyPrecision = 2
        Me.ARS020qmnyTotal.Name = "ARS020qmnyTotal"
        Me.ARS020qmnyTotal.ReadOnly = True
        Me.ARS020qmnyTotal.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qmnyTotal.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS020qmnyTotal.StripTabsFromClipboardText = True
        Me.ARS020qmnyTotal.TabIndex = 3
        Me.ARS020qmnyTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ARS020qnbrEstablishedRecs
        '
        Me.ARS020qnbrEstablishedRecs.AllowNegativeNumbers = False
        Me.ARS020qnbrEstablishedRecs.AssociateLabelAutoSize = True
        Me.ARS020qnbrEstablishedRecs.AssociateLabelHighlightOnFocus = True
        Me.ARS020qnbrEstablishedRecs.AssociateLabelPadding = 5
        Me.ARS020qnbrEstablishedRecs.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.ARS020qnbrEstablishedRecs.AssociateLabelText = ""
        Me.ARS020qnbrEstablishedRecs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qnbrEstablishedRecs.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ARS020qnbrEstablishedRecs.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ARS020qnbrEstablishedRecs.ChangeBackColorOnFocus = True
        Me.ARS020qnbrEstablishedRecs.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.ARS020qnbrEstablishedRecs.Editable = False
        Me.ARS020qnbrEstablishedRecs.Enabled = False
        Me.ARS020qnbrEstablishedRecs.EnforceLowerCase = False
        Me.ARS020qnbrEstablishedRecs.EnforceNormalCase = False
        Me.ARS020qnbrEstablishedRecs.EnforceUpperCase = False
        Me.ARS020qnbrEstablishedRecs.HasAssociateLabel = True
        Me.ARS020qnbrEstablishedRecs.Location = New System.Drawing.Point(254, 259)
        Me.ARS020qnbrEstablishedRecs.MoneyPrecision = 2
        Me.ARS020qnbrEstablishedRecs.Name = "ARS020qnbrEstablishedRecs"
        Me.ARS020qnbrEstablishedRecs.ReadOnly = True
        Me.ARS020qnbrEstablishedRecs.Size = New System.Drawing.Size(107, 20)
        Me.ARS020qnbrEstablishedRecs.StripTabsAndNewlinesFromClipboardText = False
        Me.ARS020qnbrEstablishedRecs.StripTabsFromClipboardText = True
        Me.ARS020qnbrEstablishedRecs.TabIndex = 1
        Me.ARS020qnbrEstablishedRecs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox4.Controls.Add(Me.grpQuickARS02)
        Me.GroupBox4.Controls.Add(Me.ARS020chkViaReserve)
        Me.GroupBox4.Controls.Add(Me.ARS020chkViaRevenue)
        Me.GroupBox4.Controls.Add(Me.ARS020qdteToDate)
        Me.GroupBox4.Controls.Add(Me.ARS020qdteFromDate)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.ARS020chkTypeAR)
        Me.GroupBox4.Controls.Add(Me.ARS020chkTypeXR)
        Me.GroupBox4.Controls.Add(Me.ARS020qactAccount)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.ARS020qtxtFromReference)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.ARS020qtxtToRecNum)
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Controls.Add(Me.RadioButton4)
        Me.GroupBox4.Controls.Add(Me.ARS020qtxtDesc)
        Me.GroupBox4.Controls.Add(Me.ARS020qtxtToReference)
        Me.GroupBox4.Controls.Add(Me.ARS020qtxtFromRecNum)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.ARS020qmnyFromAmount)
        Me.GroupBox4.Controls.Add(Me.ARS020qmnyToAmount)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.ARS020qtxtRcvObject)
        Me.GroupBox4.Controls.Add(Me.qdrpYearsBack)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 9)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1160, 241)
        Me.GroupBox4.TabIndex = 41
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Filter"
        '
        'grpQuickARS02
        '
        Me.grpQuickARS02.Controls.Add(Me.optQuickAR02)
        Me.grpQuickARS02.Controls.Add(Me.optQuickXR02)
        Me.grpQuickARS02.Controls.Add(Me.btnQuickARS02)
        Me.grpQuickARS02.Controls.Add(Me.Label52)
        Me.grpQuickARS02.Controls.Add(Me.qtbQuickARS02)
        Me.grpQuickARS02.Location = New System.Drawing.Point(636, 10)
        Me.grpQuickARS02.Name = "grpQuickARS02"
        Me.grpQuickARS02.Size = New System.Drawing.Size(431, 69)
        Me.grpQuickARS02.TabIndex = 0
        Me.grpQuickARS02.TabStop = False
        Me.grpQuickARS02.Text = "&Post Receipts - Quick Change"
        '
        'optQuickAR02
        '
        Me.optQuickAR02.AutoSize = True
        Me.optQuickAR02.Checked = True
        Me.optQuickAR02.Location = New System.Drawing.Point(10, 18)
        Me.optQuickAR02.Name = "optQuickAR02"
        Me.optQuickAR02.Size = New System.Drawing.Size(85, 17)
        Me.optQuickAR02.TabIndex = 0
        Me.optQuickAR02.TabStop = True
        Me.optQuickAR02.Text = "Accrual (AR)"
        Me.optQuickAR02.UseVisualStyleBackColor = True
        '
        'optQuickXR02
        '
        Me.optQuickXR02.AutoSize = True
        Me.optQuickXR02.Location = New System.Drawing.Point(10, 42)
        Me.optQuickXR02.Name = "optQuickXR02"
        Me.optQuickXR02.Size = New System.Drawing.Size(108, 17)
        Me.optQuickXR02.TabIndex = 1
        Me.optQuickXR02.Text = "Current Year (XR)"
        Me.optQuickXR02.UseVisualStyleBackColor = True
        '
        'btnQuickARS02
        '
        Me.btnQuickARS02.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnQuickARS02.Location = New System.Drawing.Point(331, 12)
        Me.btnQuickARS02.Name = "btnQuickARS02"
        Me.btnQuickARS02.Size = New System.Drawing.Size(90, 51)
        Me.btnQuickARS02.TabIndex = 4
        Me.btnQuickARS02.Text = "Quick Add"
        Me.btnQuickARS02.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(165, 20)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(104, 13)
        Me.Label52.TabIndex = 2
        Me.Label52.Text = "Receivable Number:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'qtbQuickARS02
        '
        Me.qtbQuickARS02.AllowNegativeNumbers = False
        Me.qtbQuickARS02.AssociateLabel = Nothing
        Me.qtbQuickARS02.AssociateLabelAutoSize = True
        Me.qtbQuickARS02.AssociateLabelHighlightOnFocus = True
        Me.qtbQuickARS02.AssociateLabelPadding = 5
        Me.qtbQuickARS02.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtbQuickARS02.AssociateLabelText = "Receivable Number:"
        Me.qtbQuickARS02.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbQuickARS02.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbQuickARS02.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbQuickARS02.ChangeBackColorOnFocus = True
        Me.qtbQuickARS02.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.qtbQuickARS02.Editable = True
        Me.qtbQuickARS02.EnforceLowerCase = False
        Me.qtbQuickARS02.EnforceNormalCase = False
        Me.qtbQuickARS02.EnforceUpperCase = False
        Me.qtbQuickARS02.HasAssociateLabel = False
        Me.qtbQuickARS02.Location = New System.Drawing.Point(170, 41)
    End Sub

End Class
