''' <summary>
''' The library's example: a calling program that signs its operator in and shows his parameters.
''' </summary>
Module Program
    Sub Main()
        ' pom_polaczenie is the ODBC connection string that Tabela_Select and
        ' Tabela_CDN_JK_Operatorzy open, so it must be set before any window reaches the database;
        ' AppSettings gives Nothing when the key is absent.
        pom_polaczenie = Configuration.ConfigurationManager.AppSettings("Polaczenie_ODBC")
        ' pom_shema is prefixed to the table name in Tabela_CDN_JK_Operatorzy, so here the table
        ' is CDN.JK_Operatorzy.
        pom_shema = "CDN"
        Logowanie_Aplikacja = "Przyklad"
        JK_Poczta_Adres_Dla_Bledow = Configuration.ConfigurationManager.AppSettings("Adres_Dla_Bledow")
        JK_Ikona_Programu = SystemIcons.Application

        Dim Logowanie As New Form_Logowanie
        If Logowanie.ShowDialog() = DialogResult.OK Then
            ' Each "|" in the text becomes a line break, as KomunikatTesty checks, so "||" leaves
            ' an empty line under the operator's name.
            Komunikat("Zielone", "ICO_Informacja", "Zalogowano", "Operator : " & Logowanie.TextBox_Operator.Text.Trim & "||" &
                      "Param_1..9 : " & String.Join(", ", Logowanie_Param_1, Logowanie_Param_2, Logowanie_Param_3, Logowanie_Param_4,
                                                      Logowanie_Param_5, Logowanie_Param_6, Logowanie_Param_7, Logowanie_Param_8, Logowanie_Param_9) & "|" &
                      "ParamT_1..9 : " & String.Join(", ", Logowanie_ParamT_1, Logowanie_ParamT_2, Logowanie_ParamT_3, Logowanie_ParamT_4,
                                                       Logowanie_ParamT_5, Logowanie_ParamT_6, Logowanie_ParamT_7, Logowanie_ParamT_8, Logowanie_ParamT_9),
                      "OK", "ICO_OK", "", "")
        End If
    End Sub
End Module
