' Runs a repair statement for a database or table on a background task, while a second task polls
' the server for progress and reports it through a callback. Run sets the repairing flag and
' starts Repair, then waits on RepairProgress. That loop ends when Repair cancels the shared token
' or clears the flag, and it then reports 100. Repair sends its result to the repair callback and,
' in some cases, to the crashed callback.
Option Explicit On
Option Strict On

Imports System.Threading
Imports pelnodexModCommon

Public Class RepairLogic
    Private ReadOnly _view As IMain
    Private ReadOnly _kind As RepairKind
    Private ReadOnly _tableName As String
    Private ReadOnly _isSecondRepair As Boolean
    Private ReadOnly _repairCallBack As Action(Of RepairModel)
    Private ReadOnly _crashedCallBack As Action(Of RepairModel)
    Private ReadOnly _progressCallback As Action(Of RepairKind, Single)

    ''' <summary>
    ''' Each Run creates a new source, and Repair cancels and disposes it.
    ''' </summary>
    Private _tokenSource As CancellationTokenSource
    Private _isRepairing As Boolean

    Private Function RepairProgress(ByVal token As CancellationToken) As Boolean
        Dim start As Date = Now
        Dim currentMse As Integer = -1
        Dim currentProgress As Single = -1

        Do While _isRepairing
            If token.IsCancellationRequested Then
                Exit Do
            End If
            Dim gap = Now - start
            ' Counts elapsed 100 ms ticks, so a gap of 2.35 s gives (2000 + 350) \ 100 = 23, and
            ' the server is queried only when this tick number changes.
            Dim mse As Integer = ((gap.Seconds * 1000) + gap.Milliseconds) \ 100
            If mse <> currentMse Then
                currentMse = mse
                Dim progress = InformationSchemaRepository.GetProgressFromAnotherConnection(modCommon.myCon.ServerThread)
                ' Only changed values reach the callback, so repeated readings are not reported
                ' twice.
                If progress <> currentProgress Then
                    currentProgress = progress
                    _progressCallback?.Invoke(_kind, currentProgress)
                End If
            End If
        Loop
        ' Reports 100 however the loop ended.
        _progressCallback?.Invoke(_kind, 100)

        Return True
    End Function


    Public Sub New(ByVal view As IMain, ByVal kind As RepairKind, ByVal tableName As String, ByVal isSecondRepair As Boolean,
                   ByVal repairCallBack As Action(Of RepairModel), ByVal crashedCallBack As Action(Of RepairModel),
                   ByVal progressCallback As Action(Of RepairKind, Single))
        _view = view
        _kind = kind
        _tableName = tableName
        _isSecondRepair = isSecondRepair
        _repairCallBack = repairCallBack
        _crashedCallBack = crashedCallBack
        _progressCallback = progressCallback
    End Sub

    Friend Async Function Run() As Task(Of Boolean)

        _tokenSource = New CancellationTokenSource
        Dim token As CancellationToken = _tokenSource.Token

        ' Set before either task starts, so the progress loop cannot find it still False.
        _isRepairing = True
        ' Repair must be started first, because the next await only finishes once the progress
        ' loop sees cancellation or a cleared flag.
        Dim t As Task(Of Boolean) = Task.Run(Async Function() Await Repair())
        Await Task.Run(Function() RepairProgress(token))
        Return Await t
    End Function

    ''' <summary>
    ''' 파라메타로 받은 DB또는 테이블을 복구한다.선정이 안된 상태를 가정하지는 않는다.
    ''' </summary>
    Private Async Function Repair() As Task(Of Boolean)
        'DB선정이 안된 상태를 가정하지는 않는다.
        Await Task.Yield
        Dim result As RepairModel
        Try
            ' The view's options apply only when the requested kind matches the view's kind;
            ' otherwise an empty option string is passed.
            result = SqlRepository.GetRepairResult(_kind.ToString, _view.Database, _tableName, If(_kind = _view.Kind, _view.Options, ""))
        Finally
            ' Cancelling here stops the progress loop as soon as the server returns or the statement
            ' throws, because _isRepairing stays True until the end of this method.
            _tokenSource.Cancel
            _tokenSource.Dispose
        End Try
        ' Success means the message text is exactly "OK".
        Dim isSuccessed As Boolean = result.Msg_text = "OK"

        _repairCallBack?.Invoke(result)

        ' With a database-kind view, this fires only on the second repair; with other kinds, it
        ' fires on any failure.
        If (_view.Kind = RepairKind.DataBase AndAlso _isSecondRepair) OrElse (isSuccessed = False AndAlso _view.Kind <> RepairKind.DataBase) Then
            _crashedCallBack?.Invoke(result)
        End If

        _isRepairing = False
        Return isSuccessed
    End Function

End Class
