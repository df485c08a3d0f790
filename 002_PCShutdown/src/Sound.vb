''' <summary>
''' Plays a wave file through winmm PlaySound (flags 1 = SND_ASYNC as the callers pass it).
''' </summary>
Public Class Sound

    Public Declare Function PlaySound Lib "winmm" (ByVal pszSound As String, ByVal hmod As IntPtr, ByVal fdwSound As Integer) As Boolean

End Class
