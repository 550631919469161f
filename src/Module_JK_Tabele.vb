''' <summary>
''' Database tables read and created through ODBC.
''' </summary>
Public Module Module_JK_Tabele
    ''' <summary>Schemat (baza danych), w którym leżą tabele biblioteki.</summary>
    Public pom_shema As String = "CDN"

    ''' <summary>Łańcuch połączenia ODBC; ustawia go program wywołujący.</summary>
    Public pom_polaczenie As String = ""

    ''' <summary>Zwraca wynik SELECT [DISTINCT] _Pola FROM _Tabela [WHERE _Warunek] [ORDER BY _Sortowanie].
    ''' Błąd bazy jest pokazywany komunikatem i zwracana jest pusta tabela.</summary>
    Public Function Tabela_Select(ByVal _Pola As String, ByVal _Tabela As String, ByVal _Warunek As String, ByVal _Sortowanie As String, ByVal _Distinct As Boolean) As DataTable
        Dim SQL As String = "SELECT " & If(_Distinct, "DISTINCT ", "") & _Pola & " FROM " & _Tabela &
                            If(_Warunek = "", "", " WHERE " & _Warunek) & If(_Sortowanie = "", "", " ORDER BY " & _Sortowanie)
        Dim Tabela As New DataTable
        Try
            Using Adapter As New System.Data.Odbc.OdbcDataAdapter(SQL, pom_polaczenie)
                Adapter.Fill(Tabela)
            End Using
        Catch ex As Exception
            Blad_Bazy(ex)
            Tabela = New DataTable
        End Try
        Return Tabela
    End Function

    ''' <summary>Zakłada tabelę operatorów pom_shema.JK_Operatorzy, jeżeli jej nie ma.</summary>
    Public Sub Tabela_CDN_JK_Operatorzy()
        Dim SQL As String = "CREATE TABLE IF NOT EXISTS " & pom_shema & ".JK_Operatorzy (Aplikacja VARCHAR(50), Operator VARCHAR(50), Haslo VARCHAR(255)"
        For i As Integer = 1 To 9
            SQL &= ", Param_" & i & " BIT"
        Next
        For i As Integer = 1 To 9
            SQL &= ", ParamT_" & i & " VARCHAR(255)"
        Next
        Try
            Using Polaczenie As New System.Data.Odbc.OdbcConnection(pom_polaczenie)
                Polaczenie.Open()
                Using Polecenie As New System.Data.Odbc.OdbcCommand(SQL & ")", Polaczenie)
                    Polecenie.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            Blad_Bazy(ex)
        End Try
    End Sub

    Private Sub Blad_Bazy(ByVal ex As Exception)
        Komunikat("Czerwone", "ICO_Uwaga", "Błąd bazy danych", ex.Message, "", "", "", "ICO_OK", True)
    End Sub
End Module
