' Stand-in for the maker's client framework: the settings, master-file and module-security client
' (QSSXDSProxy), answered by the stand-in server over the connection of TELTANORSocketProxy.
Imports System.Reflection

Namespace TELTANORSystem.TELTANORNetBase

    ''' <summary>
    ''' Settings (GetSettings through TELTANORStartup, SettingValue, AddSettingsUpdate, UpdateSettings), master
    ''' files (ADDMF, GetRequestedMF, SetupMF, SetListDisplay, SetSelection, ReturnMFAs*) and module security.
    ''' Its callbacks go to the registered IXDSCallBack on the UI thread.
    ''' </summary>
    Public NotInheritable Class QSSXDSProxy

        Private Sub New()
        End Sub

        ''' <summary>One setting.</summary>
        Public Class SettingsEntryNET
            Public Section As String = ""
            Public Key As String = ""
            Public Value As String = ""
            Public Description As String = ""
        End Class

        ' One field of a key, list, tag or selection: the value is cut from Start for Length (when
        ' Length > 0), trimmed, and formatted with Format when it is numeric.
        Private Class MFField
            Public Name As String
            Public Start As Integer
            Public Length As Integer
            Public Format As String
            Public Value As String
            Public Equal As Boolean
        End Class

        Private Class MFFieldList
            Public ReadOnly Fields As New List(Of MFField)
        End Class

        Private Class MFView
            Public FileName As String
            Public AliasName As String
            Public Options As Dictionary(Of String, Object)
            Public SortFields As New List(Of String)
        End Class

        Private Const NoValue As String = "NO VALUE!"

        Private Shared ReadOnly _lock As New Object
        Private Shared ReadOnly _settingsStore As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private Shared _settingsUser As String = ""
        Private Shared _settingsApp As String = ""
        Private Shared _settingsModule As String = ""
        Private Shared ReadOnly _queuedUpdates As New List(Of SettingsEntryNET)
        Private Shared _queuedClear As Boolean
        Private Shared ReadOnly _requestedFiles As New List(Of String)
        Private Shared ReadOnly _fileRecords As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly _views As New Dictionary(Of Dictionary(Of String, Object), MFView)
        Private Shared ReadOnly _securityFlags As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly _securityModules As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        Private Shared Function SettingKey(ByVal section As String, ByVal key As String) As String
            Return If(section, "") & ChrW(0) & If(key, "")
        End Function

#Region "Settings"

        ' client: XDS, GETSETTINGS, User, App, Module, Section
        Friend Shared Sub RequestSettings(ByVal userName As String, ByVal appName As String, ByVal moduleName As String, ByVal section As String)
            _settingsUser = If(userName, "")
            _settingsApp = If(appName, "")
            _settingsModule = If(moduleName, "")
            Dim socket As TELTANORSocketProxy = TELTANORStartup.ClientSocket
            If socket IsNot Nothing Then socket.Send("XDS", "GETSETTINGS", _settingsUser, _settingsApp, _settingsModule, If(section, ""))
        End Sub

        ''' <summary>The stored value, or the default as a String when there is none.</summary>
        Public Shared Function SettingValue(ByVal section As String, ByVal key As String, ByVal defaultValue As Object) As String
            Dim value As String = Nothing
            SyncLock _lock
                If _settingsStore.TryGetValue(SettingKey(section, key), value) Then Return value
            End SyncLock
            If defaultValue Is Nothing Then Return ""
            Return CStr(defaultValue)
        End Function

        ''' <summary>
        ''' Queues a settings write; startBatch True begins a new batch. All-empty section, key and value
        ''' with description "True" asks to clear all the user's settings.
        ''' </summary>
        Public Shared Sub AddSettingsUpdate(ByVal section As String, ByVal key As String, ByVal value As String, ByVal description As String, ByVal startBatch As Boolean)
            SyncLock _lock
                If startBatch Then
                    _queuedUpdates.Clear()
                    _queuedClear = False
                End If
                If String.IsNullOrEmpty(section) AndAlso String.IsNullOrEmpty(key) AndAlso String.IsNullOrEmpty(value) AndAlso description = CStr(True) Then
                    _queuedUpdates.Clear()
                    _queuedClear = True
                Else
                    Dim entry As New SettingsEntryNET
                    entry.Section = If(section, "")
                    entry.Key = If(key, "")
                    entry.Value = If(value, "")
                    entry.Description = If(description, "")
                    _queuedUpdates.Add(entry)
                End If
            End SyncLock
        End Sub

        ''' <summary>Sends the queued writes and keeps them locally; does not wait for the server.</summary>
        Public Shared Sub UpdateSettings()
            Dim updates() As SettingsEntryNET
            Dim clearAll As Boolean
            SyncLock _lock
                updates = _queuedUpdates.ToArray()
                clearAll = _queuedClear
                _queuedUpdates.Clear()
                _queuedClear = False
                If clearAll Then _settingsStore.Clear()
                For Each entry As SettingsEntryNET In updates
                    _settingsStore(SettingKey(entry.Section, entry.Key)) = entry.Value
                Next
            End SyncLock

            Dim socket As TELTANORSocketProxy = TELTANORStartup.ClientSocket
            If socket Is Nothing Then Exit Sub
            Dim userName As String = If(_settingsUser <> "", _settingsUser, TELTANORClass.UserName)
            ' client: XDS, CLEARSETTINGS, User, App, Module
            If clearAll Then socket.Send("XDS", "CLEARSETTINGS", userName, _settingsApp, _settingsModule)
            ' client: XDS, UPDATESETTINGS, User, App, Module, then Section, Key, Value for each
            If updates.Length > 0 Then
                Dim parts As New List(Of String) From {"XDS", "UPDATESETTINGS", userName, _settingsApp, _settingsModule}
                For Each entry As SettingsEntryNET In updates
                    parts.Add(entry.Section)
                    parts.Add(entry.Key)
                    parts.Add(entry.Value)
                Next
                socket.Send(parts.ToArray())
            End If
        End Sub

#End Region

#Region "Master files"

        ''' <summary>Queues a master file (e.g. "GLDSYS.DISTRICT") for GetRequestedMF.</summary>
        Public Shared Sub ADDMF(ByVal fileName As String, ByVal filter As String)
            SyncLock _lock
                If Not _requestedFiles.Contains(fileName) Then _requestedFiles.Add(fileName)
            End SyncLock
        End Sub

        ''' <summary>Asks for the queued master files; XDS_CB_MFStatus per file, then XDS_CB_DoneGettingMF.</summary>
        Public Shared Sub GetRequestedMF()
            Dim parts As New List(Of String) From {"XDS", "GETMF"}
            SyncLock _lock
                parts.AddRange(_requestedFiles)
                _requestedFiles.Clear()
            End SyncLock
            Dim socket As TELTANORSocketProxy = TELTANORStartup.ClientSocket
            If socket IsNot Nothing Then socket.Send(parts.ToArray())
        End Sub

        ''' <summary>A list of up to four fields (name, start, length, unused, format); "" names are unused.</summary>
        Public Shared Function SetListDisplay(
                ByVal field1 As String, ByVal start1 As Integer, ByVal length1 As Integer, ByVal extra1 As String, ByVal format1 As String,
                ByVal field2 As String, ByVal start2 As Integer, ByVal length2 As Integer, ByVal extra2 As String, ByVal format2 As String,
                ByVal field3 As String, ByVal start3 As Integer, ByVal length3 As Integer, ByVal extra3 As String, ByVal format3 As String,
                ByVal field4 As String, ByVal start4 As Integer, ByVal length4 As Integer, ByVal extra4 As String, ByVal format4 As String) As Object
            Dim list As New MFFieldList
            AddField(list, field1, start1, length1, format1)
            AddField(list, field2, start2, length2, format2)
            AddField(list, field3, start3, length3, format3)
            AddField(list, field4, start4, length4, format4)
            Return list
        End Function

        Private Shared Sub AddField(ByVal list As MFFieldList, ByVal name As String, ByVal start As Integer, ByVal length As Integer, ByVal format As String)
            If String.IsNullOrEmpty(name) OrElse name = NoValue Then Exit Sub
            Dim field As New MFField
            field.Name = name
            field.Start = start
            field.Length = length
            field.Format = If(format, "")
            list.Fields.Add(field)
        End Sub

        ''' <summary>A row filter: keep the records whose field (cut and formatted) equals the value (equal True) or not.</summary>
        Public Shared Function SetSelection(ByVal fieldName As String, ByVal value As String, ByVal start As Integer, ByVal length As Integer, ByVal format As String, ByVal equal As Boolean) As Object
            Dim field As New MFField
            field.Name = fieldName
            field.Start = start
            field.Length = length
            field.Format = If(format, "")
            field.Value = FormatPart(If(value, ""), field.Format)
            field.Equal = equal
            Return field
        End Function

        ''' <summary>
        ''' Registers a view (alias) of a master file with the options now in dctOptions and up to four sort
        ''' fields (slots 1, 4, 7 and 10; "NO VALUE!" = unused). Later ReturnMFAs* calls with the same
        ''' dctOptions use this view.
        ''' </summary>
        Public Shared Sub SetupMF(ByVal fileName As String, ByVal aliasName As String, ByVal dctOptions As Dictionary(Of String, Object),
                                  ByVal sort1 As String, ByVal sort1Flag1 As String, ByVal sort1Flag2 As String,
                                  ByVal sort2 As String, ByVal sort2Flag1 As String, ByVal sort2Flag2 As String,
                                  ByVal sort3 As String, ByVal sort3Flag1 As String, ByVal sort3Flag2 As String,
                                  ByVal sort4 As String, ByVal extra As String)
            Dim view As New MFView
            view.FileName = fileName
            view.AliasName = aliasName
            view.Options = New Dictionary(Of String, Object)(dctOptions)
            For Each sortField As String In {sort1, sort2, sort3, sort4}
                If Not String.IsNullOrEmpty(sortField) AndAlso sortField <> NoValue Then view.SortFields.Add(sortField)
            Next
            SyncLock _lock
                _views(dctOptions) = view
            End SyncLock
        End Sub

        ''' <summary>
        ''' The view's records, made with the prototype's FromString, keyed by the KeyFieldsNET fields (the
        ''' first record wins a key) and filtered by the SetSelectionNET entries.
        ''' </summary>
        Public Shared Function ReturnMFAsObjectDictionary(ByVal dctOptions As Dictionary(Of String, Object), ByVal prototype As IMasterfileRetriever, ByVal serverDataType As String) As Dictionary(Of String, IMasterfileRetriever)
            Dim result As New Dictionary(Of String, IMasterfileRetriever)
            Dim view As MFView = FindView(dctOptions)
            Dim keyFields As MFFieldList = TryCast(OptionValue(view, "KeyFieldsNET"), MFFieldList)
            For Each record As Object In ViewRecords(view, prototype, serverDataType)
                Dim key As String = FieldsText(record, keyFields)
                If Not result.ContainsKey(key) Then result.Add(key, DirectCast(record, IMasterfileRetriever))
            Next
            Return result
        End Function

        ''' <summary>
        ''' The view as strings: one entry keyed by the alias, holding "ListFieldsNET" (each record's list
        ''' fields joined by a space) and "TagFieldsNET" (each record's tag fields joined), in record order.
        ''' </summary>
        Public Shared Function ReturnMFAsArrayDictionary(ByVal dctOptions As Dictionary(Of String, Object), ByVal sortList As Boolean) As Dictionary(Of String, Dictionary(Of String, String()))
            Dim result As New Dictionary(Of String, Dictionary(Of String, String()))
            Dim view As MFView = FindView(dctOptions)
            If view Is Nothing Then Return result
            Dim listFields As MFFieldList = TryCast(OptionValue(view, "ListFieldsNET"), MFFieldList)
            Dim tagFields As MFFieldList = TryCast(OptionValue(view, "TagFieldsNET"), MFFieldList)
            Dim listTexts As New List(Of String)
            Dim tagTexts As New List(Of String)
            For Each record As Object In ViewRecords(view, Nothing, "")
                listTexts.Add(FieldsText(record, listFields, " "))
                tagTexts.Add(FieldsText(record, tagFields))
            Next
            Dim columns As New Dictionary(Of String, String())
            columns.Add("ListFieldsNET", listTexts.ToArray())
            columns.Add("TagFieldsNET", tagTexts.ToArray())
            result.Add(view.AliasName, columns)
            Return result
        End Function

        Private Shared Function FindView(ByVal dctOptions As Dictionary(Of String, Object)) As MFView
            Dim view As MFView = Nothing
            SyncLock _lock
                If dctOptions IsNot Nothing Then _views.TryGetValue(dctOptions, view)
            End SyncLock
            Return view
        End Function

        Private Shared Function OptionValue(ByVal view As MFView, ByVal optionName As String) As Object
            Dim value As Object = Nothing
            If view IsNot Nothing Then view.Options.TryGetValue(optionName, value)
            Return value
        End Function

        ' The view's records, selected and sorted. Without a prototype the record type is taken from the
        ' master file's name (GLDSYS.X is the record type Databases.GLDSYS.X of this library).
        Private Shared Function ViewRecords(ByVal view As MFView, ByVal prototype As Object, ByVal serverDataType As String) As List(Of Object)
            Dim records As New List(Of Object)
            If view Is Nothing Then Return records
            Dim lines As New List(Of String)
            SyncLock _lock
                If _fileRecords.ContainsKey(view.FileName) Then lines.AddRange(_fileRecords(view.FileName))
            End SyncLock
            If lines.Count = 0 Then Return records

            If prototype Is Nothing Then
                Dim rootNamespace As String = GetType(QSSXDSProxy).Namespace
                rootNamespace = rootNamespace.Substring(0, rootNamespace.Length - "TELTANORNetBase".Length)
                Dim recordType As Type = GetType(QSSXDSProxy).Assembly.GetType(rootNamespace & "Databases." & view.FileName, False, True)
                If recordType Is Nothing Then Return records
                prototype = Activator.CreateInstance(recordType)
            End If
            If String.IsNullOrEmpty(serverDataType) AndAlso TELTANORStartup.ClientSocket IsNot Nothing Then serverDataType = TELTANORStartup.ClientSocket.ServerDataType
            Dim fromString As MethodInfo = prototype.GetType().GetMethod("FromString", BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static, Nothing, New Type() {GetType(String), GetType(String)}, Nothing)
            If fromString Is Nothing Then Return records

            Dim selections As New List(Of MFField)
            For Each pair As KeyValuePair(Of String, Object) In view.Options
                If pair.Key.StartsWith("SetSelectionNET", StringComparison.OrdinalIgnoreCase) AndAlso TypeOf pair.Value Is MFField Then selections.Add(DirectCast(pair.Value, MFField))
            Next

            For Each line As String In lines
                Dim record As Object = fromString.Invoke(If(fromString.IsStatic, Nothing, prototype), New Object() {line, serverDataType})
                If record Is Nothing Then Continue For
                Dim keep As Boolean = True
                For Each selection As MFField In selections
                    If (FieldText(record, selection) = selection.Value) <> selection.Equal Then keep = False
                Next
                If keep Then records.Add(record)
            Next

            If view.SortFields.Count > 0 Then
                Dim sortable() As Object = records.ToArray()
                SortingRoutines.DoSortObjectArray(sortable,
                    SortField(view, 0), True, True, SortField(view, 1), True, True,
                    SortField(view, 2), True, True, SortField(view, 3), True, True)
                records = New List(Of Object)(sortable)
            End If
            Return records
        End Function

        Private Shared Function SortField(ByVal view As MFView, ByVal index As Integer) As String
            If index < view.SortFields.Count Then Return view.SortFields(index)
            Return Nothing
        End Function

        Private Shared Function FieldsText(ByVal record As Object, ByVal list As MFFieldList, Optional ByVal separator As String = "") As String
            If list Is Nothing Then Return ""
            Dim texts As New List(Of String)
            For Each field As MFField In list.Fields
                texts.Add(FieldText(record, field))
            Next
            Return String.Join(separator, texts)
        End Function

        Private Shared Function FieldText(ByVal record As Object, ByVal field As MFField) As String
            Dim raw As Object = SortingRoutines.ReadMember(record, field.Name)
            Dim text As String = If(raw Is Nothing, "", CStr(raw))
            If field.Length > 0 Then text = Mid(text, Math.Max(1, field.Start), field.Length)
            Return FormatPart(text, field.Format)
        End Function

        Private Shared Function FormatPart(ByVal text As String, ByVal format As String) As String
            text = text.Trim()
            Dim number As Decimal
            If format <> "" AndAlso Decimal.TryParse(text, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, number) Then
                Return number.ToString(format, System.Globalization.CultureInfo.InvariantCulture)
            End If
            Return text
        End Function

#End Region

#Region "Module security"

        ''' <summary>Asks the server for the module's program flags (enabled, access) and keeps them.</summary>
        Public Shared Sub SecurityRequestForModule(ByVal appName As String, ByVal moduleName As String)
            Dim socket As TELTANORSocketProxy = TELTANORStartup.ClientSocket
            If socket Is Nothing Then Exit Sub
            ' client: XDS, SECURITY, App, Module  ->  server: XDS, SECURITY, then Program, Enabled Y/N, Access flag for each
            Dim answer() As String = socket.Ask("XDS", "SECURITY", appName, moduleName)
            If answer Is Nothing Then Exit Sub
            Dim moduleKey As String = appName & "|" & moduleName
            SyncLock _lock
                _securityModules.Add(moduleKey)
                For i As Integer = 2 To answer.Length - 3 Step 3
                    _securityFlags(moduleKey & "|" & answer(i)) = New String() {answer(i + 1), answer(i + 2)}
                Next
            End SyncLock
        End Sub

        ''' <summary>Makes sure the module's flags are held (asks the server when they are not).</summary>
        Public Shared Sub SecurityRetrieveForModule(ByVal appName As String, ByVal moduleName As String, ByVal refresh As Boolean)
            Dim held As Boolean
            SyncLock _lock
                held = _securityModules.Contains(appName & "|" & moduleName)
            End SyncLock
            If Not held Then SecurityRequestForModule(appName, moduleName)
        End Sub

        ''' <summary>"Y" when the program is enabled, else "N".</summary>
        Public Shared Function SecurityRetrieveEnabledFlag(ByVal appName As String, ByVal moduleName As String, ByVal programName As String) As String
            Dim flags() As String = ProgramFlags(appName, moduleName, programName)
            If flags Is Nothing OrElse flags(0) <> "Y" Then Return "N"
            Return "Y"
        End Function

        ''' <summary>The program's access flag ("W" write, "R" read; "" when unknown).</summary>
        Public Shared Function SecurityRetrieveAccessFlag(ByVal appName As String, ByVal moduleName As String, ByVal programName As String) As String
            Dim flags() As String = ProgramFlags(appName, moduleName, programName)
            If flags Is Nothing Then Return ""
            Return flags(1)
        End Function

        Private Shared Function ProgramFlags(ByVal appName As String, ByVal moduleName As String, ByVal programName As String) As String()
            SecurityRetrieveForModule(appName, moduleName, False)
            Dim flags() As String = Nothing
            SyncLock _lock
                _securityFlags.TryGetValue(appName & "|" & moduleName & "|" & programName, flags)
            End SyncLock
            Return flags
        End Function

#End Region

        ''' <summary>XDS messages the server sends on its own or in answer to a request without a waiting caller.</summary>
        Friend Shared Sub HandleServerMessage(ByVal sender As Object, ByVal parts() As String)
            If parts.Length < 2 Then Exit Sub
            Dim callBack As IXDSCallBack = TELTANORGlobal.RegisteredXDSCallBack
            Select Case parts(1)
                Case "SETTINGS"
                    ' server: XDS, SETTINGS, then Section, Key, Value for each
                    Dim entries As New List(Of SettingsEntryNET)
                    SyncLock _lock
                        For i As Integer = 2 To parts.Length - 3 Step 3
                            Dim entry As New SettingsEntryNET
                            entry.Section = parts(i)
                            entry.Key = parts(i + 1)
                            entry.Value = parts(i + 2)
                            entries.Add(entry)
                            _settingsStore(SettingKey(entry.Section, entry.Key)) = entry.Value
                        Next
                    End SyncLock
                    If callBack IsNot Nothing Then callBack.XDS_CB_DoneGettingSettings(sender, entries.ToArray())
                Case "SETTINGSUPDATED"
                    If callBack IsNot Nothing Then callBack.XDS_CB_DoneUpdatingSettings(sender)
                Case "MF"
                    ' server: XDS, MF, Name, then each record
                    If parts.Length < 3 Then Exit Sub
                    Dim records As New List(Of String)
                    For i As Integer = 3 To parts.Length - 1
                        records.Add(parts(i))
                    Next
                    SyncLock _lock
                        _fileRecords(parts(2)) = records
                    End SyncLock
                    If callBack IsNot Nothing Then callBack.XDS_CB_MFStatus(sender, parts(2))
                Case "MFDONE"
                    If callBack IsNot Nothing Then callBack.XDS_CB_DoneGettingMF(sender)
            End Select
        End Sub

    End Class

End Namespace
