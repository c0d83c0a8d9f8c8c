' Lazily creates a session the first time Session is read and relays that session's begin, commit
' and rollback transaction events to an overridable hook for subclasses. SetSession is the single
' point where the session is swapped: it unhooks the old session before hooking the new one. The
' handlers are removed again when the control is disposed.
Imports DevExpress.Xpo

Public Class AdminBase
    Inherits xUi.BaseControl

    Protected fSession As Data.BelnorexSession

    ''' <summary>
    ''' Passing Nothing detaches the current session's handlers and leaves the field empty, so the
    ''' next read of Session creates a fresh session through DataModule.CreateSession.
    ''' </summary>
    Protected Sub SetSession(ByVal Session As Data.BelnorexSession)
        If fSession IsNot Nothing Then
            RemoveSessionHandlers()
        End If

        fSession = Session

        If Session IsNot Nothing Then
            AddSessionHandlers()
        End If
    End Sub
    Private Sub AddSessionHandlers()
        AddHandler fSession.AfterBeginTransaction, AddressOf Session_TransactionStateChanged
        AddHandler fSession.AfterCommitTransaction, AddressOf Session_TransactionStateChanged
        AddHandler fSession.AfterRollbackTransaction, AddressOf Session_TransactionStateChanged
    End Sub
    Private Sub RemoveSessionHandlers()
        ' Any exception while unhooking is swallowed, so disposal and session swaps continue even
        ' if removal fails.
        Try
            If fSession IsNot Nothing Then
                RemoveHandler fSession.AfterBeginTransaction, AddressOf Session_TransactionStateChanged
                RemoveHandler fSession.AfterCommitTransaction, AddressOf Session_TransactionStateChanged
                RemoveHandler fSession.AfterRollbackTransaction, AddressOf Session_TransactionStateChanged
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public ReadOnly Property Session As Data.BelnorexSession
        Get
            If fSession Is Nothing Then
                SetSession(Data.DataModule.CreateSession())
            End If
            Return fSession
        End Get
    End Property
    Private Sub Session_TransactionStateChanged(ByVal sender As Object, ByVal e As SessionManipulationEventArgs)
        OnTransactionStateChanged()
    End Sub
    ''' <summary>
    ''' Called after every begin, commit or rollback on the current session; the base implementation
    ''' does nothing.
    ''' </summary>
    Protected Overridable Sub OnTransactionStateChanged()

    End Sub

    Private Sub AdminBase_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveSessionHandlers()
    End Sub

    Private Sub AdminBase_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub


End Class
