''' <summary>
''' Helper functions of the library.
''' </summary>
Public Module Module_JK_Funkcje
    Private Const JK_Kr_Klucz_Domyslny As String = "JK_Biblioteka_3_5"

    ''' <summary>Zwraca _Domyslna, gdy _Wartosc jest DBNull lub Nothing, w przeciwnym razie _Wartosc.</summary>
    Public Function JK_Null(ByVal _Wartosc As Object, ByVal _Domyslna As Object) As Object
        If _Wartosc Is Nothing OrElse IsDBNull(_Wartosc) Then Return _Domyslna
        Return _Wartosc
    End Function

    ''' <summary>Szyfruje (_Szyfruj = True, wynik w Base64) lub odszyfrowuje tekst. Ten sam tekst i klucz dają
    ''' zawsze ten sam szyfr, więc można go porównywać w SQL. Pusty klucz oznacza klucz domyślny biblioteki.</summary>
    Public Function JK_Kr(ByVal _Tekst As String, ByVal _Szyfruj As Boolean, ByVal _Klucz As String) As String
        Dim Klucz() As Byte = System.Text.Encoding.UTF8.GetBytes(If(_Klucz = "", JK_Kr_Klucz_Domyslny, _Klucz))
        Using Szyfr As Security.Cryptography.Aes = Security.Cryptography.Aes.Create()
            Szyfr.Key = Security.Cryptography.SHA256.Create().ComputeHash(Klucz)
            Szyfr.IV = Security.Cryptography.MD5.Create().ComputeHash(Klucz)
            If _Szyfruj Then
                Dim Dane() As Byte = System.Text.Encoding.UTF8.GetBytes(_Tekst)
                Return Convert.ToBase64String(Szyfr.CreateEncryptor().TransformFinalBlock(Dane, 0, Dane.Length))
            Else
                Dim Dane() As Byte = Convert.FromBase64String(_Tekst)
                Return System.Text.Encoding.UTF8.GetString(Szyfr.CreateDecryptor().TransformFinalBlock(Dane, 0, Dane.Length))
            End If
        End Using
    End Function
End Module
