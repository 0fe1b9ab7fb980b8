' Runs a typing game: three words from a level's word list fall down the form on each Timer1 tick,
' and typing one exactly into TextDisplay scores points and replaces it. CaricaFile loads the list
' for a level, and DaiParola puts a random word from it back at the top of one of the three slots,
' which share the x, y and s arrays. A word reaching PictureBox1 stops both timers and resets
' level and score. Timer2, started from MenuItem11, raises the level each minute; at level 11 it
' logs the score and shows the diploma form.
Imports System.IO
Imports System.Runtime.InteropServices

Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

    End Sub

#End Region
    Dim i As Integer
    Dim h As Integer
    Dim w As Integer
    Dim q As Integer

    ''' <summary>
    ''' Parallel arrays for the three falling words, indexed 0 to 2: column, top in pixels and text.
    ''' </summary>
    Dim x(2) As Integer
    Dim y(2) As Integer
    Dim s(2) As String

    Dim ora As Integer
    Dim sec As Integer
    Dim min As Integer
    Dim cen As Integer
    Dim t1 As Integer
    Dim t2 As Integer
    Dim g As Graphics

    Dim myStreamWriter As StreamWriter
    ''' <summary>
    ''' Scores are appended to this file when a timed run ends.
    ''' </summary>
    Dim FileName As String = ".\albo"

    Dim FontSz As Single = 45.0F
    Dim myFont As New Font("Verdana", FontSz, FontStyle.Regular)
    Dim myForeBrush As Brush = Brushes.Black
    Dim textHeight As Single

    Dim Parole() As String
    Dim NumParole As Integer
    ''' <summary>
    ''' Current level, 1 to 11: picks the word file, the points per matched word and how much the
    ''' font shrinks.
    ''' </summary>
    Private NumLettere As Integer
    Private SoundFileName As String
    Dim RS As New WinRes
    ''' <summary>
    ''' Pixels each word falls per Timer1 tick.
    ''' </summary>
    Dim Velocita As Integer = 15

    ''' <summary>
    ''' Loads the word list for a word length and restarts all three slots with new words at the
    ''' top; 1 to 11 map to the files below, and any other value leaves percorso Nothing, so opening
    ''' fails.
    ''' </summary>
    Sub CaricaFile(ByVal Lunghezza_parola As Integer)

        Dim percorso, testo As String
        Select Case Lunghezza_parola
            Case 1
                percorso = "./parole/alfabeto.txt"
            Case 2
                percorso = "./parole/due.txt"
            Case 3
                percorso = "./parole/tre.txt"
            Case 4
                percorso = "./parole/quattro.txt"
            Case 5
                percorso = "./parole/cinque.txt"
            Case 6
                percorso = "./parole/sei.txt"
            Case 7
                percorso = "./parole/sette.txt"
            Case 8
                percorso = "./parole/otto.txt"
            Case 9
                percorso = "./parole/nove.txt"
            Case 10
                percorso = "./parole/dieci.txt"
            Case 11
                percorso = "./parole/oltre.txt"
        End Select
        Dim sr As StreamReader
        Try
            sr = File.OpenText(percorso)
            'legge l'intero file
            testo = sr.ReadToEnd()


        Catch ex As Exception
            ' Any failure to open or read, such as a missing file, shows this message and leaves
            ' testo unset.
            MsgBox("Al momento il file è vuoto")
        Finally
            If Not (sr Is Nothing) Then
                sr.Close()
            End If

        End Try

        ' With no words read, the current list and falling words stay.
        If String.IsNullOrWhiteSpace(testo) Then Exit Sub

        ' With no separators Split breaks on any whitespace, and empty entries are dropped, so the
        ' file may hold words on one line or one per line, with any line ends.
        Parole = testo.Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)

        NumParole = Parole.Length

        For i = 0 To 2
            DaiParola(i)
        Next i

    End Sub

    ''' <summary>
    ''' Sets slot numero to a random word from Parole and moves it back to the top.
    ''' </summary>
    Sub DaiParola(ByVal numero As Integer)

        Dim j As Integer = 0
        Randomize()
        ' Rnd is in [0, 1) and the Integer assignment rounds, so j runs from 0 to NumParole - 1;
        ' with 5 words and Rnd 0.6, 0.6 * 4 = 2.4 gives index 2.
        j = Rnd() * (NumParole - 1)
        s(numero) = Parole(j)
        y(numero) = 10

    End Sub

    ''' <summary>
    ''' Redraws the three words once per tick, moving each down by Velocita, and stops the game as
    ''' soon as one comes within 20 pixels of PictureBox1.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        g = Me.CreateGraphics
        g.Clear(Color.White)

        For i = 0 To 2
            ' With Velocita 15 and PictureBox1.Top 400, a word starting at 10 is checked at 10 +
            ' 15 * (n - 1) on tick n, so the loss fires on tick 26.
            If y(i) >= PictureBox1.Top - 20 Then

                'qui blocca timer 
                Timer1.Enabled = False
                Timer2.Enabled = False
                SoundFileName = ".\SOUNDS\Fout.wav"
                RS.PlaySound(SoundFileName, 0, RS.SND_FILENAME Or RS.SND_ASYNC)
                NumLettere = 1
                Module1.Punteggio = 0

                MessageBox.Show("Hai perso")

                ' Exit For leaves the words after this one undrawn on the losing tick.
                Exit For
            Else

                If y(i) < (Me.Height) Then
                    y(i) += Velocita
                Else
                    ' Past the bottom edge, the word wraps to just above the top.
                    y(i) = -10
                End If

                ' Columns are recomputed every tick from the current width, replacing the
                ' positions set in Form1_Load.
                x(i) = (Me.Width \ 3) * i

                g.DrawString(s(i), myFont, myForeBrush, New RectangleF _
                    (x(i), y(i), Me.Width, Me.Height))

            End If

        Next
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Starts the untimed game at level 1; Timer2 stays off until a run is started from MenuItem11.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaFile(1)
        DaiParola(0)
        DaiParola(1)
        DaiParola(2)

        Timer1.Enabled = True
        Timer1.Interval = 1000
        Timer2.Enabled = False
        x(0) = 20
        x(1) = Me.Width \ 2
        x(2) = Me.Width - 250
        ' The first three words are fixed, overriding the random ones chosen by CaricaFile and
        ' DaiParola above.
        s(0) = "a"
        s(1) = "e"
        s(2) = "i"
        TextDisplay.Focus()
    End Sub

    ''' <summary>
    ''' Checks the typed text after every change, so a word is accepted as soon as it is complete,
    ''' without Enter.
    ''' </summary>
    Private Sub TextDisplay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextDisplay.TextChanged
        Dim counter As Integer
        Select Case NumLettere
            Case Is <= 2
                'con la e senza accento non funziona bene, se la combinazione parte con app logica dà OK
                SoundFileName = ".\SOUNDS\av01.wav"
            Case Else
                SoundFileName = ".\SOUNDS\rot.wav"
        End Select

        For i = 0 To 2
            ' Surrounding spaces are ignored; Exit For credits only the first matching slot when
            ' two slots show the same word.
            If TextDisplay.Text.Trim = s(i) Then
                ' Points per word equal the level, so at level 4 a match adds 4.
                Punteggio = Punteggio + NumLettere
                Label1.Text = Punteggio.ToString
                RS.PlaySound(SoundFileName, 0, RS.SND_FILENAME Or RS.SND_ASYNC)
                counter = i

                'falla scendere
                y(counter) = 10
                'svuota textbox
                TextDisplay.ResetText()
                'dalle un'altra parola
                DaiParola(counter)
                Exit For
            End If

        Next

    End Sub
    ' Inserimento del cognome e nome
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        ' Starts a timed run: level back to 1, score to 0, and Timer2 raising the level every
        ' 60000 ms.
        Nome = InputBox("Come ti chiami?", "Cognome e nome", "")

        NumLettere = 1
        CaricaFile(NumLettere)
        Timer1.Enabled = True
        ' Font size is FontSz minus the level, so 44 points at level 1 and 34 at level 11, leaving
        ' room for longer words.
        myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
        Timer2.Interval = 60000
        Timer2.Enabled = True
        Punteggio = 0

    End Sub

    ''' <summary>
    ''' Loads the single-letter list but leaves NumLettere unchanged, so score and font follow the
    ''' current level.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        CaricaFile(1)
        Timer1.Enabled = True
        myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Each level item sets NumLettere and reloads the words; without Timer2, the chosen level
    ''' stays until another item is picked.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        NumLettere = 3

        CaricaFile(NumLettere)
        Timer1.Enabled = True
        myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        NumLettere = 4
        myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
        CaricaFile(NumLettere)
        Timer1.Enabled = True
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        NumLettere = 5
        myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
        CaricaFile(NumLettere)
        Timer1.Enabled = True
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        NumLettere = 6
        myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
        CaricaFile(NumLettere)
        Timer1.Enabled = True
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        NumLettere = 7
        myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
        CaricaFile(NumLettere)
        Timer1.Enabled = True
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        NumLettere = 8
        myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
        CaricaFile(NumLettere)
        Timer1.Enabled = True
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        NumLettere = 9

        myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
        CaricaFile(NumLettere)
        Timer1.Enabled = True
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        NumLettere = 10
        myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
        CaricaFile(NumLettere)
        Timer1.Enabled = True
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        NumLettere = 11
        myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
        CaricaFile(NumLettere)
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Advances the timed run one level per tick; starting from 1, the tenth tick reaches 11 and
    ''' ends the run, so oltre.txt is loaded only from MenuItem16.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        NumLettere += 1
        If NumLettere >= 11 Then
            SoundFileName = ".\SOUNDS\romans.wav"
            RS.PlaySound(SoundFileName, 0, RS.SND_FILENAME Or RS.SND_ASYNC)

            myStreamWriter = File.AppendText(FileName)
            ' Integer division logs a tenth of the score, so 257 points are written as 25.
            myStreamWriter.Write("Nome: " & Nome & "; punteggio: " _
                                & (Punteggio \ 10) & vbNewLine)
            myStreamWriter.Flush()
            'close 
            myStreamWriter.Close()
            Timer1.Enabled = False
            Timer2.Enabled = False
            MessageBox.Show("Complimenti," & vbNewLine & "hai superato il TEST!")
            Dim F As New diploma
            F.ShowDialog(Me.Owner)
        Else
            SoundFileName = ".\SOUNDS\sound1.wav"
            RS.PlaySound(SoundFileName, 0, RS.SND_FILENAME Or RS.SND_ASYNC)

            myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
            ' Reloading puts three new words at the top, and Timer1 is re-enabled in case a loss
            ' had stopped it.
            CaricaFile(NumLettere)
            TextDisplay.Clear()
            Timer1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the diploma form without blocking, unlike the modal one at the end of a timed run.
    ''' </summary>
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Dim frm As New diploma
        frm.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        NumLettere = 2
        CaricaFile(NumLettere)
        Timer1.Enabled = True
        myFont = New Font("Verdana", FontSz - NumLettere, FontStyle.Regular)
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        ' Slower fall: 10 pixels per tick instead of the starting 15.
        Velocita = 10
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        ' Faster fall: 30 pixels per tick.
        Velocita = 30
    End Sub
End Class
