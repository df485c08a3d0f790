''' <summary>
''' Reports whether a network connection is up (any interface other than loopback).
''' </summary>
Public Class CheckInternetConnection

    Public Function IsConnected() As Boolean
        Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
    End Function

End Class
