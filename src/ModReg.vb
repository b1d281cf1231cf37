Imports Microsoft.Win32

''' <summary>
''' Registry helpers for the main form and the wizard, on Microsoft.Win32.RegistryKey.
''' </summary>
Module ModReg

    Public Enum SaveStringType
        REG_SZ = RegistryValueKind.String
    End Enum

    ''' <summary>
    ''' Splits a regedit-style path such as "My Computer\HKEY_CURRENT_USER\Software\App\" into the
    ''' hive's key and the path below it, without its trailing backslash ("Software\App").
    ''' </summary>
    Public Sub GetRootKeyAndPath(ByVal FullPath As String, ByRef RootKey As RegistryKey, ByRef strPath As String)
        ' Parts(0) is "My Computer", Parts(1) the hive and Parts(2) the path below it.
        Dim Parts() As String = FullPath.Split(New Char() {"\"c}, 3)
        Select Case UCase(Parts(1))
            Case "HKEY_CLASSES_ROOT" : RootKey = Registry.ClassesRoot
            Case "HKEY_CURRENT_USER" : RootKey = Registry.CurrentUser
            Case "HKEY_LOCAL_MACHINE" : RootKey = Registry.LocalMachine
            Case "HKEY_USERS" : RootKey = Registry.Users
            Case "HKEY_CURRENT_CONFIG" : RootKey = Registry.CurrentConfig
            Case "HKEY_DYNDATA" : RootKey = Registry.DynData
            Case "HKEY_PERFORMANCE_DATA" : RootKey = Registry.PerformanceData
        End Select
        If Parts.Length > 2 Then strPath = Parts(2).TrimEnd("\"c) Else strPath = ""
    End Sub

    ''' <summary>
    ''' The names of the key's subkeys; an empty array where the key is missing or can't be read.
    ''' </summary>
    Public Function GetAllKeys(ByVal hKey As RegistryKey, ByVal strPath As String) As String()
        Try
            Using Key As RegistryKey = hKey.OpenSubKey(strPath)
                If Key IsNot Nothing Then Return Key.GetSubKeyNames()
            End Using
        Catch ex As Exception
        End Try
        Return New String() {}
    End Function

    ''' <summary>
    ''' The value as text, or "" where the key or the value is missing. Environment variables in an
    ''' expandable string are expanded only when ExpandEnvironmentNames is True.
    ''' </summary>
    Public Function GetSettingString(ByVal hKey As RegistryKey, ByVal strPath As String, ByVal strValue As String, ByVal ExpandEnvironmentNames As Boolean) As String
        Dim Options As RegistryValueOptions = RegistryValueOptions.DoNotExpandEnvironmentNames
        If ExpandEnvironmentNames Then Options = RegistryValueOptions.None
        Using Key As RegistryKey = hKey.OpenSubKey(strPath)
            If Key Is Nothing Then Return ""
            Return CStr(Key.GetValue(strValue, "", Options))
        End Using
    End Function

    ''' <summary>
    ''' Writes the value as the given kind, creating the key where it is missing.
    ''' </summary>
    Public Sub SaveSettingString(ByVal hKey As RegistryKey, ByVal strPath As String, ByVal strValue As String, ByVal strData As String, ByVal StringType As SaveStringType)
        Using Key As RegistryKey = hKey.CreateSubKey(strPath)
            Key.SetValue(strValue, strData, CType(StringType, RegistryValueKind))
        End Using
    End Sub

    ''' <summary>
    ''' Deletes the key and everything below it. A missing key is no error.
    ''' </summary>
    Public Sub DeleteKey(ByVal hKey As RegistryKey, ByVal strPath As String)
        hKey.DeleteSubKeyTree(strPath.TrimEnd("\"c), False)
    End Sub

    ''' <summary>
    ''' Whether the key opens; "" is the hive itself.
    ''' </summary>
    Public Function IsKey(ByVal hKey As RegistryKey, ByVal strPath As String) As Boolean
        Try
            Using Key As RegistryKey = hKey.OpenSubKey(strPath)
                Return Key IsNot Nothing
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
