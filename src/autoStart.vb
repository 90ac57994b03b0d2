Imports Microsoft.Win32

Module autoStart
    Private cPGM As String
    ''' <summary>
    ''' Windows starts each per-user Run value at logon; every failure, missing key included, is
    ''' silently ignored.
    ''' </summary>
    Public Sub LoadByRegistry()
        Try
            cPGM = Application.ExecutablePath()
            Dim lKey As RegistryKey
            Dim lcurrentuser As RegistryKey
            lcurrentuser = Registry.CurrentUser
            lKey = lcurrentuser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            lKey.SetValue("e-Task", cPGM)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub donotLoadByRegistry()
        Try
            Dim lKey As RegistryKey
            Dim lcurrentuser As RegistryKey
            lcurrentuser = Registry.CurrentUser
            lKey = lcurrentuser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            ' Name must match the one written by LoadByRegistry.
            lKey.DeleteValue("e-Task")
        Catch ex As Exception

        End Try
    End Sub
End Module
