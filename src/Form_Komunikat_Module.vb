''' <summary>
''' Builds and shows the message dialog from string keys.
''' </summary>
Public Module Form_Komunikat_Module
    ''' <summary>Pokazuje okno z komunikatem o podanym tekście, tle, ikonie, przyciskach, ikonach oraz nazwie okna.
    ''' W tekście używać "|" jako pionowej kreski oddzielającej linijki zamiast "\r\n".</summary>
    ''' <param name="_Tlo">Typ obrazka jaki ma być tłem okna. Dostepne wartości : "Czerwone", "Zielone", "Szare", "". Jeżeli nic nie pasuje, to domyślnie ustawiane na : "Grad_niebieski_Jasny31".</param>
    ''' <param name="_Ikona">Ikona jaki ma być tłem okna. Dostepne wartości : "ICO_Informacja", "ICO_Uwaga", "ICO_Pytanie", "". Jeżeli nic nie pasuje, to domyślnie ustawiane na : nic.</param>
    ''' <param name="_Nazwa">Nazwa okna, jako pasek nagłówka.</param>
    ''' <param name="_Tekst">Tekst wyświetlany w oknie z komunikatem. W tekście używać "|" jako pionowej kreski oddzielającej linijki zamiast "\r\n".</param>
    ''' <param name="_Button_OK">Tekst na przycisku "OK".</param>
    ''' <param name="_Button_OK_ICO">Ikona na przycisku "OK". Dostepne wartości : "ICO_OK", "ICO_Zamknij", "ICO_Zapisz", "ICO_Cofnij", "ICO_Dodaj", "". Jeżeli nic nie pasuje, to domyślnie ustawiane na : nic.</param>
    ''' <param name="_Button_Cancel">Tekst na przycisku "Zamknij".</param>
    ''' <param name="_Button_Cancel_ICO">Ikona na przycisku "Zamknij". Dostepne wartości : "ICO_OK", "ICO_Zamknij", "ICO_Zapisz", "ICO_Cofnij", "ICO_Dodaj", "". Jeżeli nic nie pasuje, to domyślnie ustawiane na : nic.</param>
    Public Function Komunikat(ByVal _Tlo As String, ByVal _Ikona As String, ByVal _Nazwa As String, ByVal _Tekst As String, _
                            ByVal _Button_OK As String, ByVal _Button_OK_ICO As String, ByVal _Button_Cancel As String, ByVal _Button_Cancel_ICO As String, Optional ByVal _Czy_Koperta As Boolean = True) As DialogResult
        Dim Form As New Form_Komunikat
        Form.Button_WyslijPoczte.Visible = _Czy_Koperta
        Form.Text = _Nazwa
        ' Label1 must hold the text before ShowDialog, because Load sizes the window from it.
        ' Every "|" becomes a line break, so a literal pipe cannot be shown.
        Form.Label1.Text = Replace(_Tekst, "|", vbCrLf)

        ' Anything not listed, including "", gives the blue gradient background.
        Select Case _Tlo
            Case "Czerwone"
                Form.BackgroundImage = My.Resources.Czerwony
            Case "Zielone"
                Form.BackgroundImage = My.Resources.Zielony
            Case "Szare"
                Form.BackgroundImage = My.Resources.Szary
            Case Else
                Form.BackgroundImage = My.Resources.Grad_niebieski_Jasny31
        End Select

        Form.OK_Button.Text = _Button_OK
        Select Case _Button_OK_ICO
            Case "ICO_OK"
                Form.OK_Button.Image = My.Resources.OK
            Case "ICO_Zamknij"
                Form.OK_Button.Image = My.Resources.ZAMKNIJ
            Case "ICO_Zapisz"
                Form.OK_Button.Image = My.Resources.ZAPISZ_OK
            Case "ICO_Cofnij"
                Form.OK_Button.Image = My.Resources.Cofnij
            Case "ICO_Dodaj"
                Form.OK_Button.Image = My.Resources.PLUS
            Case Else
                Form.OK_Button.Image = Nothing
        End Select
        ' The button is shown when it has a caption or an icon key. Example: ("", "ICO_OK") shows
        ' an icon-only button, while ("", "X") shows an empty button with no image.
        Form.OK_Button.Visible = If(_Button_OK = "", False, True) Or If(_Button_OK_ICO = "", False, True)

        Form.Cancel_Button.Text = _Button_Cancel
        Select Case _Button_Cancel_ICO
            Case "ICO_OK"
                Form.Cancel_Button.Image = My.Resources.OK
            Case "ICO_Zamknij"
                Form.Cancel_Button.Image = My.Resources.ZAMKNIJ
            Case "ICO_Zapisz"
                Form.Cancel_Button.Image = My.Resources.ZAPISZ_OK
            Case "ICO_Cofnij"
                Form.Cancel_Button.Image = My.Resources.Cofnij
            Case "ICO_Dodaj"
                Form.Cancel_Button.Image = My.Resources.PLUS
            Case Else
                Form.Cancel_Button.Image = Nothing
        End Select
        ' Same rule as for the OK button. With both buttons hidden, the dialog can still be closed
        ' with the close box.
        Form.Cancel_Button.Visible = If(_Button_Cancel = "", False, True) Or If(_Button_Cancel_ICO = "", False, True)

        Select Case _Ikona
            Case "ICO_Informacja"
                Form.PictureBox1.Image = My.Resources.Informacja
            Case "ICO_Uwaga"
                Form.PictureBox1.Image = My.Resources.Uwaga
            Case "ICO_Pytanie"
                Form.PictureBox1.Image = My.Resources.Pytanie
            Case Else
                Form.PictureBox1.Image = Nothing
        End Select

        ' TopMost keeps the dialog above other windows.
        Form.TopMost = True

        ' Modal call. It returns OK only from the OK button, and Cancel from the Cancel button,
        ' the envelope or the close box.
        Komunikat = Form.ShowDialog
        Form.Dispose()
    End Function
End Module
