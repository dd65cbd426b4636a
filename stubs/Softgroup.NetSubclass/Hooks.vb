' Stand-in for Softgroup.NetSubclass's HookKeyboard and HookMouse: application-wide hooks. One
' message filter hands each key and mouse-button message of the program's windows to the hooks
' that are live and enabled when the message arrives, so a hook made or disposed by a handler
' does not see the message that made it.
Public MustInherit Class Hook
    Implements IDisposable

    Private Shared ReadOnly Attivi As New List(Of Hook)
    Private Shared Filtro As FiltroMessaggi

    Public Property Enabled As Boolean = True

    Protected Sub New()
        If Filtro Is Nothing Then
            Filtro = New FiltroMessaggi
            Application.AddMessageFilter(Filtro)
        End If
        Attivi.Add(Me)
    End Sub

    Protected MustOverride Sub Messaggio(ByRef m As Message)

    Public Sub Dispose() Implements IDisposable.Dispose
        Attivi.Remove(Me)
    End Sub

    Private Class FiltroMessaggi
        Implements IMessageFilter

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            For Each Gancio In Attivi.ToArray()
                If Gancio.Enabled AndAlso Attivi.Contains(Gancio) Then Gancio.Messaggio(m)
            Next
            Return False
        End Function
    End Class
End Class

''' <summary>KeyDown for WM_KEYDOWN and WM_SYSKEYDOWN, KeyUp for WM_KEYUP and WM_SYSKEYUP.</summary>
Public Class HookKeyboard
    Inherits Hook

    Public Event KeyDown As KeyEventHandler
    Public Event KeyUp As KeyEventHandler

    Protected Overrides Sub Messaggio(ByRef m As Message)
        Dim e As New KeyEventArgs(CType(m.WParam.ToInt32(), Keys) Or Control.ModifierKeys)
        Select Case m.Msg
            Case &H100, &H104 : RaiseEvent KeyDown(Me, e)
            Case &H101, &H105 : RaiseEvent KeyUp(Me, e)
        End Select
    End Sub
End Class

''' <summary>MouseUp for WM_LBUTTONUP and WM_RBUTTONUP, at the pointer's screen position.</summary>
Public Class HookMouse
    Inherits Hook

    Public Event MouseUp(Handle As IntPtr, e As MouseEventArgs, Handled As Boolean)

    Protected Overrides Sub Messaggio(ByRef m As Message)
        Dim Pulsante = If(m.Msg = &H202, MouseButtons.Left, If(m.Msg = &H205, MouseButtons.Right, MouseButtons.None))
        If Pulsante = MouseButtons.None Then Return
        RaiseEvent MouseUp(m.HWnd, New MouseEventArgs(Pulsante, 1, Control.MousePosition.X, Control.MousePosition.Y, 0), False)
    End Sub
End Class
