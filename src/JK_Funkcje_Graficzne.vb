''' <summary>
''' Hover look of the library's buttons.
''' </summary>
Public Module JK_Funkcje_Graficzne
    ''' <summary>Pokazuje obramowanie przycisku (FlatAppearance.BorderColor) po najechaniu myszą.</summary>
    Public Sub JK_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        CType(sender, Button).FlatStyle = FlatStyle.Flat
    End Sub

    ''' <summary>Przywraca zwykły wygląd przycisku po zjechaniu myszą.</summary>
    Public Sub JK_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        CType(sender, Button).FlatStyle = FlatStyle.Standard
    End Sub
End Module
