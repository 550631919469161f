''' <summary>
''' Values kept in the registry under HKEY_CURRENT_USER\Software\JK_Biblioteka_3_5.
''' </summary>
Public Module JK_Rejestry
    Private Const Klucz As String = "Software\JK_Biblioteka_3_5"

    ''' <summary>Odczytuje wartość z rejestru; brak wartości daje "".</summary>
    Public Function Rejestr_Odczytaj(ByVal _Nazwa As String) As Object
        Using Rejestr As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Klucz)
            Return Rejestr.GetValue(_Nazwa, "")
        End Using
    End Function

    ''' <summary>Zapisuje wartość w rejestrze.</summary>
    Public Sub Rejestr_Zapisz(ByVal _Nazwa As String, ByVal _Wartosc As Object)
        Using Rejestr As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Klucz)
            Rejestr.SetValue(_Nazwa, _Wartosc)
        End Using
    End Sub
End Module
