''' <summary>
''' Link label that always shows the system hand cursor: on each WM_SETCURSOR message it loads the
''' stock hand cursor through user32 and sets it directly, and all other messages go to the normal
''' LinkLabel handling.
''' </summary>
Public Class FixedLinkLabel
    Inherits LinkLabel

    Private Const WM_SETCURSOR As Integer = &H20
    Private Const IDC_HAND As Integer = 32649

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="LoadCursor")> _
    Public Shared Function LoadCursor(ByVal hInstance As Integer, ByVal lpCursorName As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SetCursor")> _
    Public Shared Function SetCursor(ByVal hCursor As Integer) As Integer
    End Function

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_SETCURSOR Then
            SetCursor(LoadCursor(0, IDC_HAND))
            ' Returning without calling the base handler stops it from setting its own cursor.
            m.Result = IntPtr.Zero
        Else
            MyBase.WndProc(m)
        End If
    End Sub


End Class
