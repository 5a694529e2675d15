' Stand-in for the maker's client framework: the maker's controls the forms are built from
' (TELTANORSystem.GUI.Controls). Each derives from the WinForms control it stands in for and keeps the
' settings the designer files give it. What the program relies on is done for real: Editable (read-only
' shown in BackColorOnUnEditable, not disabled), cleared dates, the account-class layout with pseudo
' mode and lookup requests, and the grid's row helpers and CSV output.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Namespace TELTANORSystem.GUI.Controls

    ''' <summary>A text box. Programmatic Text is kept as given; ContentSpec and Enforce*Case filter typed keys only.</summary>
    Public Class TELTANORTextBox
        Inherits TextBox

        Private _editable As Boolean = True
        Private _editableBackColor As Color = SystemColors.Window

        Public Property AllowNegativeNumbers As Boolean
        Public Property AssociateLabel As System.Windows.Forms.Label
        Public Property AssociateLabelAutoSize As Boolean
        Public Property AssociateLabelHighlightOnFocus As Boolean
        Public Property AssociateLabelPadding As Integer
        Public Property AssociateLabelPosition As TELTANORCaptionlabelPosition
        Public Property AssociateLabelText As String
        Public Property BackColorOnFocus As Color = Color.FromArgb(240, 248, 255)
        Public Property BackColorOnUnEditable As Color = Color.FromArgb(255, 250, 205)
        Public Property ChangeBackColorOnFocus As Boolean
        Public Property ContentSpec As TELTANORTextSpec = TELTANORTextSpec.All
        Public Property EnforceLowerCase As Boolean
        Public Property EnforceNormalCase As Boolean
        Public Property EnforceUpperCase As Boolean
        Public Property HasAssociateLabel As Boolean
        Public Property MoneyPrecision As Integer = 2
        Public Property StripTabsAndNewlinesFromClipboardText As Boolean
        Public Property StripTabsFromClipboardText As Boolean

        ''' <summary>False makes the box read-only and shows it in BackColorOnUnEditable; it stays enabled.</summary>
        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(ByVal value As Boolean)
                If value = _editable Then Return
                If value Then
                    _editable = True
                    MyBase.ReadOnly = False
                    BackColor = _editableBackColor
                Else
                    If BackColor <> BackColorOnUnEditable Then _editableBackColor = BackColor
                    _editable = False
                    MyBase.ReadOnly = True
                    BackColor = BackColorOnUnEditable
                End If
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) AndAlso Not MyBase.ReadOnly Then
                Dim c As Char = e.KeyChar
                If EnforceUpperCase Then
                    c = Char.ToUpper(c)
                ElseIf EnforceLowerCase Then
                    c = Char.ToLower(c)
                End If
                If Not Accepts(c) Then
                    e.Handled = True
                    Return
                End If
                e.KeyChar = c
            End If
            MyBase.OnKeyPress(e)
        End Sub

        ''' <summary>Whether a typed character fits ContentSpec.</summary>
        Private Function Accepts(ByVal c As Char) As Boolean
            Select Case ContentSpec
                Case TELTANORTextSpec.Numeric, TELTANORTextSpec.IntegerNumber, TELTANORTextSpec.NewContType
                    Return Char.IsDigit(c)
                Case TELTANORTextSpec.Money, TELTANORTextSpec.Cash, TELTANORTextSpec.Comma, TELTANORTextSpec.PrintTotals
                    ' One decimal point: a second is refused unless the selection it replaces holds the first.
                    Return Char.IsDigit(c) OrElse (c = "."c AndAlso Not Text.Remove(SelectionStart, SelectionLength).Contains(".")) OrElse
                        c = ","c OrElse (c = "-"c AndAlso AllowNegativeNumbers)
                Case TELTANORTextSpec.Alphanumeric
                    Return Char.IsLetterOrDigit(c) OrElse c = " "c
                Case Else
                    Return True
            End Select
        End Function

    End Class

    ''' <summary>A check box. Editable False keeps the user from changing it.</summary>
    Public Class TELTANORCheckBox
        Inherits CheckBox

        Public Property Editable As Boolean
            Get
                Return AutoCheck
            End Get
            Set(ByVal value As Boolean)
                AutoCheck = value
            End Set
        End Property

    End Class

    ''' <summary>A combo box. Editable False keeps the user from changing the selection.</summary>
    Public Class TELTANORComboBox
        Inherits ComboBox

        Private _editable As Boolean = True
        Private _editableBackColor As Color = SystemColors.Window

        Public Property AssociateLabel As System.Windows.Forms.Label
        Public Property AssociateLabelAutoSize As Boolean
        Public Property AssociateLabelHighlightOnFocus As Boolean
        Public Property AssociateLabelPadding As Integer
        Public Property AssociateLabelPosition As TELTANORCaptionlabelPosition
        Public Property AssociateLabelText As String
        Public Property BackColorOnUnEditable As Color = Color.FromArgb(255, 250, 205)
        Public Property GrowOnGotFocus As Boolean
        Public Property GrowToFit As TELTANORControlGrowToFitSpecs
        Public Property HasAssociateLabel As Boolean
        Public Property IsMasterFile As Boolean

        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(ByVal value As Boolean)
                If value = _editable Then Return
                If value Then
                    _editable = True
                    BackColor = _editableBackColor
                Else
                    If BackColor <> BackColorOnUnEditable Then _editableBackColor = BackColor
                    _editable = False
                    BackColor = BackColorOnUnEditable
                End If
            End Set
        End Property

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If Not _editable AndAlso e.KeyCode <> Keys.Tab Then
                e.Handled = True
                e.SuppressKeyPress = True
                Return
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not _editable Then
                e.Handled = True
                Return
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If Not _editable Then
                Focus()
                Return
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnDropDown(ByVal e As EventArgs)
            MyBase.OnDropDown(e)
            If Not _editable Then DroppedDown = False
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            If Not _editable Then
                Dim h As HandledMouseEventArgs = TryCast(e, HandledMouseEventArgs)
                If h IsNot Nothing Then h.Handled = True
                Return
            End If
            MyBase.OnMouseWheel(e)
        End Sub

    End Class

    ''' <summary>
    ''' A date picker that can show no date. ClearDate blanks it and DateOnScreen then reads #12/31/1899#;
    ''' setting Value (or DateOnScreen) shows that date again. A date on or before 12/31/1899 (the cleared
    ''' marker, or an unset #1/1/0001#) clears the picker instead of being refused.
    ''' </summary>
    Public Class TELTANORDate
        Inherits DateTimePicker

        Private Shared ReadOnly ClearedDate As Date = #12/31/1899#

        Private _cleared As Boolean
        Private _customFormat As String
        Private _format As DateTimePickerFormat
        Private _editable As Boolean = True
        Private _editableBackColor As Color = SystemColors.Window
        ' The last date taken, so a change the user makes while not Editable can be put back.
        Private _accepted As Date
        Private _settingValue As Integer
        Private _reverting As Boolean

        Public Property AssociateLabel As System.Windows.Forms.Label
        Public Property AssociateLabelAutoSize As Boolean
        Public Property AssociateLabelHighlightOnFocus As Boolean
        Public Property AssociateLabelPadding As Integer
        Public Property AssociateLabelPosition As TELTANORCaptionlabelPosition
        Public Property AssociateLabelText As String
        Public Property BackColorOnUnEditable As Color = Color.FromArgb(255, 250, 205)
        Public Property ChangeBackColorOnFocus As Boolean
        Public Property DateOnError As TELTANORDateOnErrorSpecs
        Public Property DateTimeFormat As TELTANORDateTimeFormat
        Public Property HasAssociateLabel As Boolean
        Public Property Style As TELTANORDatePickerStyle

        Public Sub New()
            _customFormat = MyBase.CustomFormat
            _format = MyBase.Format
            _accepted = MyBase.Value
        End Sub

        ''' <summary>The date shown: date only, or #12/31/1899# when cleared.</summary>
        Public Property DateOnScreen As Date
            Get
                If _cleared Then Return ClearedDate
                Return MyBase.Value.Date
            End Get
            Set(ByVal value As Date)
                Me.Value = value
            End Set
        End Property

        Public Shadows Property Value As Date
            Get
                Return MyBase.Value
            End Get
            Set(ByVal value As Date)
                If value.Date <= ClearedDate Then
                    ClearDate()
                    Return
                End If
                ShowDate()
                _settingValue += 1
                Try
                    MyBase.Value = value
                Finally
                    _settingValue -= 1
                End Try
                _accepted = MyBase.Value
            End Set
        End Property

        Public Shadows Property CustomFormat As String
            Get
                Return _customFormat
            End Get
            Set(ByVal value As String)
                _customFormat = value
                If Not _cleared Then MyBase.CustomFormat = value
            End Set
        End Property

        Public Shadows Property Format As DateTimePickerFormat
            Get
                Return _format
            End Get
            Set(ByVal value As DateTimePickerFormat)
                _format = value
                If Not _cleared Then MyBase.Format = value
            End Set
        End Property

        ''' <summary>Blanks the picker; DateOnScreen reads #12/31/1899# until a date is set or picked.</summary>
        Public Sub ClearDate()
            _cleared = True
            MyBase.Format = DateTimePickerFormat.Custom
            MyBase.CustomFormat = " "
            Invalidate()
        End Sub

        Private Sub ShowDate()
            If Not _cleared Then Return
            _cleared = False
            MyBase.CustomFormat = _customFormat
            MyBase.Format = _format
            Invalidate()
        End Sub

        ''' <summary>False keeps the user from changing the date and shows it in BackColorOnUnEditable; it stays enabled.</summary>
        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(ByVal value As Boolean)
                If value = _editable Then Return
                If value Then
                    _editable = True
                    BackColor = _editableBackColor
                Else
                    If BackColor <> BackColorOnUnEditable Then _editableBackColor = BackColor
                    _editable = False
                    BackColor = BackColorOnUnEditable
                End If
            End Set
        End Property

        Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
            If _reverting Then Return
            If _settingValue = 0 AndAlso Not _editable AndAlso MyBase.Value <> _accepted AndAlso _
               _accepted >= MinDate AndAlso _accepted <= MaxDate Then
                _reverting = True
                Try
                    MyBase.Value = _accepted
                Finally
                    _reverting = False
                End Try
                Return
            End If
            ' A date the user picks or types shows again after ClearDate.
            If _settingValue = 0 Then ShowDate()
            _accepted = MyBase.Value
            MyBase.OnValueChanged(eventargs)
        End Sub

    End Class

    ''' <summary>The date picker the forms place.</summary>
    Public Class TELTANORDateTimePicker2
        Inherits TELTANORDate
    End Class

    ''' <summary>
    ''' An account-class entry box. Setup takes the layout from FldCount, FldLen, FldDelimiter and FldNumeric.
    ''' In account mode Text shows the account with the delimiters, ClipText is it without them. In pseudo
    ''' mode Text (and ClipText) is the pseudo code typed. F3 toggles the mode (AllowPseudo); F2 or a
    ''' double-click raises RequestLookUp (AllowLookUp). AcctTitle is shown as the tool tip. Editable and
    ''' the colour and label settings are the text box's.
    ''' </summary>
    Public Class TELTANORAccountClass
        Inherits TELTANORTextBox

        Public Event PseudoModeChanged(ByVal sender As Object, ByVal pseudo As Boolean)
        Public Event RequestLookUp As EventHandler

        Private Const PseudoTitle As String = "Pseudo Code"
        Private Const NoDelimiter As Char = ChrW(0)

        ' The layout being given (Fld*) and the one Setup applied (_seg*).
        Private _fldLen() As Integer = {}
        Private _fldDelim() As Char = {}
        Private _fldNumeric() As Boolean = {}
        Private _segLen() As Integer = {}
        Private _segDelim() As Char = {}
        Private _segNumeric() As Boolean = {}

        Private _pseudoMode As Boolean
        Private _acctTitle As String = ""
        ' While in pseudo mode: the account text and title of account mode.
        Private _accountText As String = ""
        Private _accountTitle As String = ""
        Private ReadOnly _tip As New ToolTip()

        Public Property AllowDropList As Boolean
        Public Property AllowLookUp As Boolean
        Public Property AllowPseudo As Boolean
        Public Property AllowQuestionMark As Boolean = True
        Public Property AllowQuestionMarksHistory As Boolean
        Public Property DataName As String = ""
        Public Property FldPresetAllFields As String = ""
        Public Property FormattingEnabled As Boolean
        Public Property GrowOnGotFocus As Boolean
        Public Property GrowToFit As TELTANORControlGrowToFitSpecs
        Public Property HeaderToolTip As String = ""
        Public Property IsMasterFile As Boolean
        Public Property PromptChar As Char = "_"c

        Public Property SelStart As Integer
            Get
                Return SelectionStart
            End Get
            Set(ByVal value As Integer)
                SelectionStart = value
            End Set
        End Property

        Public Property SelLength As Integer
            Get
                Return SelectionLength
            End Get
            Set(ByVal value As Integer)
                SelectionLength = value
            End Set
        End Property

        Public Property FldCount As Integer
            Get
                Return _fldLen.Length
            End Get
            Set(ByVal value As Integer)
                ReDim Preserve _fldLen(value - 1)
                ReDim Preserve _fldDelim(value - 1)
                ReDim Preserve _fldNumeric(value - 1)
            End Set
        End Property

        Public Property FldLen(ByVal index As Integer) As Integer
            Get
                Return _fldLen(index)
            End Get
            Set(ByVal value As Integer)
                _fldLen(index) = value
            End Set
        End Property

        ''' <summary>The delimiter shown after field index; ChrW(0) (from an empty one) means none.</summary>
        Public Property FldDelimiter(ByVal index As Integer) As Char
            Get
                Return _fldDelim(index)
            End Get
            Set(ByVal value As Char)
                _fldDelim(index) = value
            End Set
        End Property

        Public Property FldNumeric(ByVal index As Integer) As Boolean
            Get
                Return _fldNumeric(index)
            End Get
            Set(ByVal value As Boolean)
                _fldNumeric(index) = value
            End Set
        End Property

        ''' <summary>Applies the layout given through the Fld* properties and shows the account in it.</summary>
        Public Sub Setup()
            Dim clip As String = Unformat(Text)
            Dim savedClip As String = Unformat(_accountText)
            _segLen = CType(_fldLen.Clone(), Integer())
            _segDelim = CType(_fldDelim.Clone(), Char())
            _segNumeric = CType(_fldNumeric.Clone(), Boolean())
            If _pseudoMode Then
                _accountText = FormatAcct(savedClip)
            Else
                Text = FormatAcct(clip)
            End If
        End Sub

        ''' <summary>The account without delimiters (in pseudo mode: the pseudo code).</summary>
        Public Property ClipText As String
            Get
                If _pseudoMode Then Return Text
                Return Unformat(Text)
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = ""
                If _pseudoMode Then
                    Text = value
                Else
                    Text = FormatAcct(value)
                End If
            End Set
        End Property

        ''' <summary>The account with the delimiters; setting it takes a delimited (or plain) account.</summary>
        Public Property FormattedText As String
            Get
                If _pseudoMode Then Return Text
                Return FormatAcct(Unformat(Text))
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = ""
                If _pseudoMode Then
                    Text = value
                Else
                    Text = FormatAcct(Unformat(value))
                End If
            End Set
        End Property

        ''' <summary>An account class in this control's layout, with the delimiters; the control's value is unchanged.</summary>
        Public Function FormatAcct(ByVal acctclass As String) As String
            If acctclass Is Nothing Then Return ""
            If _segLen.Length = 0 Then Return acctclass
            Dim sb As New StringBuilder()
            Dim pos As Integer = 0
            For i As Integer = 0 To _segLen.Length - 1
                If pos >= acctclass.Length Then Exit For
                If i > 0 AndAlso _segDelim(i - 1) <> NoDelimiter Then sb.Append(_segDelim(i - 1))
                Dim take As Integer = Math.Min(Math.Max(_segLen(i), 0), acctclass.Length - pos)
                sb.Append(acctclass, pos, take)
                pos += take
            Next
            If pos < acctclass.Length Then sb.Append(acctclass.Substring(pos).TrimEnd())
            Return sb.ToString()
        End Function

        ''' <summary>Takes the delimiters out of a (possibly partly) delimited account.</summary>
        Private Function Unformat(ByVal text As String) As String
            If text Is Nothing Then Return ""
            If _segLen.Length = 0 Then Return text
            Dim sb As New StringBuilder()
            Dim pos As Integer = WalkSegments(text, sb)
            If pos < text.Length Then sb.Append(text.Substring(pos).TrimEnd())
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Reads the fields of text in order: each takes up to its length, ending early at its delimiter,
        ''' and the delimiter after it is skipped. Returns the position after the last field; the index of
        ''' the first unfinished field goes to lastField (the field count when all are complete).
        ''' </summary>
        Private Function WalkSegments(ByVal text As String, ByVal sb As StringBuilder, Optional ByRef lastField As Integer = 0) As Integer
            Dim pos As Integer = 0
            For i As Integer = 0 To _segLen.Length - 1
                Dim took As Integer = 0
                While took < _segLen(i) AndAlso pos < text.Length AndAlso (_segDelim(i) = NoDelimiter OrElse text(pos) <> _segDelim(i))
                    If sb IsNot Nothing Then sb.Append(text(pos))
                    pos += 1
                    took += 1
                End While
                If took < _segLen(i) AndAlso (pos >= text.Length OrElse _segDelim(i) = NoDelimiter) Then
                    lastField = i
                    Return pos
                End If
                If pos < text.Length AndAlso _segDelim(i) <> NoDelimiter AndAlso text(pos) = _segDelim(i) Then pos += 1
            Next
            lastField = _segLen.Length
            Return pos
        End Function

        Public Property PseudoMode As Boolean
            Get
                Return _pseudoMode
            End Get
            Set(ByVal value As Boolean)
                If value <> _pseudoMode Then ToggleAccountMode()
            End Set
        End Property

        ''' <summary>Switches between account and pseudo-code entry and raises PseudoModeChanged.</summary>
        Public Sub ToggleAccountMode()
            If _pseudoMode Then
                _pseudoMode = False
                Text = _accountText
                AcctTitle = _accountTitle
            Else
                _accountText = Text
                _accountTitle = _acctTitle
                _pseudoMode = True
                Text = ""
                AcctTitle = PseudoTitle
            End If
            RaiseEvent PseudoModeChanged(Me, _pseudoMode)
        End Sub

        ''' <summary>The title of the account fields (in pseudo mode: "Pseudo Code"), shown as the tool tip.</summary>
        Public Property AcctTitle As String
            Get
                Return _acctTitle
            End Get
            Set(ByVal value As String)
                _acctTitle = If(value, "")
                _tip.SetToolTip(Me, _acctTitle)
            End Set
        End Property

        ''' <summary>The district account-class layout this control was set up with.</summary>
        Public ReadOnly Property CurrGLDSYSDistrict As Databases.GLDSYS.DISTRICT
            Get
                Dim d As New Databases.GLDSYS.DISTRICT("")
                Dim n As Integer = _segLen.Length
                If d.AcFieldLen.Length < n Then
                    ReDim Preserve d.AcFieldLen(n - 1)
                    ReDim Preserve d.AcFieldStart(n - 1)
                    ReDim Preserve d.AcFieldType(n - 1)
                    ReDim Preserve d.AcFieldDelim(n - 1)
                End If
                d.AcctTitle = If(_pseudoMode, _accountTitle, _acctTitle)
                d.AcNoFields = n
                Dim start As Integer = 1
                For i As Integer = 0 To n - 1
                    d.AcFieldLen(i) = _segLen(i)
                    d.AcFieldStart(i) = start
                    d.AcFieldType(i) = If(_segNumeric(i), "N", "")
                    d.AcFieldDelim(i) = If(_segDelim(i) = NoDelimiter, "", CStr(_segDelim(i)))
                    start += _segLen(i)
                Next
                d.AcctclassLen = start - 1
                Return d
            End Get
        End Property

        ''' <summary>F2 and F3 reach the box before the window's menu shortcuts while it has focus.</summary>
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If Editable AndAlso Not MyBase.ReadOnly Then
                If keyData = Keys.F2 AndAlso AllowLookUp Then
                    RaiseEvent RequestLookUp(Me, EventArgs.Empty)
                    Return True
                ElseIf keyData = Keys.F3 AndAlso AllowPseudo Then
                    ToggleAccountMode()
                    Return True
                End If
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            If Editable AndAlso Not MyBase.ReadOnly AndAlso AllowLookUp Then RaiseEvent RequestLookUp(Me, EventArgs.Empty)
        End Sub

        ''' <summary>In account mode a typed character must fit the field it goes into.</summary>
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not _pseudoMode AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Accepts(e.KeyChar) Then
                e.Handled = True
                Return
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Private Function Accepts(ByVal c As Char) As Boolean
            If c = "?"c Then Return AllowQuestionMark
            If Array.IndexOf(_segDelim, c) >= 0 Then Return True
            Dim field As Integer
            WalkSegments(Text.Substring(0, SelectionStart), Nothing, field)
            If field < _segNumeric.Length AndAlso _segNumeric(field) Then Return Char.IsDigit(c)
            Return Char.IsLetterOrDigit(c)
        End Function

        ''' <summary>On leaving, an account typed without (or with some) delimiters is shown in the layout.</summary>
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            If Not _pseudoMode Then
                Dim shown As String = FormatAcct(Unformat(Text))
                If shown <> Text Then Text = shown
            End If
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    ''' <summary>The account-class box the forms place; it can also serve as a grid cell's editing control.</summary>
    Public Class TELTANORAccountClassEditingControl
        Inherits TELTANORAccountClass
        Implements IDataGridViewEditingControl

        Private _grid As DataGridView
        Private _rowIndex As Integer
        Private _valueChanged As Boolean

        Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
            Get
                Return _grid
            End Get
            Set(ByVal value As DataGridView)
                _grid = value
            End Set
        End Property

        Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                Return FormattedText
            End Get
            Set(ByVal value As Object)
                FormattedText = If(value Is Nothing, "", value.ToString())
            End Set
        End Property

        Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
            Get
                Return _rowIndex
            End Get
            Set(ByVal value As Integer)
                _rowIndex = value
            End Set
        End Property

        Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
            Get
                Return _valueChanged
            End Get
            Set(ByVal value As Boolean)
                _valueChanged = value
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return MyBase.Cursor
            End Get
        End Property

        Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                Return False
            End Get
        End Property

        Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            Font = dataGridViewCellStyle.Font
            ForeColor = dataGridViewCellStyle.ForeColor
            BackColor = dataGridViewCellStyle.BackColor
        End Sub

        Public Function EditingControlWantsInputKey(ByVal keyData As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            Select Case keyData And Keys.KeyCode
                Case Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.F2, Keys.F3
                    Return True
                Case Else
                    Return Not dataGridViewWantsInputKey
            End Select
        End Function

        Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return EditingControlFormattedValue
        End Function

        Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
            If selectAll Then
                Me.SelectAll()
            Else
                SelectionStart = TextLength
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If _grid IsNot Nothing Then
                _valueChanged = True
                _grid.NotifyCurrentCellDirty(True)
            End If
        End Sub

    End Class

    ''' <summary>
    ''' A grid with row helpers and CSV output. When a form handles DblClickdataRow or EnterKeyPressed,
    ''' a double-click on a data row or the Enter key raises that event in place of CellDoubleClick or the
    ''' KeyDown for Enter, so one action opens one dialog; otherwise the standard events come as usual.
    ''' </summary>
    Public Class TELTANORGridNET
        Inherits DataGridView

        Public Enum GridColumnType
            None
            Text
        End Enum

        Public Event DblClickdataRow()
        Public Event EnterKeyPressed(ByVal RowNumber As Integer, ByVal ColumnNumber As Integer)

        Public Property AllowAddNew As Boolean
        Public Property AutoTabInReadOnlyCell As Boolean
        Public Property ChangeCellOnRightClick As Boolean
        Public Property ColumnType As GridColumnType
        Public Property FileSaveLocation As String = ""
        Public Property GlobalGLDSYSDistrict As Databases.GLDSYS.DISTRICT
        Public Property GridBold As Boolean
        ''' <summary>The font of the grid's cells.</summary>
        Public Property GridFont As Font
            Get
                Return DefaultCellStyle.Font
            End Get
            Set(ByVal value As Font)
                DefaultCellStyle.Font = value
                RowTemplate.DefaultCellStyle.Font = value
            End Set
        End Property
        Public Property GrowingCombo As Boolean
        Public Property HeaderBold As Boolean
        ''' <summary>The font of the column headers.</summary>
        Public Property HeaderFont As Font
            Get
                Return ColumnHeadersDefaultCellStyle.Font
            End Get
            Set(ByVal value As Font)
                ColumnHeadersDefaultCellStyle.Font = value
            End Set
        End Property
        Public Property ImportAllowFixedLengthFile As Boolean
        Public Property ImportAppendData As Boolean
        Public Property ImportBypassRowsWithDuplicateData As Boolean
        Public Property ImportColumns As Integer
        Public Property ImportFileLocation As String
        Public Property ImportFixedLengthFileFilter As String
        Public Property ImportFixedLengthFileFilterCol As Integer
        Public Property ImportMaximumRows As Integer
        Public Property ImportProcessEveryAcctLine As Boolean
        Public Property ImportRemoveHeader As Boolean
        Public Property ImportReturnFixedLengthFileRow As Boolean
        Public Property InterceptTabs As Boolean
        Public Property JustCalculateNoOfPages As Boolean
        Public Property Persistence As Boolean
        Public Property PresetNewAccountClassColumnWithWildCards As Boolean
        Public Property ProcessBackTabKeyPressed As Boolean
        Public Property SmartCombo As Boolean
        Public Property WordWrap As Boolean

        Public Property RowHeight As Integer
            Get
                Return RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                RowTemplate.Height = value
            End Set
        End Property

        ''' <summary>False makes the grid read-only.</summary>
        Public Property Editable As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = Not value
            End Set
        End Property

        ''' <summary>Removes every row; the columns stay.</summary>
        Public Sub ClearGrid()
            Rows.Clear()
        End Sub

        ''' <summary>Adds a row whose cell i (by column index) holds values(i); missing values become "".</summary>
        Public Sub AddRow(ByVal values() As Object)
            Dim row As DataGridViewRow = Rows(Rows.Add())
            For i As Integer = 0 To Columns.Count - 1
                Dim v As Object = Nothing
                If values IsNot Nothing AndAlso i < values.Length Then v = values(i)
                row.Cells(i).Value = If(v, "")
            Next
        End Sub

        Public Sub RemoveRow(ByVal row As DataGridViewRow)
            Rows.Remove(row)
        End Sub

        ''' <summary>The current row's index, or -1 when there is none.</summary>
        Public Function GetCurrentRow() As Integer
            If CurrentCell Is Nothing Then Return -1
            Return CurrentCell.RowIndex
        End Function

        ''' <summary>The value of a cell: column index first, then row.</summary>
        Public Function GetCellValue(ByVal column As Integer, ByVal row As Integer) As Object
            Return Rows(row).Cells(column).Value
        End Function

        ''' <summary>The number of data rows.</summary>
        Public Function GetTotalRows() As Integer
            If AllowUserToAddRows Then Return Rows.Count - 1
            Return Rows.Count
        End Function

        ''' <summary>Makes the row current and selected, scrolled into view.</summary>
        Public Sub GoToRow(ByVal row As Integer)
            If row < 0 OrElse row >= Rows.Count OrElse Not Rows(row).Visible Then Return
            Dim column As Integer = -1
            If CurrentCell IsNot Nothing AndAlso Columns(CurrentCell.ColumnIndex).Visible Then
                column = CurrentCell.ColumnIndex
            Else
                For Each c As DataGridViewColumn In Columns
                    If c.Visible AndAlso (column < 0 OrElse c.DisplayIndex < Columns(column).DisplayIndex) Then column = c.Index
                Next
            End If
            If column < 0 Then Return
            CurrentCell = Rows(row).Cells(column)
            Rows(row).Selected = True
        End Sub

        ''' <summary>Scrolls so that the row is the first one shown.</summary>
        Public Sub TopDisplayRow(ByVal row As Integer)
            If row < 0 OrElse row >= Rows.Count OrElse Not Rows(row).Visible Then Return
            FirstDisplayedScrollingRowIndex = row
        End Sub

        ''' <summary>Sorts on a column; SortOrder.None leaves the rows as they are and clears the sort marks.</summary>
        Public Sub SortByColumn(ByVal column As Integer, ByVal order As System.Windows.Forms.SortOrder)
            Select Case order
                Case System.Windows.Forms.SortOrder.Ascending
                    Sort(Columns(column), ListSortDirection.Ascending)
                Case System.Windows.Forms.SortOrder.Descending
                    Sort(Columns(column), ListSortDirection.Descending)
                Case Else
                    For Each c As DataGridViewColumn In Columns
                        c.HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                    Next
            End Select
        End Sub

        ''' <summary>The column widths in column-index order.</summary>
        Public Function GetColumnWidths() As Integer()
            Dim widths(Columns.Count - 1) As Integer
            For i As Integer = 0 To Columns.Count - 1
                widths(i) = Columns(i).Width
            Next
            Return widths
        End Function

        ''' <summary>
        ''' Writes the visible columns (in display order, headers first) and visible rows as a CSV file in
        ''' FileSaveLocation, or the working folder when it is empty; says where in a message box and
        ''' returns the file's path.
        ''' </summary>
        Public Function OutputGrid() As String
            Dim folder As String = FileSaveLocation
            If String.IsNullOrEmpty(folder) Then folder = Directory.GetCurrentDirectory()
            Directory.CreateDirectory(folder)
            Dim baseName As String = If(String.IsNullOrEmpty(Name), "Grid", Name)
            Dim path As String = System.IO.Path.Combine(folder, baseName & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & ".csv")

            Dim shown As New List(Of DataGridViewColumn)
            For Each c As DataGridViewColumn In Columns
                If c.Visible Then shown.Add(c)
            Next
            shown.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))

            Using w As New StreamWriter(path, False, Encoding.UTF8)
                w.WriteLine(String.Join(",", shown.Select(Function(c) CsvField(c.HeaderText)).ToArray()))
                For Each r As DataGridViewRow In Rows
                    If r.Visible AndAlso Not r.IsNewRow Then
                        w.WriteLine(String.Join(",", shown.Select(Function(c) CsvField(r.Cells(c.Index).Value)).ToArray()))
                    End If
                Next
            End Using

            MessageBox.Show("The grid was written to " & path, "Grid Output", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return path
        End Function

        Private Shared Function CsvField(ByVal value As Object) As String
            Dim s As String = If(value Is Nothing, "", value.ToString())
            If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                Return """" & s.Replace("""", """""") & """"
            End If
            Return s
        End Function

        Protected Overrides Sub OnCellDoubleClick(ByVal e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 AndAlso DblClickdataRowEvent IsNot Nothing Then
                If GetCurrentRow() <> e.RowIndex Then GoToRow(e.RowIndex)
                RaiseEvent DblClickdataRow()
                Return
            End If
            MyBase.OnCellDoubleClick(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyData = Keys.Enter AndAlso EnterKeyPressedEvent IsNot Nothing AndAlso CurrentCell IsNot Nothing Then
                e.Handled = True
                e.SuppressKeyPress = True
                RaiseEvent EnterKeyPressed(CurrentCell.RowIndex, CurrentCell.ColumnIndex)
                Return
            End If
            MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>A key a KeyDown handler has handled is not acted on again (Mono's grid would still move on Enter).</summary>
        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            If e.Handled Then Return True
            Return MyBase.ProcessDataGridViewKey(e)
        End Function

    End Class

End Namespace
