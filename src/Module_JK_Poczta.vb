''' <summary>
''' Sends mail through System.Net.Mail. The server, port and sender come from the calling program's
''' .config (system.net/mailSettings/smtp).
''' </summary>
Public Module Module_JK_Poczta
    ''' <summary>Adres, na który wysyłane są komunikaty o błędach; ustawia go program wywołujący.</summary>
    Public JK_Poczta_Adres_Dla_Bledow As String = ""

    ''' <summary>Koniec linii w treści wysyłanej jako HTML.</summary>
    Public JK_Poczta_CrLF As String = "<br>"

    ''' <summary>Wysyła wiadomość na podany adres. Błąd wysyłki jest pokazywany komunikatem.</summary>
    Public Sub JK_Wyslij_Poczte(ByVal _Adres As String, ByVal _Temat As String, ByVal _Tresc As String, ByVal _Html As Boolean)
        Try
            Using Wiadomosc As New System.Net.Mail.MailMessage()
                Wiadomosc.To.Add(_Adres)
                Wiadomosc.Subject = _Temat
                Wiadomosc.Body = _Tresc
                Wiadomosc.IsBodyHtml = _Html
                Using Klient As New System.Net.Mail.SmtpClient()
                    Klient.Send(Wiadomosc)
                End Using
            End Using
        Catch ex As Exception
            Komunikat("Czerwone", "ICO_Uwaga", "Uwaga", "Nie udało się wysłać poczty !||" & ex.Message, "", "", "", "ICO_OK", False)
        End Try
    End Sub
End Module
