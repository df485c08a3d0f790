' Reads and writes string values under HKEY_CURRENT_USER or HKEY_LOCAL_MACHINE, addressed by
' backslash-separated key paths. Each public function picks the root hive from enRegRoot and then
' walks the path one segment at a time through a recursive helper. The writing helper uses the
' case-insensitive existence checks to decide whether to open or create each segment. Both public
' functions store the resolved key in the shared regKey field before using it.
Imports Microsoft.Win32

Module modRegBis

    ''' <summary>
    ''' Shared by both public functions, and each call overwrites it with the key resolved for that
    ''' call.
    ''' </summary>
    Private regKey As RegistryKey
    Private TempVal As String = ""

    ''' <summary>
    ''' Compares names in lower case, so "software" matches "Software". The loop stops at the first
    ''' match, and a key with no subkeys returns False without entering the loop.
    ''' </summary>
    Private Function fnSubKeyExist(ByVal regKey As RegistryKey, ByVal strSubKey As String) As Boolean
        Dim bolTrouve As Boolean = False
        Dim intCompteur As Integer = 0
        Dim intMax As Integer

        intMax = regKey.SubKeyCount

        While Not (bolTrouve = True Or intCompteur = intMax)
            If regKey.GetSubKeyNames(intCompteur).ToLower = strSubKey.ToLower Then
                bolTrouve = True
            End If
            intCompteur += 1
        End While

        Return bolTrouve
    End Function

    ''' <summary>
    ''' Runs the same case-insensitive linear search as fnSubKeyExist, but over value names.
    ''' </summary>
    Private Function fnValueExist(ByVal regKey As RegistryKey, ByVal strValueName As String) As Boolean
        Dim bolTrouve As Boolean = False
        Dim intCompteur As Integer = 0
        Dim intMax As Integer

        intMax = regKey.ValueCount

        While Not (bolTrouve = True Or intCompteur = intMax)
            If regKey.GetValueNames(intCompteur).ToLower = strValueName.ToLower Then
                bolTrouve = True
            End If
            intCompteur += 1
        End While

        Return bolTrouve
    End Function

    ''' <summary>
    ''' Splits off the segment before the first backslash and recurses on the rest. For example,
    ''' "Software\App\Cfg" opens "Software", then "App", then "Cfg", each read-only.
    ''' </summary>
    Private Function fnGetSubKey(ByVal regKey As RegistryKey, ByVal strKey As String) As RegistryKey
        If InStr(strKey, "\") > 0 Then
            Dim tempREgKey As RegistryKey

            tempREgKey = regKey.OpenSubKey(Microsoft.VisualBasic.Left(strKey, InStr(strKey, "\") - 1))
            tempREgKey = fnGetSubKey(tempREgKey, Mid(strKey, (InStr(strKey, "\") + 1)))
            Return tempREgKey
        Else
            Return regKey.OpenSubKey(strKey)
        End If
    End Function

    ''' <summary>
    ''' Walks the path like fnGetSubKey, but opens each existing segment writable and creates each
    ''' missing one, so the returned key accepts SetValue.
    ''' </summary>
    Private Function fnGetAddSubKey(ByVal regKey As RegistryKey, ByVal strKey As String) As RegistryKey
        If InStr(strKey, "\") > 0 Then
            Dim tempREgKey As RegistryKey
            Dim bolTrouve As Boolean

            bolTrouve = fnSubKeyExist(regKey, Microsoft.VisualBasic.Left(strKey, InStr(strKey, "\") - 1))

            If bolTrouve = True Then
                tempREgKey = regKey.OpenSubKey(Microsoft.VisualBasic.Left(strKey, InStr(strKey, "\") - 1), True)
                tempREgKey = fnGetAddSubKey(tempREgKey, Mid(strKey, (InStr(strKey, "\") + 1)))
            Else
                tempREgKey = regKey.CreateSubKey(Microsoft.VisualBasic.Left(strKey, InStr(strKey, "\") - 1))
                tempREgKey = fnGetAddSubKey(tempREgKey, Mid(strKey, (InStr(strKey, "\") + 1)))
            End If

            Return tempREgKey
        Else
            Dim bolTrouve As Boolean

            Dim tempREgKey As RegistryKey
            tempREgKey = regKey.OpenSubKey(strKey)

            ' This existence check decides between a writable open and creation. CreateSubKey also
            ' returns the key writable.
            bolTrouve = fnSubKeyExist(regKey, strKey)
            If bolTrouve = True Then
                tempREgKey = regKey.OpenSubKey(strKey, True)
            Else
                tempREgKey = regKey.CreateSubKey(strKey)
            End If

            Return tempREgKey
        End If
    End Function

    ''' <summary>
    ''' Used only to choose the root hive in the Select Case blocks below.
    ''' </summary>
    Public Enum enRegRoot As Integer
        HKEY_CURRENT_USER = &H80000001
        HKEY_LOCAL_MACHINE = &H80000002
    End Enum

    Public Function fnGetRegKey(ByVal enRoot As enRegRoot, ByVal strKey As String, ByVal strItem As String) As String
        Select Case enRoot
            Case enRegRoot.HKEY_CURRENT_USER
                regKey = fnGetSubKey(Registry.CurrentUser, strKey)
            Case enRegRoot.HKEY_LOCAL_MACHINE
                regKey = fnGetSubKey(Registry.LocalMachine, strKey)
        End Select

        ' Any exception raised while reading the value becomes an empty string.
        Try
            Dim strTempStr As String

            ' CStr turns whatever type the stored value has into a string.
            strTempStr = CStr(regKey.GetValue(strItem))
            Return strTempStr
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function fnSaveRegKey(ByVal enRoot As enRegRoot, _
                                    ByVal strKey As String, _
                                    ByVal strItem As String, _
                                    ByVal strVal As String) As Object
        Select Case enRoot
            Case enRegRoot.HKEY_CURRENT_USER
                regKey = fnGetAddSubKey(Registry.CurrentUser, strKey)
            Case enRegRoot.HKEY_LOCAL_MACHINE
                regKey = fnGetAddSubKey(Registry.LocalMachine, strKey)
        End Select

        ' Passing a String stores a string value, replacing any existing value with that name.
        regKey.SetValue(strItem, strVal)
        ' Returns the TempVal field, which starts as "" and is not changed anywhere in this
        ' module.
        Return TempVal
    End Function

End Module
