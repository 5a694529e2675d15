' Stand-in for the maker's client framework: its small windows (progress, status, account lookup) and the
' About box (TELTANORSystem.GUI.GlobalDialogs.TELTANORAbout).

Namespace TELTANORSystem.TELTANORNetBase

    ''' <summary>A small top-most window with a title, a message and a percent bar.</summary>
    Friend Class TELTANORProgressWindow
        Inherits Form

        Private ReadOnly _message As New Label()
        Private ReadOnly _bar As New ProgressBar()

        Public Sub New()
            Name = "TELTANORProgressWindow"
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
            TopMost = True
            ControlBox = False
            ClientSize = New Size(380, 70)
            _message.Name = "lblMessage"
            _message.SetBounds(10, 8, 360, 22)
            _bar.Name = "pbProgress"
            _bar.SetBounds(10, 36, 360, 20)
            _bar.Minimum = 0
            _bar.Maximum = 100
            Controls.Add(_message)
            Controls.Add(_bar)
        End Sub

        Public Sub ShowState(ByVal title As String, ByVal message As String, ByVal percent As Integer)
            Text = If(title, "")
            _message.Text = If(message, "")
            _bar.Value = Math.Max(0, Math.Min(100, percent))
            If Visible Then Refresh()
        End Sub

    End Class

    ''' <summary>Lists the status lines (TELTANORGlobal.AddStatus).</summary>
    Friend Class TELTANORStatusWindow
        Inherits Form

        Private ReadOnly _lines As New ListBox()

        Public Sub New(ByVal lines() As String)
            Name = "TELTANORStatusWindow"
            Text = TELTANORGlobal.ApplicationFriendlyName & " - Status"
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(480, 260)
            _lines.Name = "lstStatus"
            _lines.Dock = DockStyle.Fill
            _lines.HorizontalScrollbar = True
            _lines.Items.AddRange(lines)
            Controls.Add(_lines)
        End Sub

        Public Sub AddLine(ByVal line As String)
            If IsDisposed Then Exit Sub
            _lines.Items.Add(line)
            _lines.TopIndex = Math.Max(0, _lines.Items.Count - 1)
        End Sub

    End Class

    ''' <summary>The account lookup: a list of accounts and titles; double-click or Enter picks one.</summary>
    Friend Class TELTANORLookupWindow
        Inherits Form

        Private ReadOnly _list As New ListView()

        Public Event AccountPicked(ByVal account As String)

        Public Sub New(ByVal accounts As List(Of String()), ByVal initialText As String)
            Name = "TELTANORLookupWindow"
            Text = "Account Lookup"
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
            TopMost = True
            ClientSize = New Size(460, 300)
            _list.Name = "lvAccounts"
            _list.Dock = DockStyle.Fill
            _list.View = View.Details
            _list.FullRowSelect = True
            _list.MultiSelect = False
            _list.HideSelection = False
            _list.Columns.Add("Account", 170)
            _list.Columns.Add("Title", 260)
            Dim wanted As String = Compact(initialText)
            Dim preselected As ListViewItem = Nothing
            For Each account() As String In accounts
                Dim item As New ListViewItem(New String() {account(0), account(1)})
                _list.Items.Add(item)
                If preselected Is Nothing AndAlso wanted <> "" AndAlso Compact(account(0)).StartsWith(wanted, StringComparison.OrdinalIgnoreCase) Then preselected = item
            Next
            If preselected Is Nothing AndAlso _list.Items.Count > 0 Then preselected = _list.Items(0)
            If preselected IsNot Nothing Then
                preselected.Selected = True
                preselected.Focused = True
            End If
            Controls.Add(_list)
            AddHandler _list.DoubleClick, AddressOf OnPick
            AddHandler _list.KeyDown, AddressOf OnListKeyDown
        End Sub

        ' The account's letters and digits only, so typed text with or without delimiters can match.
        Private Shared Function Compact(ByVal text As String) As String
            Dim kept As New System.Text.StringBuilder()
            For Each c As Char In If(text, "")
                If Char.IsLetterOrDigit(c) Then kept.Append(c)
            Next
            Return kept.ToString()
        End Function

        Private Sub OnListKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                OnPick(sender, EventArgs.Empty)
            End If
        End Sub

        Private Sub OnPick(ByVal sender As Object, ByVal e As EventArgs)
            If _list.SelectedItems.Count = 0 Then Exit Sub
            RaiseEvent AccountPicked(_list.SelectedItems(0).Text)
        End Sub

    End Class

End Namespace

Namespace TELTANORSystem.GUI.GlobalDialogs

    ''' <summary>The About box: the program's name and the signed-on user, district and year.</summary>
    Public Class TELTANORAbout
        Inherits Form

        Public Sub New()
            Name = "TELTANORAbout"
            Text = "About " & TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterParent
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            ClientSize = New Size(360, 130)
            Dim info As New Label()
            info.Name = "lblInfo"
            info.SetBounds(12, 12, 336, 70)
            info.Text = TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName & vbCrLf &
                "Version " & Reflection.Assembly.GetEntryAssembly()?.GetName().Version?.ToString() & vbCrLf &
                "User " & TELTANORNetBase.TELTANORClass.UserName & ", district " & TELTANORNetBase.TELTANORClass.UserDiNo &
                " " & TELTANORNetBase.TELTANORClass.UserDiName & ", year " & TELTANORNetBase.TELTANORClass.UserYear
            Dim ok As New Button()
            ok.Name = "btnOK"
            ok.Text = "OK"
            ok.DialogResult = DialogResult.OK
            ok.SetBounds(272, 94, 76, 26)
            Controls.Add(info)
            Controls.Add(ok)
            AcceptButton = ok
            CancelButton = ok
        End Sub

        ''' <summary>Shows the About box (modal).</summary>
        Public Shared Sub LaunchAbout()
            Using about As New TELTANORAbout()
                Dim owner As Form = TELTANORNetBase.TELTANORClass.RegisteredMainForm
                If owner IsNot Nothing AndAlso Not owner.IsDisposed AndAlso owner.Visible Then
                    about.ShowDialog(owner)
                Else
                    about.ShowDialog()
                End If
            End Using
        End Sub

    End Class

End Namespace
