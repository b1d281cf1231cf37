Imports Cleanse.ModReg

''' <summary>
''' These tests call ModReg and ModGen directly, with no form opened. FormTest supplies Seed, so
''' every key written here is deleted after the test.
''' </summary>
Public Class RegistryModuleTests
    Inherits FormTest

    <Fact>
    Public Sub PathsSplitIntoHiveAndKeyWithoutTheTrailingBackslash()
        Dim Root As RegistryKey = Nothing
        Dim KeyPath As String = Nothing
        ' Split with a count of 3 keeps the rest of the path whole in Parts(2). Its trailing
        ' backslash is then trimmed, so "Software\Zq\" gives "Software\Zq".
        GetRootKeyAndPath("My Computer\HKEY_CURRENT_USER\Software\Zq\", Root, KeyPath)
        Assert.Same(Registry.CurrentUser, Root)
        Assert.Equal("Software\Zq", KeyPath)
        GetRootKeyAndPath("My Computer\HKEY_LOCAL_MACHINE\Software\Zq\App", Root, KeyPath)
        Assert.Same(Registry.LocalMachine, Root)
        Assert.Equal("Software\Zq\App", KeyPath)
        Assert.Equal("Software\", Cleanse.ModGen.AddBackSlash("Software"))
        ' TrimEnd removes every trailing backslash before exactly one is added, so the two in
        ' "Software\\" become one.
        Assert.Equal("Software\", Cleanse.ModGen.AddBackSlash("Software\\"))
    End Sub

    <Fact>
    Public Sub MissingKeysAndValuesReadAsNothingAndDeleteIsNoError()
        Assert.Empty(GetAllKeys(Registry.LocalMachine, "Software\ZqMissing"))
        Assert.Equal("", GetSettingString(Registry.LocalMachine, "Software\ZqMissing", "Name", False))
        Assert.False(IsKey(Registry.LocalMachine, "Software\ZqMissing"))
        ' An empty path opens the hive itself.
        Assert.True(IsKey(Registry.LocalMachine, ""))
        ' DeleteKey trims the backslash and passes False, so a missing key raises nothing.
        DeleteKey(Registry.LocalMachine, "Software\ZqMissing\")
    End Sub

    <Fact>
    Public Sub ValuesAreWrittenAsTextAndExpandOnlyWhenAsked()
        ' Seeding the parent key means Dispose also removes the Sub key created below it.
        Seed(Registry.LocalMachine, "Software\ZqRules")
        SaveSettingString(Registry.LocalMachine, "Software\ZqRules\Sub", "Name", "Value", SaveStringType.REG_SZ)
        Using Key As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\ZqRules\Sub", True)
            Assert.Equal(RegistryValueKind.String, Key.GetValueKind("Name"))
            Key.SetValue("Home", "%HOME%/x", RegistryValueKind.ExpandString)
        End Using

        Assert.Equal("Value", GetSettingString(Registry.LocalMachine, "Software\ZqRules\Sub", "Name", False))
        ' A missing value comes back as the "" default given to GetValue.
        Assert.Equal("", GetSettingString(Registry.LocalMachine, "Software\ZqRules\Sub", "Other", False))
        Assert.Equal("%HOME%/x", GetSettingString(Registry.LocalMachine, "Software\ZqRules\Sub", "Home", False))
        ' With True the options become None, so %HOME% is expanded; with False it comes back as
        ' written.
        Assert.Equal(Environment.GetEnvironmentVariable("HOME") & "/x", GetSettingString(Registry.LocalMachine, "Software\ZqRules\Sub", "Home", True))

        DeleteKey(Registry.LocalMachine, "Software\ZqRules\")
        Assert.False(IsKey(Registry.LocalMachine, "Software\ZqRules\Sub") Or IsKey(Registry.LocalMachine, "Software\ZqRules"))
    End Sub

End Class
