Imports System.Runtime.CompilerServices

Friend NotInheritable Class StateNotifier

    Private mStateChanged As StateChangedHandler
    Private mCallback As CallbackAction
    Private mActive As Boolean

    Public Sub New(ByVal callback As CallbackAction)
        mActive = True
        mCallback = callback
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddStateChangedHandler(ByVal handler As StateChangedHandler)
        mStateChanged = CType([Delegate].Combine(mStateChanged, handler), StateChangedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveStateChangedHandler(ByVal handler As StateChangedHandler)
        mStateChanged = CType([Delegate].Remove(mStateChanged, handler), StateChangedHandler)
    End Sub

    Public Function IsActive() As Boolean
        Return mActive
    End Function

    Public Sub SetActive(ByVal value As Boolean)
        If mActive <> value Then
            mActive = value
            Dim handler As StateChangedHandler = mStateChanged
            If handler IsNot Nothing Then
                handler.Invoke(Me, New StateChangedEventArgs(IsActive()))
            End If
        End If
    End Sub

    Public Sub InvokeCallback()
        mCallback.Invoke()
    End Sub

    Public NotInheritable Class StateChangedEventArgs
        Inherits EventArgs

        Private mActive As Boolean

        Public Sub New(ByVal active As Boolean)
            mActive = active
        End Sub

        Public Function GetActive() As Boolean
            Return mActive
        End Function
    End Class

    Public Delegate Sub StateChangedHandler(ByVal sender As Object, ByVal e As StateChangedEventArgs)
    Public Delegate Sub CallbackAction()

End Class
