' Reads and writes string settings under a fixed subkey of HKEY_LOCAL_MACHINE, one value per
' RegKey member, named after that member. Both accessors open the subkey on every call and swallow
' every error through On Error Resume Next, so a failed write gives no sign to the caller.
Imports Microsoft.Win32

Module Reg

    Private Const RegPfad = "Software\Quatero\QuateroRALDEREL"

    Function GetRootKey(ByVal Key As RegKey, Optional ByVal DefaultValue As String = "") As String

        On Error Resume Next

        Dim regObj As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine

        ' CreateSubKey opens the key, creating it first if it is missing, so even a read leaves
        ' the subkey in place.
        regObj = regObj.CreateSubKey(RegPfad)
        ' Values are stored under the enum member name, such as "RALDEREL_Data". Renaming a member
        ' orphans the value stored under the old name.
        GetRootKey = regObj.GetValue(Key.ToString, DefaultValue)

        regObj = Nothing

    End Function

    Sub SetRootKey(ByVal Key As RegKey, ByVal Value As String)

        On Error Resume Next

        Dim regObj As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine

        regObj = regObj.CreateSubKey(RegPfad)
        regObj.SetValue(Key.ToString, Value)

        regObj = Nothing

    End Sub

    ''' <summary>
    ''' Only member names reach the registry; the shown accessors never use the numeric values.
    ''' </summary>
    Enum RegKey

        Top = 0
        Left = 1
        Width = 2
        Height = 3
        Splitter = 4
        Col1 = 5
        Col2 = 6
        Col3 = 7
        Col4 = 8
        Col5 = 9
        RALDEREL_Data = 10
        RALDEREL_Secure = 11
        WindowState = 12
        Softwarefreischaltung = 13
        DatumErsteBenutzung = 14
        UseSQLServer = 15

    End Enum

End Module
