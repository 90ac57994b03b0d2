Imports Microsoft.Win32

Module autoStart
    ''' <summary>
    ''' Windows starts each per-user Run value at logon; every failure, missing key included, is
    ''' silently ignored.
    ''' </summary>
    Public Sub LoadByRegistry()
        Try
            Dim lKey As RegistryKey
            lKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            lKey.SetValue("e-Task", Application.ExecutablePath())
            lKey.Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub donotLoadByRegistry()
        Try
            Dim lKey As RegistryKey
            lKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            ' Name must match the one written by LoadByRegistry. A missing value is no error, so
            ' the key is closed either way.
            lKey.DeleteValue("e-Task", False)
            lKey.Close()
        Catch ex As Exception

        End Try
    End Sub
End Module
