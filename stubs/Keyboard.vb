' Stand-in for WPF's System.Windows.Input.Keyboard, which does not run under Mono: only
' GetKeyStates and the KeyStates values that frmMain reads. It answers from the X server's real
' keyboard state, through libX11's XQueryKeymap for the key's keycode.
Namespace Global.System.Windows.Input
    <Flags>
    Public Enum KeyStates
        None = 0
        Down = 1
    End Enum

    Public NotInheritable Class Keyboard
        Private Shared display As IntPtr

        <Global.System.Runtime.InteropServices.DllImport("libX11")>
        Private Shared Function XOpenDisplay(name As IntPtr) As IntPtr
        End Function

        <Global.System.Runtime.InteropServices.DllImport("libX11")>
        Private Shared Function XKeysymToKeycode(display As IntPtr, keysym As IntPtr) As Byte
        End Function

        <Global.System.Runtime.InteropServices.DllImport("libX11")>
        Private Shared Function XQueryKeymap(display As IntPtr, keys As Byte()) As Integer
        End Function

        Public Shared Function GetKeyStates(key As Key) As KeyStates
            Dim keysym As Integer
            Select Case key
                Case Key.Space : keysym = &H20
                Case Key.Left : keysym = &HFF51
                Case Key.Right : keysym = &HFF53
                Case Else : Return KeyStates.None
            End Select
            If display = IntPtr.Zero Then display = XOpenDisplay(IntPtr.Zero)
            Dim code As Integer = XKeysymToKeycode(display, New IntPtr(keysym))
            Dim keys(31) As Byte
            XQueryKeymap(display, keys)
            If (keys(code \ 8) And (1 << (code Mod 8))) <> 0 Then Return KeyStates.Down
            Return KeyStates.None
        End Function
    End Class
End Namespace
