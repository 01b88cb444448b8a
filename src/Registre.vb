''' <summary>
''' The registry roots that settings are kept under.
''' </summary>
Public Enum RegRoot
	HKLM
End Enum

''' <summary>
''' Reads and stores the program's settings as strings in the registry. HKLM is the only root in
''' use, so every Root stands for Registry.LocalMachine.
''' </summary>
Public Module Registre

	''' <summary>
	''' The stored string, or "" where the key or the value is missing.
	''' </summary>
	Public Function RegValue_Read(ByVal Root As RegRoot, ByVal Key As String, ByVal Name As String) As String
		Dim aKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(Key)
		If aKey Is Nothing Then Return ""
		Using aKey
			Return CStr(aKey.GetValue(Name, ""))
		End Using
	End Function

	''' <summary>
	''' Stores the value as a string, creating the key as needed.
	''' </summary>
	Public Sub RegValue_Set(ByVal Root As RegRoot, ByVal Key As String, ByVal Name As String, ByVal Value As String)
		Using aKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(Key)
			aKey.SetValue(Name, Value)
		End Using
	End Sub

End Module
