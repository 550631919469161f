''' <summary>
''' Tests the envelope button of Form_Komunikat against a small SMTP server on the loopback address.
''' The server starts before Komunikat is called, answers each command, and returns the whole
''' session as text once the client quits. The first test splits that text into headers and body and
''' checks the recipient, the subject and the HTML body. The second test checks that an empty error
''' address ends in a failure message.
''' </summary>
Public Class PocztaTesty
    ''' <summary>Takes one SMTP session on localhost:2526, the server in App.config, and returns what
    ''' the client sent.</summary>
    Private Function Serwer_SMTP() As Threading.Tasks.Task(Of String)
        ' The port has to match the SMTP server the test App.config names. Start runs before the
        ' task is returned, so the client's connection is already queued.
        Dim Nasluch As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 2526)
        Nasluch.Start()
        Return Threading.Tasks.Task.Run(Function()
                                            Using Klient = Nasluch.AcceptTcpClient(), Czytnik As New IO.StreamReader(Klient.GetStream()), Pisarz As New IO.StreamWriter(Klient.GetStream())
                                                Dim Zapis As New Text.StringBuilder, Linia As String = "", Dane As Boolean = False
                                                ' The client waits for this 220 greeting before
                                                ' sending its first command.
                                                Pisarz.Write("220 localhost" & vbCrLf) : Pisarz.Flush()
                                                ' The loop ends on QUIT or when ReadLine returns
                                                ' Nothing because the client closed the stream. Each
                                                ' line, the last one included, goes into the
                                                ' transcript.
                                                Do Until Linia Is Nothing OrElse Linia.StartsWith("QUIT")
                                                    Linia = Czytnik.ReadLine()
                                                    Zapis.AppendLine(Linia)
                                                    ' Inside DATA only the line holding a single "."
                                                    ' gets a reply: 250 ends the message.
                                                    If Dane Then
                                                        If Linia = "." Then Dane = False : Pisarz.Write("250 OK" & vbCrLf)
                                                    ElseIf Linia = "DATA" Then
                                                        ' 354 tells the client to send the message itself.
                                                        Dane = True : Pisarz.Write("354 OK" & vbCrLf)
                                                    Else
                                                        ' Every other command, such as EHLO, MAIL FROM or
                                                        ' RCPT TO, is simply accepted.
                                                        Pisarz.Write("250 OK" & vbCrLf)
                                                    End If
                                                    Pisarz.Flush()
                                                Loop
                                                ' Stopping the listener frees the port for the next
                                                ' test.
                                                Nasluch.Stop()
                                                Return Zapis.ToString()
                                            End Using
                                        End Function)
    End Function

    <Fact>
    Public Sub Koperta_Wysyla_Tresc_Komunikatu_Na_Adres_Dla_Bledow()
        Dim Serwer = Serwer_SMTP()
        JK_Poczta_Adres_Dla_Bledow = "bledy@localhost"
        Obsluz_Komunikaty(Sub(f) f.Button_WyslijPoczte.PerformClick())

        ' After the mail is sent, the window is expected to close with Cancel.
        Assert.Equal(DialogResult.Cancel, Komunikat("", "", "Test", "Linia 1|Linia 2", "OK", "", "", ""))
        Assert.True(Serwer.Wait(10000))
        ' Splits the session at the blank line that ends the headers and at the lone "." line.
        ' Czesci(0) then holds the commands and headers, and Czesci(1) the Base64 body.
        Dim Czesci() As String = Serwer.Result.Split({vbLf & vbLf, vbLf & "." & vbLf}, StringSplitOptions.None)
        ' The subject names the entry assembly; when there is none, the library's own assembly
        ' name is expected.
        Dim Program As String = If(Reflection.Assembly.GetEntryAssembly(), GetType(Form_Komunikat).Assembly).GetName().Name
        Assert.Contains("RCPT TO:<bledy@localhost>", Czesci(0))
        Assert.Contains("Subject: Komunikat z aplikacji : " & Program & vbLf, Czesci(0))
        ' "|" in the text is expected as "<br>", the value of JK_Poczta_CrLF, in the UTF-8 body.
        Assert.Equal("Treść komunikatu : <br><br>Linia 1<br>Linia 2<br><br>Dodatkowy opis użytkownika : ",
                     Text.Encoding.UTF8.GetString(Convert.FromBase64String(Czesci(1))))
    End Sub

    <Fact>
    Public Sub Pusty_Adres_Daje_Komunikat_Bez_Koperty()
        Dim Tekst As String = "", Koperta As Boolean = True
        ' Adding an empty address to MailMessage.To throws, so JK_Wyslij_Poczte catches it and
        ' shows the red failure window that the second action reads.
        JK_Poczta_Adres_Dla_Bledow = ""
        Obsluz_Komunikaty(Sub(f) f.Button_WyslijPoczte.PerformClick(),
                          Sub(f)
                              Tekst = f.Label1.Text
                              Koperta = f.Button_WyslijPoczte.Visible
                              f.Close()
                          End Sub)

        Assert.Equal(DialogResult.Cancel, Komunikat("", "", "Test", "Linia 1", "OK", "", "", ""))
        Assert.StartsWith("Nie udało się wysłać poczty !", Tekst)
        Assert.False(Koperta)
    End Sub
End Class
