''' <summary>
''' Login dialog that checks an operator name and password against the operators table for the
''' current application. On load it fills the operator field from the value remembered in settings
''' and translates the labels. On OK, or Enter in the password box, it runs one filtered query. On a
''' match it saves the operator name, copies the row's Param and ParamT columns into shared login
''' variables and returns DialogResult.OK. On no match it shows a warning and stays open.
''' </summary>
Public Class Form_Logowanie
    Private Sub Form_Logowanie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler Button_OK.MouseEnter, AddressOf JK_Funkcje_Graficzne.JK_MouseEnter
        AddHandler Button_OK.MouseLeave, AddressOf JK_Funkcje_Graficzne.JK_MouseLeave
        AddHandler Button_Zamknij.MouseEnter, AddressOf JK_Funkcje_Graficzne.JK_MouseEnter
        AddHandler Button_Zamknij.MouseLeave, AddressOf JK_Funkcje_Graficzne.JK_MouseLeave

        Me.TextBox_Haslo.Text = ""
        Me.TextBox_Operator.Text = JK_Rejestry.Rejestr_Odczytaj("Operator").ToString.Trim.ToUpper

        ' An empty value and "PL" both keep the labels set in the designer. Any other unlisted
        ' code falls through and keeps them as well.
        Select Case JK_Rejestry.Rejestr_Odczytaj("Jezyk_Interfejsu").ToString.Trim
            Case "", "PL"
            Case "DE"
                Label_Group.Text = "Login"
                Label_Operator.Text = "Betreiber :"
                Label_Haslo.Text = "Kennwort :"
            Case "US"
                Label_Group.Text = "Login"
                Label_Operator.Text = "Operator :"
                Label_Haslo.Text = "Password :"
            Case "RU"
                Label_Group.Text = "Войти"
                Label_Operator.Text = "Oператор :"
                Label_Haslo.Text = "пароль :"
        End Select

        ' The operator name is usually prefilled, so the cursor starts in the password box.
        Me.TextBox_Haslo.Focus()
    End Sub

    Private Sub Button_Zamknij_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zamknij.Click
        Me.Close()
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Dim Tabela_Operatorzy As String = pom_shema & ".JK_Operatorzy"
        ' Single quotes are doubled, so an operator typed as o'brien is sent as O''BRIEN. Both
        ' sides are uppercased, which makes the name match case-insensitive. The trimmed password
        ' goes through JK_Kr before the comparison.
        Dim Dane1 As DataTable = Tabela_Select("*", Tabela_Operatorzy, "Aplikacja ='" & _
                                               Logowanie_Aplikacja & "' and { fn UCASE(Operator) } ='" & _
                                               TextBox_Operator.Text.Trim.ToUpper.Replace("'", "''") & "' and Haslo='" & _
                                               JK_Kr(TextBox_Haslo.Text.Trim, True, "").Replace("'", "''") & "'", "", False)

        ' If several rows match, only the first one supplies the parameters.
        If Dane1.Rows.Count > 0 Then
            JK_Rejestry.Rejestr_Zapisz("Operator", TextBox_Operator.Text.Trim)

            Dim r As DataRow
            r = Dane1.Rows(0)

            ' Null columns fall back to False for the Param flags and to an empty string for the
            ' ParamT texts.
            Logowanie_Param_1 = CBool(JK_Null(r.Item("Param_1"), False))
            Logowanie_Param_2 = CBool(JK_Null(r.Item("Param_2"), False))
            Logowanie_Param_3 = CBool(JK_Null(r.Item("Param_3"), False))
            Logowanie_Param_4 = CBool(JK_Null(r.Item("Param_4"), False))
            Logowanie_Param_5 = CBool(JK_Null(r.Item("Param_5"), False))
            Logowanie_Param_6 = CBool(JK_Null(r.Item("Param_6"), False))
            Logowanie_Param_7 = CBool(JK_Null(r.Item("Param_7"), False))
            Logowanie_Param_8 = CBool(JK_Null(r.Item("Param_8"), False))
            Logowanie_Param_9 = CBool(JK_Null(r.Item("Param_9"), False))
            Logowanie_ParamT_1 = CStr(JK_Null(r.Item("ParamT_1"), ""))
            Logowanie_ParamT_2 = CStr(JK_Null(r.Item("ParamT_2"), ""))
            Logowanie_ParamT_3 = CStr(JK_Null(r.Item("ParamT_3"), ""))
            Logowanie_ParamT_4 = CStr(JK_Null(r.Item("ParamT_4"), ""))
            Logowanie_ParamT_5 = CStr(JK_Null(r.Item("ParamT_5"), ""))
            Logowanie_ParamT_6 = CStr(JK_Null(r.Item("ParamT_6"), ""))
            Logowanie_ParamT_7 = CStr(JK_Null(r.Item("ParamT_7"), ""))
            Logowanie_ParamT_8 = CStr(JK_Null(r.Item("ParamT_8"), ""))
            Logowanie_ParamT_9 = CStr(JK_Null(r.Item("ParamT_9"), ""))
            ' The caller learns that login succeeded from DialogResult.OK. Closing the form any
            ' other way leaves a different result.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            Komunikat("Czerwone", "ICO_Uwaga", "Uwaga", "Błędne hasło lub operator !||" & _
                       "Wprowadź poprawne dane lub zakończ program !", "", "", "", "ICO_OK", True)
        End If
    End Sub

    Public Sub New()
        Me.InitializeComponent()
        ' This runs once per form instance, right after the controls are created and before any
        ' query.
        Module_JK_Tabele.Tabela_CDN_JK_Operatorzy()
    End Sub

    Private Sub TextBox_Haslo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Haslo.KeyPress
        ' Keys.Enter and Keys.Return have the same value, so both tests match the same key.
        If e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = Chr(Keys.Return) Then
            Button_OK_Click(sender, e)
        End If
    End Sub
End Class
