' On close, the form saves settings, stops the status timer and, if the background worker is busy
' and accepts cancellation, closes the lookup, requests cancellation and stores a marker in
' AccountReturned; after closing, it calls QSSCloseQCC and ends the process.
Imports TELTANORSystem.TELTANORNetBase.GLLookupWrapper
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements TELTANORSystem.TELTANORNetBase.ITerminator

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Any error from QSSCloseQCC is ignored, so the process still reaches End below.
            QSSCloseQCC()
        Catch ex As Exception
        End Try

        End
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call SaveSettings()

        tmrStatus.Enabled = False

        Try
            If Me.BackgroundWorker1.IsBusy = True Then
                If BackgroundWorker1.WorkerSupportsCancellation = True Then
                    ' CloseLookup runs before CancelAsync, and only while the worker is busy.
                    Call CloseLookup()
                    BackgroundWorker1.CancelAsync()

                    AccountReturned = "CancellationHasBeenMandated"

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
