Imports Microsoft.Win32
''' <summary>
''' Every key is under HKEY_LOCAL_MACHINE\Software and opened writable, so the process needs write
''' access there; otherwise the error is swallowed or ReadValue returns "".
''' </summary>
Module RegSetup

    'Declaring Variables
    Private regKey As RegistryKey

    Sub CreateKey(ByVal value As String)
        'Sub create Registry Key
        Try
            regKey = Registry.LocalMachine.OpenSubKey("Software", True)
            regKey.CreateSubKey(value)
            regKey.Close()
        Catch ex As Exception
        End Try
    End Sub
    Sub DeleteKey(ByVal value As String)
        'Sub to delete my registry Key
        Try
            regKey = Registry.LocalMachine.OpenSubKey("Software", True)
            ' True makes a missing key throw, and that exception is swallowed as well.
            regKey.DeleteSubKey(value, True)
            regKey.Close()
        Catch ex As Exception
        End Try
    End Sub
    Function ReadValue(ByVal KeyName As String) As String
        'Function to read a value, Keyname is the name of the key to read
        Try
            regKey = Registry.LocalMachine.OpenSubKey("Software\BRARENIA", True)
            ' A value that does not exist returns "".
            Return regKey.GetValue(KeyName, "")
        Catch ex As Exception
            Return ""
        End Try

    End Function
    Sub WriteValue(ByVal KeyName As String, ByVal Value As String)
        'Sub to create new value in my key
        Try
            regKey = Registry.LocalMachine.OpenSubKey("Software\BRARENIA", True)
            regKey.SetValue(KeyName, Value)
        Catch ex As Exception
        End Try
    End Sub

End Module
