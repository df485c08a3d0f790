Imports System.Net.Sockets
Imports System.Globalization

''' <summary>
''' Reads the UTC time from a daytime server (RFC 867, TCP port 13, NIST line
''' "JJJJJ YY-MM-DD HH:MM:SS TT L H msADV UTC(NIST) *") and sets the system clock to it.
''' NTPLastSyncStatus holds the outcome of the last GetTime / SetWindowsClock.
''' </summary>
Public Class Daytime

    ''' <summary>
    ''' Field order and 16-bit width follow the Win32 SYSTEMTIME layout, which SetSystemTime reads
    ''' by position, so the fields must not be reordered or widened.
    ''' </summary>
    Private Structure SYSTEMTIME
        Public wYear As Short
        Public wMonth As Short
        Public wDayOfWeek As Short
        Public wDay As Short
        Public wHour As Short
        Public wMinute As Short
        Public wSecond As Short
        Public wMilliseconds As Short
    End Structure

    Private Declare Function SetSystemTime Lib "kernel32" (ByRef lpSystemTime As SYSTEMTIME) As Boolean

    ''' <summary>
    ''' Filled once, when the class is first used, from the ServerAddress key that Form1 also reads;
    ''' a later change to that key reaches GetTime only through a new assignment to Servers.
    ''' </summary>
    Public Shared Servers() As String = {GetSetting("Shutdown_Manager", "Options", "ServerAddress", "time.nist.gov")}

    Public Shared Function GetTime() As DateTime
        ' Cleared first, so a failed fetch leaves it False; only SetWindowsClock can set it True.
        NTPLastSyncStatus = False
        Dim LastError As Exception = Nothing
        For Each Server As String In Servers
            If Server = "" Then Continue For
            Try
                Using Client As New TcpClient(Server, 13)
                    Client.ReceiveTimeout = 10000
                    Dim Fields() As String = New IO.StreamReader(Client.GetStream()).ReadToEnd().Trim().Split(" "c)
                    ' Fields(1) and Fields(2) are the date and the time of the NIST line.
                    ' AssumeUniversal together with AdjustToUniversal returns a value of Utc kind
                    ' with no shift to local time, which is what SetWindowsClock expects.
                    Return DateTime.ParseExact(Fields(1) & " " & Fields(2), "yy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.AssumeUniversal Or DateTimeStyles.AdjustToUniversal)
                End Using
            Catch ex As Exception
                LastError = ex
            End Try
        Next
        ' LastError is Nothing only when every entry of Servers was empty, and that case throws
        ' the generic error.
        Throw If(LastError, New Exception("No time server"))
    End Function

    Public Shared Sub SetWindowsClock(ByVal UtcTime As DateTime)
        Dim st As SYSTEMTIME
        st.wYear = CShort(UtcTime.Year)
        st.wMonth = CShort(UtcTime.Month)
        ' The DayOfWeek enum counts from Sunday as 0, the same numbering SYSTEMTIME uses.
        st.wDayOfWeek = CShort(UtcTime.DayOfWeek)
        st.wDay = CShort(UtcTime.Day)
        st.wHour = CShort(UtcTime.Hour)
        st.wMinute = CShort(UtcTime.Minute)
        st.wSecond = CShort(UtcTime.Second)
        st.wMilliseconds = CShort(UtcTime.Millisecond)
        ' A failed call, for instance when the process may not change the clock, stores False.
        NTPLastSyncStatus = SetSystemTime(st)
    End Sub

End Class
