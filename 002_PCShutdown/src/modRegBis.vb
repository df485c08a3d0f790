' Reads and writes string values under the current-user or local-machine registry root, given a
' backslash-separated key path. Each public function picks a root from enRegRoot and hands the
' path to a recursive walker. fnGetSubKey opens each segment read-only for reads. fnGetAddSubKey
' opens or creates each segment for writes. The final key is left in the module-level regKey,
' which the public function then reads or writes.
Option Strict Off
Option Explicit On
Module modRegBis
	'   Api Constants
	Enum enRegRoot
		HKEY_CURRENT_USER = &H80000001
		HKEY_LOCAL_MACHINE = &H80000002
	End Enum
	
	''' <summary>
	''' Holds the key opened by the latest fnGetRegKey or fnSaveRegKey call; inside the private
	''' helpers a parameter of the same name hides it.
	''' </summary>
	Dim regKey As Microsoft.Win32.RegistryKey
	Dim TempVal As String = ""
	
	Private Function fnSubKeyExist(ByVal regKey As Microsoft.Win32.RegistryKey, ByVal strSubKey As String) As Boolean
        ' When modMain.BETA_VERSION_Debug is set, each function shows a modal box whose tag,
        ' #regkey1 to #regkey6, tells which one ran.
        If modMain.BETA_VERSION_Debug Then MessageBox.Show("Debug #regkey1", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Dim A As Boolean
		Dim i, ii As Integer
		
		A = False
		i = 0
		ii = regKey.SubKeyCount
		
		' Case-insensitive linear scan that stops at the first match; with no subkeys ii is 0, the
		' body never runs and the result is False.
		Do Until A Or i = ii
			If regKey.GetSubKeyNames(i).ToLower = strSubKey.ToLower Then
				A = True
			End If
			i = i + 1
		Loop 
		
		fnSubKeyExist = A
	End Function
	
	Private Function fnValueExist(ByVal regKey As Microsoft.Win32.RegistryKey, ByVal strValueName As String) As Boolean
        If modMain.BETA_VERSION_Debug Then MessageBox.Show("Debug #regkey2", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Dim A As Boolean
		Dim i, ii As Integer
		
		A = False
		i = 0
		ii = regKey.ValueCount
		
		Do Until A Or i = ii
			If regKey.GetValueNames(i).ToLower = strValueName.ToLower Then
				A = True
			End If
			i = i + 1
		Loop 
		
		fnValueExist = A
	End Function
	
	Private Function fnGetSubKey(ByVal regKey As Microsoft.Win32.RegistryKey, ByVal strKey As String) As Microsoft.Win32.RegistryKey
        If modMain.BETA_VERSION_Debug Then MessageBox.Show("Debug #regkey3", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		
		' Opens only the text before the first backslash, recurses on the rest and closes the
		' intermediate key, so Software\A\B opens Software, then A, and returns B read-only, or
		' Nothing once a segment is missing.
		If InStr(strKey, "\") > 0 Then
			fnGetSubKey = regKey.OpenSubKey(Left(strKey, InStr(strKey, "\") - 1))
			If fnGetSubKey IsNot Nothing Then
				Dim parentKey As Microsoft.Win32.RegistryKey = fnGetSubKey
				fnGetSubKey = fnGetSubKey(parentKey, Mid(strKey, InStr(strKey, "\") + 1))
				parentKey.Close()
			End If
		Else
			fnGetSubKey = regKey.OpenSubKey(strKey)
		End If
	End Function
	
	Private Function fnGetAddSubKey(ByVal regKey As Microsoft.Win32.RegistryKey, ByVal strKey As String) As Microsoft.Win32.RegistryKey
        If modMain.BETA_VERSION_Debug Then MessageBox.Show("Debug #regkey4", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		
		' Same walk as fnGetSubKey, but each segment is opened writable when present or created
		' when absent, so the whole path exists afterwards.
		If InStr(strKey, "\") > 0 Then
			If fnSubKeyExist(regKey, Left(strKey, InStr(strKey, "\") - 1)) Then
				fnGetAddSubKey = regKey.OpenSubKey(Left(strKey, InStr(strKey, "\") - 1), True)
				Dim openedKey As Microsoft.Win32.RegistryKey = fnGetAddSubKey
				fnGetAddSubKey = fnGetAddSubKey(openedKey, Mid(strKey, InStr(strKey, "\") + 1))
				openedKey.Close()
			Else
				fnGetAddSubKey = regKey.CreateSubKey(Left(strKey, InStr(strKey, "\") - 1))
				Dim createdKey As Microsoft.Win32.RegistryKey = fnGetAddSubKey
				fnGetAddSubKey = fnGetAddSubKey(createdKey, Mid(strKey, InStr(strKey, "\") + 1))
				createdKey.Close()
			End If
		Else
			' For the last segment a read-only probe is opened and closed first; the key returned
			' is writable either way, which SetValue in fnSaveRegKey relies on.
			fnGetAddSubKey = regKey.OpenSubKey(strKey)
			If fnGetAddSubKey IsNot Nothing Then fnGetAddSubKey.Close()
			If fnSubKeyExist(regKey, strKey) Then
				fnGetAddSubKey = regKey.OpenSubKey(strKey, True)
			Else
				fnGetAddSubKey = regKey.CreateSubKey(strKey)
			End If
		End If
	End Function
	
	Public Function fnGetRegKey(ByVal enRoot As enRegRoot, ByVal strKey As String, ByVal strItem As String) As String
        If modMain.BETA_VERSION_Debug Then MessageBox.Show("Debug #regkey5", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		
		Select Case enRoot
			Case enRegRoot.HKEY_CURRENT_USER
				regKey = fnGetSubKey(Microsoft.Win32.Registry.CurrentUser, strKey)
				
			Case enRegRoot.HKEY_LOCAL_MACHINE
				regKey = fnGetSubKey(Microsoft.Win32.Registry.LocalMachine, strKey)
		End Select
		
		
		' If the path was missing, regKey is Nothing and the call throws; the Catch turns that,
		' and any other failure, into an empty string.
		Try
			Dim tmp As String = regKey.GetValue(strItem)
			Return tmp
		Catch ex As Exception
			Return ""
		End Try
	End Function
	
	Public Function fnSaveRegKey(ByVal enRoot As enRegRoot, ByVal strKey As String, ByVal strItem As String, ByVal strVal As String) As Object
        If modMain.BETA_VERSION_Debug Then MessageBox.Show("Debug #regkey6", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		
		Select Case enRoot
			Case enRegRoot.HKEY_CURRENT_USER
				regKey = fnGetAddSubKey(Microsoft.Win32.Registry.CurrentUser, strKey)
				
			Case enRegRoot.HKEY_LOCAL_MACHINE
				regKey = fnGetAddSubKey(Microsoft.Win32.Registry.LocalMachine, strKey)
		End Select
		
		regKey.SetValue(strItem, strVal)
		fnSaveRegKey = TempVal
	End Function
End Module
