' The suite's registry manager: writes the module's values under a root key, a permanent key and
' a subkey (Microsoft.Win32.Registry; Mono keeps it in its own registry store).
Namespace Global.CRRegMgr80

    Public Enum crEnumTipoHKEY
        HKEY_CLASSES_ROOT = 0
        HKEY_CURRENT_USER = 1
        HKEY_LOCAL_MACHINE = 2
        HKEY_USERS = 3
    End Enum

    Public Class CRRegistro

        Public CR_HKEY As crEnumTipoHKEY = crEnumTipoHKEY.HKEY_LOCAL_MACHINE
        Public CR_PermanentKey As String = "SOFTWARE"
        Public CR_SubKey As String = ""

        Private Function fRaiz() As Microsoft.Win32.RegistryKey
            Select Case CR_HKEY
                Case crEnumTipoHKEY.HKEY_CLASSES_ROOT : Return Microsoft.Win32.Registry.ClassesRoot
                Case crEnumTipoHKEY.HKEY_CURRENT_USER : Return Microsoft.Win32.Registry.CurrentUser
                Case crEnumTipoHKEY.HKEY_USERS : Return Microsoft.Win32.Registry.Users
                Case Else : Return Microsoft.Win32.Registry.LocalMachine
            End Select
        End Function

        ''' <summary>Writes pValor as pChave under ...\CR_SubKey\pSecao. 0 = written, 1 = failed.</summary>
        Public Function CR_GravaValor(ByVal pSecao As String, ByVal pChave As String, ByVal pValor As String) As Short
            Try
                Using k As Microsoft.Win32.RegistryKey = fRaiz().CreateSubKey(CR_PermanentKey & "\" & CR_SubKey & "\" & pSecao)
                    k.SetValue(pChave, pValor)
                End Using
                Return 0
            Catch ex As Exception
                Return 1
            End Try
        End Function

    End Class

End Namespace
