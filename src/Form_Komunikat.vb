''' <summary>
''' A message dialog whose OK and Cancel buttons close it with the matching DialogResult. On load it
''' attaches the shared hover handlers to both buttons and sizes the window from the label and from
''' which buttons are visible, with a floor of 400 by 200. It then copies the label text into the
''' text box. Label text and button visibility must be set before the form loads, because the sizing
''' reads them at that point.
''' </summary>
Public Class Form_Komunikat
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Form_Komunikat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = JK_Ikona_Programu
        AddHandler OK_Button.MouseEnter, AddressOf JK_Funkcje_Graficzne.JK_MouseEnter
        AddHandler OK_Button.MouseLeave, AddressOf JK_Funkcje_Graficzne.JK_MouseLeave
        AddHandler Cancel_Button.MouseEnter, AddressOf JK_Funkcje_Graficzne.JK_MouseEnter
        AddHandler Cancel_Button.MouseLeave, AddressOf JK_Funkcje_Graficzne.JK_MouseLeave

        ' Height follows the label's height. For example, a label 60 tall gives 170, which is
        ' later raised to 200.
        Me.Height = Label1.Height + 110

        ' Width is the larger of the label width plus 100 and the visible buttons' widths plus 50.
        ' For example, a label 250 wide gives 350, which is later raised to 400.
        If (Label1.Width + 100) > (CInt(IIf(OK_Button.Visible, OK_Button.Width, 0)) + CInt(IIf(Cancel_Button.Visible, Cancel_Button.Width, 0)) + 50) Then
            Me.Width = Label1.Width + 100
        Else
            Me.Width = (CInt(IIf(OK_Button.Visible, OK_Button.Width, 0)) + CInt(IIf(Cancel_Button.Visible, Cancel_Button.Width, 0)) + 50)
        End If

        If Me.Height < 200 Then
            Me.Height = 200
        End If

        If Me.Width < 400 Then
            Me.Width = 400
        End If

        TextBox1.Text = Label1.Text
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button_WyslijPoczte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_WyslijPoczte.Click
        ' The subject carries the assembly name. In the body, each vbCrLf of the label becomes
        ' JK_Poczta_CrLF, the separator used elsewhere in the body, and the user description is
        ' left empty.
        JK_Wyslij_Poczte(Module_JK_Poczta.JK_Poczta_Adres_Dla_Bledow, "Komunikat z aplikacji : " & My.Application.Info.AssemblyName.Trim,
                         "Treść komunikatu : " & JK_Poczta_CrLF & JK_Poczta_CrLF & Replace(Label1.Text.Trim, vbCrLf, JK_Poczta_CrLF) & JK_Poczta_CrLF & JK_Poczta_CrLF & "Dodatkowy opis użytkownika : " & "",
                         True
                        )
    End Sub
End Class
