' Module-wide Friend state that other code reads and writes in place: status flags, fiscal-year
' dates, control strings, loaded database records with lookup dictionaries, and fixed offsets for
' slicing record headers and indexing grid columns. Nothing here runs logic, so each value changes
' only through other code, and every later reader sees that change. Option Strict Off permits
' implicit narrowing and late binding in this file.
Option Strict Off
Option Explicit On

Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.GLDSYS

Module Declarations

    ''' <summary>
    ''' Holds one fiscal year's number and its begin and end dates alongside an application date;
    ''' AppDateCurFY is the shared instance.
    ''' </summary>
    Friend Structure AppDatesType
        Dim fy_no As Integer
        Dim App_date As Date
        Dim fy_date_beg As Date
        Dim fy_date_end As Date
    End Structure

    Friend intFieldErr As Integer
    Friend intAcctStat As Integer
    Friend strRetAcct As String
    Friend strRetMsg As String

    Friend booError As Boolean
    Friend booDontDirty As Boolean
    Friend booValidate As Boolean
    Friend booClearSettingsOnExit As Boolean
    Friend booValidAcctClass As Boolean
    Friend booValidRecord As Boolean
    Friend booServerResponse As Boolean

    Friend booDoMapping As Boolean

    Friend booUserXRGLOB As Boolean
    Friend booDebitFad As Boolean
    Friend booFMAC As Boolean
    Friend booAllYears As Boolean

    Public AppDateCurFY As AppDatesType

    Friend GLBeg As String
    Friend GLEnd As String
    Friend booInitializing As Boolean

    Friend ARObjt As String
    Friend COREVCTL As String
    Friend COEXPCTL As String
    Friend COINCCTL As String
    Friend COAPPCTL As String
    Friend COARPOST As String
    Friend COARSETUP As String
    Friend COCASH As String

    Friend strGLSource As String

    Friend __ProgOptARSCTLGlobal As String

    Friend __ProgOptARSCTLLogon As String

    Friend __ProgOptARSCTL As String

    Friend __ARSCTLDiNo As String

    'HandlingSessionVariables
    Friend objDistrict As DISTRICT
    Friend objDARExpected As D_AR_EXPECTED
    Friend arrDARExpected010() As D_AR_EXPECTED
    Friend arrDARExpected020() As D_AR_EXPECTED
    Friend objDARReceived As D_AR_RECEIVED
    Friend objARReceived As AR_RECEIVED
    Friend arrARReceived() As AR_RECEIVED
    Friend objOdometer As ODOMETER
    Friend objCSSFOption As CSSF_OPTION
    Friend objMFieldMaster As M_FIELD_MASTER
    Friend objCAFieldDef As CA_FIELD_DEF

    ''' <summary>
    ''' Created on first use of the module and keyed by string, so Add with an existing key throws,
    ''' while assigning through the indexer replaces the entry.
    ''' </summary>
    Friend dctDistrict As New Dictionary(Of String, IMasterfileRetriever)
    Friend dctMFieldMaster As New Dictionary(Of String, IMasterfileRetriever)
    Friend dctProgramOption As New Dictionary(Of String, IMasterfileRetriever)

    Friend dctDARReceived As New Dictionary(Of String, D_AR_RECEIVED)
    Friend dctARReceived As New Dictionary(Of String, AR_RECEIVED)

    Friend Structure DirtyRecs_Struct
        Dim ARS010 As Boolean
        Dim ARS020 As Boolean
    End Structure
    Friend DirtyRecs As DirtyRecs_Struct

    Friend Structure TabStates_Struct
        Dim ARS010 As Integer
        Dim ARS020 As Integer
    End Structure
    Friend Tabstates As New TabStates_Struct

    'Option Types
    Friend Enum OptionType As Integer
        Add = 1
        Change
        Delete
        Inspect
    End Enum
    ''' <summary>
    ''' Bundles one field selection: a field name, a value, a position and length inside the field,
    ''' a format, and an equality switch.
    ''' </summary>
    Friend Structure SelectParm_Struct
        Dim strFieldName As String
        Dim strSelectValue As String
        Dim lngPosInField As Long
        Dim intLength As Integer
        Dim strFormat As String
        Dim booEqualToValue As Boolean
    End Structure

    'MMREC Record Header Len and Positions
    Friend RECORD_HEADER_LEN As Integer = 52  'length of Header
    Friend RECORD_ENCRYPTED_LOC As Integer = 1 'on/off switch (Y/N)
    Friend RECORD_ENCRYPTED_LEN As Integer = 1
    Friend RECORD_TYPE_LOC As Integer = 2 'Transaction type
    Friend RECORD_TYPE_LEN As Integer = 30
    Friend RECORD_LENGTH_LOC As Integer = 32 'Record length
    Friend RECORD_LENGTH_LEN As Integer = 5
    Friend RECORD_DATE_TIME_LOC As Integer = 37 'Log Date and time
    Friend RECORD_DATE_TIME_LEN As Integer = 16

    'ARRO Field Positions
    Friend C_GARS10_NO_COLUMNS As Integer = 13
    Friend C_GARS10_TYPE As Integer = 0
    Friend C_GARS10_NUMBER As Integer = 1
    Friend C_GARS10_DATE As Integer = 2
    Friend C_GARS10_REF As Integer = 3
    Friend C_GARS10_ACCT As Integer = 4
    Friend C_GARS10_DESC As Integer = 5
    Friend C_GARS10_AMOUNT As Integer = 6
    Friend C_GARS10_REV As Integer = 7
    Friend C_GARS10_RCV_OBJECT As Integer = 8
    Friend C_GARS10_VENDOR As Integer = 9
    Friend C_GARS10_PO_NUM As Integer = 10
    Friend C_GARS10_AUDIT_DATE As Integer = 11
    Friend C_GARS10_AUDIT_ID As Integer = 12
    Friend C_GARS10_ARR_INDEX As Integer = 13
    ''' <summary>
    ''' C_GARS20_FY at 2 shifts each later column up by one compared with GARS10, giving 14 columns
    ''' and C_GARS20_ARR_INDEX at 14.
    ''' </summary>
    Friend C_GARS20_NO_COLUMNS As Integer = 14
    Friend C_GARS20_TYPE As Integer = 0
    Friend C_GARS20_NUMBER As Integer = 1
    Friend C_GARS20_FY As Integer = 2
    Friend C_GARS20_DATE As Integer = 3
    Friend C_GARS20_REF As Integer = 4
    Friend C_GARS20_ACCT As Integer = 5
    Friend C_GARS20_DESC As Integer = 6
    Friend C_GARS20_AMOUNT As Integer = 7
    Friend C_GARS20_REV As Integer = 8
    Friend C_GARS20_RCV_OBJECT As Integer = 9
    Friend C_GARS20_VENDOR As Integer = 10
    Friend C_GARS20_PO_NUM As Integer = 11
    Friend C_GARS20_AUDIT_DATE As Integer = 12
    Friend C_GARS20_AUDIT_ID As Integer = 13
    Friend C_GARS20_ARR_INDEX As Integer = 14

    'GPRS Collection
    Friend C_GPRS_NO_COLUMNS As Integer = 10
    Friend C_GPRS_DATE As Integer = 0
    Friend C_GPRS_PF As Integer = 1
    Friend C_GPRS_DESC As Integer = 2
    Friend C_GPRS_AMOUNT_REC As Integer = 3
    Friend C_GPRS_OU_AMOUNT As Integer = 4
    Friend C_GPRS_OU_OBJECT As Integer = 5
    Friend C_GPRS_DEPOSIT_NO As Integer = 6
    Friend C_GPRS_AUDIT_DATE As Integer = 7
    Friend C_GPRS_AUDIT_ID As Integer = 8
    Friend C_GPRS_ARR_INDEX As Integer = 9
    Friend C_GPRS_SEQ_NO As Integer = 10 'Used if receipts recorded in GPRS


End Module
