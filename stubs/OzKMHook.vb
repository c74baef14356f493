' Stand-in for the maker's OzKMHook library, which can't be had here: a global Windows keyboard hook
' isn't possible, so this sees the key messages of the program's own windows (IMessageFilter).
Namespace OzKMHook

    Public Class MyHookEventArgs
        Inherits EventArgs
        Public vkCode As Integer
        Public Handled As Boolean
    End Class

    Public Class MyKeyMouseHook
        Implements IMessageFilter, IDisposable

        Public Event KeyDown(ByVal sender As Object, ByVal e As MyHookEventArgs)
        Public Event KeyUp(ByVal sender As Object, ByVal e As MyHookEventArgs)

        Public Property CheckProcess As Boolean
        Public Property CheckKey As Boolean
        Public Property CheckMouse As Boolean

        Public Sub New()
            Application.AddMessageFilter(Me)
        End Sub

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If Not CheckKey Then Return False
            Dim e As New MyHookEventArgs With {.vkCode = m.WParam.ToInt32() And &HFF}
            Select Case m.Msg
                Case &H100, &H104 ' WM_KEYDOWN, WM_SYSKEYDOWN
                    RaiseEvent KeyDown(Me, e)
                Case &H101, &H105 ' WM_KEYUP, WM_SYSKEYUP
                    RaiseEvent KeyUp(Me, e)
            End Select
            Return e.Handled
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Application.RemoveMessageFilter(Me)
        End Sub
    End Class

End Namespace
