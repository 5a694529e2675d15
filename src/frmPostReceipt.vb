Imports TELTANORSystem

Partial Public Class frmPostReceipt

#Region "Private Vars"
    Private booDirtyDetail As Boolean
    ''' <summary>
    ''' True while cmdCentral runs a command, so a second toolbar or menu command is ignored.
    ''' </summary>
    Private blnIsCommandRunning As Boolean

    Private pintmodein As Integer
    Private pARTypein As String
    Private pStatein As Declarations.OptionType
    Private strObjFormat As String
    Private _dictionaryKey As String
    ''' <summary>
    ''' As New creates these with the form, so they are never Nothing before load.
    ''' </summary>
    Friend pobjDARExpected As New Databases.GLDSYS.D_AR_EXPECTED
    Friend pobjDARReceived As New Databases.GLDSYS.D_AR_RECEIVED
    Friend pobjARReceived As New Databases.GLDSYS.AR_RECEIVED
    Friend pfrmPostReceipts As frmPostReceipts
    Friend tmpDistrict As New Databases.GLDSYS.DISTRICT

#End Region

    ''' <summary>
    ''' Designer controls stay Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
