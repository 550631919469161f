''' <summary>
''' Runs Form_Logowanie and the table helpers against the MariaDB test database. The constructor
''' points the library at Polaczenie and application "Testy", clears Logowanie_Param_1 and writes an
''' empty interface language, so every test starts from the same globals and registry value. Each
''' login test first stores operator JAN through Wykonaj, then drives the modal window with Pokaz
''' and checks the Logowanie_Param globals it fills.
''' </summary>
Public Class LogowanieTesty
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this reset runs before every one of them.
    ''' </summary>
    Public Sub New()
        pom_polaczenie = Polaczenie
        Logowanie_Aplikacja = "Testy"
        ' A later True for Logowanie_Param_1 can then only come from a successful login.
        Logowanie_Param_1 = False
        ' Clears the language that Jezyk_Interfejsu_Tlumaczy_Etykiety leaves behind, so other
        ' tests see the default Polish labels.
        JK_Rejestry.Rejestr_Zapisz("Jezyk_Interfejsu", "")
    End Sub

    ''' <summary>Stores the only operator of Logowanie_Aplikacja: JAN, password "tajne", Param_1 set and
    ''' ParamT_1 "abc"; the other columns stay NULL.</summary>
    Private Sub Dodaj_Operatora()
        ' Deleting first keeps exactly one row for the application; the "?" markers bind by
        ' position to the values that follow.
        Wykonaj("DELETE FROM CDN.JK_Operatorzy WHERE Aplikacja = ?", Logowanie_Aplikacja)
        ' The password is stored as the output of JK_Kr with the default key. That output is the
        ' same on every run, so a login can compare the ciphers.
        Wykonaj("INSERT INTO CDN.JK_Operatorzy (Aplikacja, Operator, Haslo, Param_1, ParamT_1) VALUES (?, ?, ?, ?, ?)",
                Logowanie_Aplikacja, "JAN", JK_Kr("tajne", True, ""), True, "abc")
    End Sub

    <Fact>
    Public Sub Operator_Loguje_Sie_I_Jest_Zapamietany()
        ' The insert in Dodaj_Operatora succeeds only if building the form recreated the dropped
        ' table, so the order drop, construct, insert tests that.
        Wykonaj("DROP TABLE IF EXISTS CDN.JK_Operatorzy")
        Dim Okno As New Form_Logowanie
        Dodaj_Operatora()

        Assert.Equal(DialogResult.OK, Pokaz(Okno, Sub()
                                                      ' Lower-case "jan" against the stored "JAN" expects
                                                      ' the operator name to be matched without regard to
                                                      ' case.
                                                      Okno.TextBox_Operator.Text = "jan"
                                                      Okno.TextBox_Haslo.Text = "tajne"
                                                      Okno.Button_OK.PerformClick()
                                                  End Sub))
        Assert.True(Logowanie_Param_1)
        ' Param_2 and ParamT_2 are NULL in the row and are expected to arrive as False and "".
        Assert.False(Logowanie_Param_2)
        Assert.Equal("abc", Logowanie_ParamT_1)
        Assert.Equal("", Logowanie_ParamT_2)

        ' A new form is expected to prefill the last operator as stored, "JAN", although "jan" was
        ' typed.
        Dim Nowe As New Form_Logowanie, Operator_ As String = ""
        Assert.Equal(DialogResult.Cancel, Pokaz(Nowe, Sub()
                                                          Operator_ = Nowe.TextBox_Operator.Text
                                                          Nowe.Button_Zamknij.PerformClick()
                                                      End Sub))
        Assert.Equal("JAN", Operator_)
    End Sub

    <Fact>
    Public Sub Zle_Haslo_Daje_Czerwony_Komunikat_A_Enter_Loguje()
        Dim Okno As New Form_Logowanie, Otwarte As Boolean, Tekst As String = "", Tlo As Integer
        Dodaj_Operatora()
        ' The error window is answered with Cancel, and the login window must stay open for the
        ' second attempt.
        Obsluz_Komunikaty(Sub(f)
                              Tekst = f.Label1.Text
                              Tlo = Kolor_Tla(f)
                              f.Cancel_Button.PerformClick()
                          End Sub)

        Assert.Equal(DialogResult.OK, Pokaz(Okno, Sub()
                                                      Okno.TextBox_Operator.Text = "JAN"
                                                      Okno.TextBox_Haslo.Text = "zle"
                                                      Okno.Button_OK.PerformClick()
                                                      ' True only if the failed attempt neither closed the
                                                      ' form nor set its DialogResult.
                                                      Otwarte = Okno.Visible AndAlso Okno.DialogResult = DialogResult.None
                                                      Okno.TextBox_Haslo.Text = "tajne"
                                                      ' ChrW(Keys.Enter) is a carriage return; pressing it
                                                      ' in the password box is expected to submit like
                                                      ' Button_OK.
                                                      Wywolaj(Okno.TextBox_Haslo, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
                                                  End Sub))
        Assert.True(Otwarte)
        Assert.StartsWith("Błędne hasło lub operator !", Tekst)
        Assert.Equal(Color.Red.ToArgb(), Tlo)
        ' Param_1 can only be True here if the Enter attempt logged in.
        Assert.True(Logowanie_Param_1)
    End Sub

    <Fact>
    Public Sub Jezyk_Interfejsu_Tlumaczy_Etykiety()
        Dim Etykiety As New List(Of String)
        ' "XX" is not a known language and is expected to fall back to the Polish labels, trailing
        ' spaces included.
        For Each Jezyk In {"DE", "US", "RU", "XX"}
            JK_Rejestry.Rejestr_Zapisz("Jezyk_Interfejsu", Jezyk)
            Dim Okno As New Form_Logowanie
            Pokaz(Okno, Sub()
                            Etykiety.Add(Okno.Label_Group.Text & "|" & Okno.Label_Operator.Text & "|" & Okno.Label_Haslo.Text)
                            Okno.Button_Zamknij.PerformClick()
                        End Sub)
        Next
        Assert.Equal({"Login|Betreiber :|Kennwort :", "Login|Operator :|Password :", "Войти|Oператор :|пароль :", "Logowanie|Operator : |Hasło : "}, Etykiety)
    End Sub

    <Fact>
    Public Sub Blad_Bazy_Daje_Komunikat_I_Pusta_Tabele()
        Dim Nazwa As String = ""
        Obsluz_Komunikaty(Sub(f)
                              Nazwa = f.Text
                              f.Close()
                          End Sub)

        ' The missing table makes Adapter.Fill throw; Tabela_Select shows Blad_Bazy's window and
        ' returns a new DataTable with 0 rows.
        Assert.Equal(0, Tabela_Select("*", "CDN.Nie_Ma_Takiej_Tabeli", "", "", False).Rows.Count)
        Assert.Equal("Błąd bazy danych", Nazwa)
    End Sub

    <Fact>
    Public Sub JK_Kr_Szyfruje_Tak_Samo_I_Odszyfrowuje()
        ' Both the key and the IV are hashes of the key bytes, so the same text and key always
        ' give the same cipher, and a different key gives a different one.
        Dim Szyfr As String = JK_Kr("tajne", True, "")
        Assert.Equal(Szyfr, JK_Kr("tajne", True, ""))
        Assert.NotEqual("tajne", Szyfr)
        Assert.NotEqual(Szyfr, JK_Kr("tajne", True, "inny klucz"))
        Assert.Equal("tajne", JK_Kr(Szyfr, False, ""))
    End Sub
End Class
