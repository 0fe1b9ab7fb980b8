''' <summary>
''' Diploma of the timed test: shows the player's name and score from Module1.
''' </summary>
Public Class diploma
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

    Private Sub diploma_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = Module1.Nome
        Label3.Text = "Punteggio: " & Module1.Punteggio
    End Sub
End Class
