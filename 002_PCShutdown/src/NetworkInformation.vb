Imports System.Runtime.InteropServices

''' <summary>
''' The workgroup or domain this computer is joined to, through netapi32 NetGetJoinInformation.
''' </summary>
Public Class NetworkInformation

    ''' <summary>
    ''' The values must stay in this order, because LocalComputer casts the integer status from
    ''' NetGetJoinInformation straight to this type. A status outside 0 to 3 still converts, as an
    ''' undeclared value of the enum.
    ''' </summary>
    Public Enum JoinStatus
        Unknown = 0
        Unjoined = 1
        Workgroup = 2
        Domain = 3
    End Enum

    Private Declare Unicode Function NetGetJoinInformation Lib "netapi32" (<MarshalAs(UnmanagedType.LPWStr)> ByVal server As String, ByRef nameBuffer As IntPtr, ByRef status As Integer) As Integer
    Private Declare Function NetApiBufferFree Lib "netapi32" (ByVal buffer As IntPtr) As Integer

    ''' <summary>
    ''' LocalComputer leaves this "" and the status Unknown when the call returns nonzero.
    ''' </summary>
    Private _domainName As String = ""
    Private _status As JoinStatus = JoinStatus.Unknown

    Public ReadOnly Property DomainName() As String
        Get
            Return _domainName
        End Get
    End Property

    Public ReadOnly Property Status() As JoinStatus
        Get
            Return _status
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a new instance and calls netapi32 again. Passing Nothing as the server asks
    ''' about the local computer.
    ''' </summary>
    Public Shared ReadOnly Property LocalComputer() As NetworkInformation
        Get
            Dim Info As New NetworkInformation
            Dim Buffer As IntPtr = IntPtr.Zero
            Dim St As Integer
            If NetGetJoinInformation(Nothing, Buffer, St) = 0 Then
                Info._domainName = Marshal.PtrToStringUni(Buffer)
                Info._status = CType(St, JoinStatus)
                ' The name buffer belongs to netapi32. It is freed only on success, and only after
                ' PtrToStringUni has copied it into a managed string.
                NetApiBufferFree(Buffer)
            End If
            Return Info
        End Get
    End Property

End Class
