''' <summary>
''' Public variables shared with the calling program.
''' </summary>
Public Module Module_JK_Zmienne
    ''' <summary>Ikona programu wywołującego, pokazywana w oknach biblioteki.</summary>
    Public JK_Ikona_Programu As Icon

    ''' <summary>Nazwa aplikacji, dla której operator się loguje (kolumna Aplikacja w JK_Operatorzy).</summary>
    Public Logowanie_Aplikacja As String = ""

    ''' <summary>Parametry zalogowanego operatora, wypełniane przez Form_Logowanie.</summary>
    Public Logowanie_Param_1, Logowanie_Param_2, Logowanie_Param_3, Logowanie_Param_4, Logowanie_Param_5,
           Logowanie_Param_6, Logowanie_Param_7, Logowanie_Param_8, Logowanie_Param_9 As Boolean
    Public Logowanie_ParamT_1, Logowanie_ParamT_2, Logowanie_ParamT_3, Logowanie_ParamT_4, Logowanie_ParamT_5,
           Logowanie_ParamT_6, Logowanie_ParamT_7, Logowanie_ParamT_8, Logowanie_ParamT_9 As String
End Module
