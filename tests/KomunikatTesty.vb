''' <summary>
''' Checks Komunikat through the Form_Komunikat windows it shows. Each test queues one action per
''' expected window with Obsluz_Komunikaty before calling Komunikat, because the modal call returns
''' only after that action closes the window. The tests cover text and line breaks, button captions
''' and visibility, background colour, icon, window size and hover style.
''' </summary>
Public Class KomunikatTesty
    <Fact>
    Public Sub Komunikat_Pokazuje_Tresc_I_Zwraca_OK_Lub_Cancel()
        Dim Tekst As String = "", Przyciski As String = "", Tlo As Integer, Ikona, W_Oknie As Boolean
        ' Two actions are queued: the first window is answered with OK and the second with Cancel,
        ' which is why the same call returns OK and then Cancel.
        Obsluz_Komunikaty(Sub(f)
                              Tekst = f.TextBox1.Text
                              Przyciski = f.OK_Button.Text & f.OK_Button.Visible & f.Cancel_Button.Text & f.Cancel_Button.Visible
                              Tlo = Kolor_Tla(f)
                              Ikona = f.PictureBox1.Image IsNot Nothing
                              ' Each button's screen rectangle is mapped into the form's client
                              ' coordinates, so this is true only if neither button is cut off by
                              ' the window edge.
                              W_Oknie = {f.OK_Button, f.Cancel_Button}.All(Function(b) f.ClientRectangle.Contains(f.RectangleToClient(b.RectangleToScreen(b.ClientRectangle))))
                              f.OK_Button.PerformClick()
                          End Sub,
                          Sub(f) f.Cancel_Button.PerformClick())

        Assert.Equal(DialogResult.OK, Komunikat("Czerwone", "ICO_Uwaga", "Uwaga", "Pierwsza linia|Druga linia", "Tak", "ICO_OK", "Nie", "ICO_Zamknij"))
        Assert.Equal(DialogResult.Cancel, Komunikat("Czerwone", "ICO_Uwaga", "Uwaga", "Pierwsza linia|Druga linia", "Tak", "ICO_OK", "Nie", "ICO_Zamknij"))
        ' The "|" separators are expected to come back as vbCrLf in TextBox1.
        Assert.Equal("Pierwsza linia" & vbCrLf & "Druga linia", Tekst)
        Assert.Equal("TakTrueNieTrue", Przyciski)
        ' Kolor_Tla reads pixel (0,0) of BackgroundImage, so "Czerwone" must paint the background
        ' Color.Red.
        Assert.Equal(Color.Red.ToArgb(), Tlo)
        Assert.True(Ikona)
        Assert.True(W_Oknie)
    End Sub

    <Fact>
    Public Sub Przycisk_Jest_Widoczny_Gdy_Ma_Napis_Lub_Ikone()
        Dim Widoczne As New List(Of String)
        Dim Zapisz As Action(Of Form_Komunikat) = Sub(f)
                                                      Widoczne.Add(f.OK_Button.Visible & "," & f.Cancel_Button.Visible)
                                                      f.Close()
                                                  End Sub
        Obsluz_Komunikaty(Zapisz, Zapisz)

        ' Only OK has an icon and neither has a caption, so OK shows and Cancel hides; f.Close
        ' gives Cancel.
        Assert.Equal(DialogResult.Cancel, Komunikat("", "", "Test", "Tekst", "", "ICO_OK", "", "", False))
        Komunikat("", "", "Test", "Tekst", "", "", "Nie", "")
        Assert.Equal({"True,False", "False,True"}, Widoczne)
    End Sub

    <Fact>
    Public Sub Load_Ustala_Rozmiar_Okna_I_Podswietlenie_Przyciskow()
        Dim Rozmiary As New List(Of Size), Etykiety As New List(Of Size), Wyglad As FlatStyle
        Dim Zapisz As Action(Of Form_Komunikat) = Sub(f)
                                                      Rozmiary.Add(f.Size)
                                                      Etykiety.Add(f.Label1.Size)
                                                      Wywolaj(f.OK_Button, "OnMouseEnter", EventArgs.Empty)
                                                      Wyglad = f.OK_Button.FlatStyle
                                                      f.Close()
                                                  End Sub
        Obsluz_Komunikaty(Zapisz, Zapisz)

        Komunikat("", "", "Test", "Krótki", "OK", "", "", "")
        ' A 120-character first line plus eleven more lines makes the window grow past 400×200, to
        ' the label size plus 100 wide and 110 high.
        Komunikat("", "", "Test", New String("W"c, 120) & "|2|3|4|5|6|7|8|9|10|11|12", "OK", "", "", "")
        Assert.Equal(New Size(400, 200), Rozmiary(0))
        Assert.Equal(New Size(Etykiety(1).Width + 100, Etykiety(1).Height + 110), Rozmiary(1))
        ' FlatStyle.Flat is what JK_MouseEnter sets.
        Assert.Equal(FlatStyle.Flat, Wyglad)
    End Sub
End Class
