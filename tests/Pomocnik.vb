''' <summary>
''' Drives the library's modal windows from the test's own message loop, and reaches the test database.
''' </summary>
Friend Module Pomocnik
    Public Const Polaczenie As String = "Driver={MariaDB Unicode};Server=localhost;Database=CDN;Uid=jk;Pwd=jk;"

    ''' <summary>Each action gets, in turn, the next Form_Komunikat that is shown; it runs from that
    ''' window's message loop.</summary>
    Public Sub Obsluz_Komunikaty(ByVal ParamArray _Akcje() As Action(Of Form_Komunikat))
        Dim Widziane As New List(Of Form_Komunikat)
        Dim Zegar As New Timer With {.Interval = 50}
        AddHandler Zegar.Tick, Sub()
                                   Dim Nowy = Application.OpenForms.OfType(Of Form_Komunikat).FirstOrDefault(Function(f) f.Visible AndAlso Not Widziane.Contains(f))
                                   If Nowy Is Nothing Then Return
                                   Widziane.Add(Nowy)
                                   If Widziane.Count = _Akcje.Length Then Zegar.Stop()
                                   Nowy.BeginInvoke(_Akcje(Widziane.Count - 1), Nowy)
                               End Sub
        Zegar.Start()
    End Sub

    ''' <summary>Shows _Okno modally, runs _Akcja once it is shown, and returns its DialogResult.</summary>
    Public Function Pokaz(ByVal _Okno As Form, ByVal _Akcja As Action) As DialogResult
        AddHandler _Okno.Shown, Sub() _Akcja()
        Return _Okno.ShowDialog()
    End Function

    ''' <summary>Raises a control's event as the user would, through its protected On... method.</summary>
    Public Sub Wywolaj(ByVal _Kontrolka As Control, ByVal _Metoda As String, ByVal _Argumenty As EventArgs)
        GetType(Control).GetMethod(_Metoda, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(_Kontrolka, {_Argumenty})
    End Sub

    ''' <summary>Runs SQL on the test database with its values as parameters.</summary>
    Public Sub Wykonaj(ByVal _SQL As String, ByVal ParamArray _Wartosci() As Object)
        Using Baza As New Odbc.OdbcConnection(Polaczenie), Polecenie As New Odbc.OdbcCommand(_SQL, Baza)
            For Each Wartosc In _Wartosci
                Polecenie.Parameters.AddWithValue("p" & Polecenie.Parameters.Count, Wartosc)
            Next
            Baza.Open()
            Polecenie.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Kolor_Tla(ByVal _Okno As Form) As Integer
        Return CType(_Okno.BackgroundImage, Bitmap).GetPixel(0, 0).ToArgb()
    End Function
End Module
