''' <summary>
''' The plain base window of the library's forms. It holds the control _Form_Opcje that the
''' derived forms place.
''' </summary>
Public Class Form_Pusta
    Inherits System.Windows.Forms.Form

    Protected _Form_Opcje As New System.Windows.Forms.Control With {.Name = "Form_Opcje"}

    Public Sub New()
        Me.Controls.Add(_Form_Opcje)
    End Sub
End Class
