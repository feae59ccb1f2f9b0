' Stand-in for winmm.dll's mciSendString (the Windows media control interface), which is not to
' be had here. A plain media device: it accepts every command and plays nothing. The callers
' never read its answer.
Public Module Winmm

    Public Function mciSendString(ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer
        Return 0
    End Function

End Module
