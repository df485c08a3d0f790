' Drives a CD/DVD tray by sending single SCSI commands through the Windows SCSI pass-through
' interface. Each public method follows the same sequence: open the device into the shared _handle
' field, show a tray-icon notice through the form, build a 6-byte command block, package it with
' FillSPTDB, send it with SendCommand, then close the handle. The handle lives only for the
' duration of one public call, so the methods must not overlap on the same instance. Failures are
' written to the debug output only and never reported to the caller.
Option Strict Off

Public Class CDTrayControl
 
    ' ** Win API Const
    Private Const _genericRead As Integer = &H80000000
    Private Const _genericWrite As Integer = &H40000000
    Private Const _fileShareRead As Integer = &H1
    Private Const _fileShareWrite As Integer = &H2
    Private Const _openExisting As Integer = 3
    Private Const _fileAttributeNormal As Integer = &H80
    ''' <summary>
    ''' Control code passed to DeviceIoControl to select direct SCSI pass-through; the buffer sent
    ''' with it must hold an SPTDB laid out as below.
    ''' </summary>
    Private Const _ioctlSCSIPassThroughDirect As Integer = &H4D014
    ' ** Drive Handle
    Private _handle As IntPtr
    ' ** Win API Calls
    <System.Runtime.InteropServices.DllImport("kernel32", EntryPoint:="CreateFile", SetLastError:=True)> _
       Friend Shared Function CreateFile(ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, _
        ByVal dwShareMode As Integer, ByVal lpSecurityAttributes As Integer, ByVal dwCreationDisposition As Integer, _
        ByVal dwFlagsAndAttributes As Integer, ByVal hTemplateFile As Integer) As IntPtr
    End Function
    <System.Runtime.InteropServices.DllImport("kernel32", EntryPoint:="CloseHandle", SetLastError:=True)> _
       Friend Shared Function CloseHandle(ByVal hObject As IntPtr) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("kernel32", EntryPoint:="DeviceIoControl", SetLastError:=True)> _
       Friend Shared Function DeviceIoControl(ByVal hDevice As IntPtr, ByVal dwIoControlCode As Integer, _
        ByVal lpInBuffer() As Byte, ByVal nInBufferSize As Integer, ByVal lpOutBuffer() As Byte, _
        ByVal nOutBufferSize As Integer, ByRef lpBytesReturned As Integer, ByVal lpOverlapped As IntPtr) As Integer
    End Function
    ' ** Drop or Load Tray
    Private Enum SPTIDirection As Integer
        SCSI_IOCTL_DATA_OUT = 0
        SCSI_IOCTL_DATA_IN = 1
        SCSI_IOCTL_DATA_UNSPECIFIED = 2
    End Enum
    ' ** SPTD Struct
    Private Structure SPTDB
        ''' <summary>
        ''' Field order and sizes make up the unmanaged layout that Marshal.StructureToPtr produces,
        ''' so reordering or retyping fields changes what the driver reads.
        ''' </summary>
        Public length As Short
        Public ScsiStatus As Byte
        Public PathId As Byte
        Public TargetId As Byte
        Public Lun As Byte
        Public CdbLength As Byte
        Public SenseInfoLength As Byte
        Public DataIn As Byte
        Public DataTransferLength As Integer
        Public TimeOutValue As Integer
        Public DataBuffer As Integer
        Public SenseInfoOffset As Integer
        ''' <summary>
        ''' The ByValArray sizes fix how many bytes each array occupies in the marshalled block,
        ''' regardless of how long the managed array is.
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=15, _
         ArraySubType:=Runtime.InteropServices.UnmanagedType.AsAny)> Public cdb() As Byte
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=4, _
         ArraySubType:=Runtime.InteropServices.UnmanagedType.AsAny)> Public Fill() As Byte
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=35, _
         ArraySubType:=Runtime.InteropServices.UnmanagedType.AsAny)> Public SenseBuffer() As Byte
    End Structure
    ' ** Get Handle for Drive Letter
    Private Function GetHandle(ByVal DrivePath As String) As Boolean
        ' DrivePath is passed unchanged, so the caller must give a string CreateFile can open as a
        ' device.
        _handle = CreateFile(DrivePath, _genericRead Or _genericWrite, _fileShareRead Or _fileShareWrite, 0, _
            _openExisting, _fileAttributeNormal, 0)
        ' CreateFile signals failure with the value -1, and zero is also rejected, so either value
        ' makes the caller exit before anything is shown or sent.
        Return Not _handle.Equals(IntPtr.Zero) AndAlso Not _handle.Equals(New IntPtr(-1))
    End Function
    ' ** Perform the Commands
    Public Sub Eject(ByVal DriveLetter As String)
        ' ** Get Handle
        If Not GetHandle(DriveLetter) Then Exit Sub
        'affiche dans le tray icone le message
        PC_Shutdown.Form1.affCDtrayMess("e", DriveLetter)
        ' ** cmd
        Dim cmd(6) As Byte
        ' In the SCSI START STOP UNIT command (opcode 1B hex), byte 4 set to 2 means load/eject
        ' with start off, which ejects the tray.
        cmd(0) = &H1B
        cmd(4) = &H2
        ' ** Fill in the SPTD Struct
        Dim struc As New SPTDB
        FillSPTDB(cmd, struc)
        ' ** Send the Command
        Dim retbytes As Integer = SendCommand(struc)
        ' -1 comes only from a failed DeviceIoControl, and SetLastError on the import keeps the
        ' Windows error code readable here.
        If retbytes = -1 Then
            System.Diagnostics.Debug.WriteLine(System.Runtime.InteropServices.Marshal.GetLastWin32Error())
        End If
        ' ** Close the Handle
        CloseHandle(_handle)
    End Sub
    Public Sub LoadTray(ByVal DriveLetter As String)
        ' ** Get Handle
        If Not GetHandle(DriveLetter) Then Exit Sub
        'affiche dans le tray icone le message
        PC_Shutdown.Form1.affCDtrayMess("l", DriveLetter)
        ' ** cmd
        Dim cmd(6) As Byte
        ' Same START STOP UNIT command as Eject, but byte 4 set to 3 adds the start bit, which
        ' closes the tray.
        cmd(0) = &H1B
        cmd(4) = &H3
        ' ** Fill in the SPTD Struct
        Dim struc As New SPTDB
        FillSPTDB(cmd, struc)
        ' ** Send the Command
        Dim retbytes As Integer = SendCommand(struc)
        If retbytes = -1 Then
            System.Diagnostics.Debug.WriteLine(System.Runtime.InteropServices.Marshal.GetLastWin32Error())
        End If
        ' ** Close the Handle
        CloseHandle(_handle)
    End Sub
    Public Sub LockTray(ByVal DriveLetter As String)
        ' ** Get Handle
        If Not GetHandle(DriveLetter) Then Exit Sub
        'affiche dans le tray icone le message
        PC_Shutdown.Form1.affCDtrayMess("lo", DriveLetter)
        ' ** cmd
        Dim cmd(5) As Byte
        ' SCSI PREVENT ALLOW MEDIUM REMOVAL (opcode 1E hex), where byte 4 set to 1 prevents the
        ' tray from opening.
        cmd(0) = &H1E
        cmd(4) = &H1
        ' ** Fill in the SPTD Struct
        Dim struc As New SPTDB
        FillSPTDB(cmd, struc)
        ' ** Send the Command
        Dim retbytes As Integer = SendCommand(struc)
        If retbytes = -1 Then
            System.Diagnostics.Debug.WriteLine(System.Runtime.InteropServices.Marshal.GetLastWin32Error())
        End If
        ' ** Close the Handle
        CloseHandle(_handle)
    End Sub
    Public Sub UnLockTray(ByVal DriveLetter As String)
        ' ** Get Handle
        If Not GetHandle(DriveLetter) Then Exit Sub
        'affiche dans le tray icone le message
        PC_Shutdown.Form1.affCDtrayMess("u", DriveLetter)
        ' ** cmd
        Dim cmd(5) As Byte
        ' Same command as LockTray, with byte 4 set to 0 allowing the tray to open again.
        cmd(0) = &H1E
        cmd(4) = &H0
        ' ** Fill in the SPTD Struct
        Dim struc As New SPTDB
        FillSPTDB(cmd, struc)
        ' ** Send the Command
        Dim retbytes As Integer = SendCommand(struc)
        If retbytes = -1 Then
            System.Diagnostics.Debug.WriteLine(System.Runtime.InteropServices.Marshal.GetLastWin32Error())
        End If
        ' ** Close the Handle
        CloseHandle(_handle)
    End Sub
    ' ** Fill in the Struct based on a cmd
    Private Function FillSPTDB(ByVal cmd() As Byte, ByRef struc As SPTDB)
        ' SenseInfoOffset is given the same value as length, so sense data is expected to start
        ' where the header counted by length ends.
        struc.length = 44
        struc.ScsiStatus = 0
        struc.SenseInfoLength = 35
        struc.SenseInfoOffset = 44
        ' The pass-through timeout is measured in seconds.
        struc.TimeOutValue = 10
        struc.cdb = New Byte(15) {}
        struc.Fill = New Byte(4) {}
        struc.SenseBuffer = New Byte(35) {}
        ' Copies every byte of cmd, which is 7 bytes for Eject and LoadTray and 6 for the lock
        ' commands; cdb must therefore be at least as long as cmd.
        For i As Integer = 0 To cmd.Length - 1
            struc.cdb(i) = cmd(i)
        Next
        ' Only the first 6 bytes of cdb are sent as the command, so the seventh byte from the
        ' Eject and LoadTray arrays is ignored.
        struc.CdbLength = 6
        struc.DataIn = SPTIDirection.SCSI_IOCTL_DATA_IN
        ' No data phase is used; each command carries all its meaning in the command block.
        struc.DataTransferLength = 0
        struc.DataBuffer = 0
        Return ""
    End Function
    ' ** Send a Command
    Private Function SendCommand(ByVal struc As SPTDB) As Integer
        ' ** Size of the Struct
        Dim lenStruc As Integer = Runtime.InteropServices.Marshal.SizeOf(struc)
        ' ** SPTD Inbuff, Outbuff, Return Byte Length
        Dim inBuff() As Byte = New Byte(lenStruc) {}
        ' New Byte(lenStruc) holds lenStruc + 1 bytes. For example, if SizeOf gives 100, both
        ' buffers are 101 bytes, the copy fills bytes 0 to 99, and byte 100 stays zero.
        Dim outBuff() As Byte = New Byte(lenStruc) {}
        ' ** Convert Struct to Buffers
        Dim ptr As IntPtr = Runtime.InteropServices.Marshal.AllocHGlobal(lenStruc)
        ' The struct is marshalled once into unmanaged memory, then copied into both byte buffers
        ' before that memory is freed.
        Runtime.InteropServices.Marshal.StructureToPtr(struc, ptr, False)
        Runtime.InteropServices.Marshal.Copy(ptr, inBuff, 0, lenStruc)
        Runtime.InteropServices.Marshal.Copy(ptr, outBuff, 0, lenStruc)
        Runtime.InteropServices.Marshal.FreeHGlobal(ptr)
        Dim retBytes As Integer = 0
        ' ** Send the command, either return the buffer or the return bytes
        If DeviceIoControl(_handle, _ioctlSCSIPassThroughDirect, inBuff, inBuff.Length, _
         outBuff, outBuff.Length, retBytes, IntPtr.Zero) = 0 Then
            ' DeviceIoControl returns zero on failure; the output buffer is not read in either
            ' case.
            Return -1
        Else
            Return retBytes
        End If
    End Function

End Class
