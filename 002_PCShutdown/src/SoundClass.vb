''' <summary>
''' Volume (0 to 100, both channels) and mute of the wave output, through winmm.
''' Mute sets the volume to 0 and keeps the level to give back on unmute.
''' </summary>
Public Class SoundClass

    Private Declare Function waveOutGetVolume Lib "winmm" (ByVal hwo As IntPtr, ByRef dwVolume As UInteger) As Integer
    Private Declare Function waveOutSetVolume Lib "winmm" (ByVal hwo As IntPtr, ByVal dwVolume As UInteger) As Integer

    Private Shared Muted As Boolean = False
    Private Shared MutedLevel As Integer = 0

    Public Function GetVolume() As Integer
        If Muted Then Return MutedLevel
        Dim vol As UInteger
        waveOutGetVolume(IntPtr.Zero, vol)
        Return CInt((vol And &HFFFFUI) * 100 / &HFFFFUI)
    End Function

    Public Sub SetVolume(ByVal Level As Integer)
        If Muted Then MutedLevel = Level : Exit Sub
        Dim vol As UInteger = CUInt(Level) * &HFFFFUI \ 100UI
        waveOutSetVolume(IntPtr.Zero, (vol << 16) Or vol)
    End Sub

    Public Function GetMuted() As Boolean
        Return Muted
    End Function

    Public Sub SetMuted(ByVal Mute As Boolean)
        If Mute = Muted Then Exit Sub
        If Mute Then
            MutedLevel = GetVolume()
            waveOutSetVolume(IntPtr.Zero, 0UI)
            Muted = True
        Else
            Muted = False
            SetVolume(MutedLevel)
        End If
    End Sub

End Class
