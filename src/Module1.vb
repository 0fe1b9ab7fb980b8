''' <summary>
''' Holds the player name and running score at program level.
''' </summary>
Module Module1
    Public Nome As String = "Anonimo"
    Public Punteggio As Integer = 0
End Module
