' Stand-in for the maker's client framework: the constants and structures its callers use.
Namespace TELTANORSystem.ConstantsAndStructures

    Public Class TELTANORDataStructures

        ''' <summary>The task (application, module, task) every request is stamped with.</summary>
        Public Structure ServerTaskInfo
            Public Task_App As String
            Public Task_Module As String
            Public Task_Task As String
        End Structure

        ''' <summary>One request to the application server: task, command, option, parameter, flag and data.</summary>
        Public Class ServerCommandInfo
            Public TaskInfo As ServerTaskInfo
            Public Cmd As String
            Public [Option] As String
            Public Parm As String
            Public Flag As String
            Public Data As String
            Public NumberOfRecords As String = ""
            Public RecordSize As String = ""

            Public Sub New(ByVal taskInfo As ServerTaskInfo, ByVal cmd As String, ByVal opt As String, ByVal parm As String, ByVal flag As String, ByVal data As String)
                Me.TaskInfo = taskInfo
                Me.Cmd = cmd
                Me.Option = opt
                Me.Parm = parm
                Me.Flag = flag
                Me.Data = data
            End Sub
        End Class

    End Class

    Public Class TELTANOREnumeratedTypes
        Public Enum FormStateConstants
            AddState = 1
            UpdateState = 2
            DeleteState = 3
            InspectState = 4
        End Enum
    End Class

    ''' <summary>Settings of the maker's controls that the designers assign; the stand-in controls keep them.</summary>
    Public Class TELTANOREnumerations

        Public Enum TELTANORCaptionlabelPosition
            Left
            Right
            Top
            ControlsRight
            TELTANOR_LEFT = Left
            TELTANOR_TOP = Top
        End Enum

        Public Enum TELTANORControlGrowToFitSpecs
            None
            Automatic
            GrowNone = None
            NoGrow = None
            TELTANOR_NORESIZE = None
        End Enum

        Public Enum TELTANORDateOnErrorSpecs
            BlankValues
            DateOnScreen
            MinValue
            NothingOnError
            NowDate
            TELTANOR_CURDATE = NowDate
            Nothing_ = NothingOnError
        End Enum

        Public Enum TELTANORDatePickerStyle
            ComboBox
            DateTimePicker
            FullBox
            Underline
            UpDownControl
            TELTANOR_NORMAL = DateTimePicker
            StandardVistaToLeft = DateTimePicker
        End Enum

        Public Enum TELTANORDateTimeFormat
            [Date]
            DateOnly = [Date]
            LongDate
            MMddyyyy = [Date]
            MMsDDsYYYY = [Date]
            TELTANOR_YYYYMMDD
            [Default] = [Date]
        End Enum

        Public Enum TELTANORTextSpec
            All
            Alphanumeric
            Any
            Cash
            Comma
            FreeFormat
            IntegerNumber
            Money
            NewContType
            Numeric
            PrintTotals
            TELTANOR_ALL_CHARACTERS = All
            TELTANOR_ANY_ALPHANUMERICAL_PUNCTUATION = Any
            TELTANOR_MONEY = Money
            Alphanumerics = Alphanumeric
            Dollars = Money
        End Enum

    End Class

End Namespace
