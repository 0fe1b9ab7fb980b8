''' <summary>
''' One test per job, through Form1's menus, timers and typing box as the player uses them.
''' </summary>
Public Class GiocoTest

    ' Reads one of Form1's private arrays: s (the falling words), y (their heights) or Parole (the loaded list).
    Private Shared Function Campo(ByVal f As Form1, ByVal nome As String) As Object
        ' Reads the field by reflection and returns the array itself, so the form's own array
        ' comes back. Writing into it, as the tests do with y, moves the form's words directly.
        Return GetType(Form1).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ' Fires one tick of a timer through its Tick event.
    Private Shared Sub Scatta(ByVal t As Timer)
        ' OnTick raises Tick and runs its handlers at once, even on a stopped timer, so a test can
        ' step the game one tick at a time without waiting for the interval.
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(t, {EventArgs.Empty})
    End Sub

    ' Runs azione while a timer answers each modal box it opens, the newest first: an input box
    ' gets nome and is confirmed, the others are closed. Returns each box's message, or its class
    ' for other forms.
    Private Shared Function Rispondi(ByVal azione As Action, Optional ByVal nome As String = "") As List(Of String)
        Dim testi As New List(Of String)
        ' A Windows Forms timer ticks through the message loop, and a modal box runs its own loop,
        ' so this timer still fires while azione is blocked inside the box.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' The last open form that is modal and visible is the box opened
                               ' most recently.
                               Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(a) a.Modal And a.Visible)
                               If f Is Nothing Then Return
                               Dim messaggio = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                               ' Forms with a private msgbox_text field report that text; any
                               ' other form is reported by its class name, such as diploma.
                               testi.Add(If(messaggio Is Nothing, f.GetType().Name, messaggio.GetValue(f)))
                               For Each c In f.Controls.OfType(Of TextBox)()
                                   c.Text = nome
                               Next
                               ' An input box is confirmed through its accept button with the name
                               ' just typed in; a form without an accept button is simply closed.
                               If f.AcceptButton Is Nothing Then f.Close() Else f.AcceptButton.PerformClick()
                           End Sub
        t.Start()
        azione()
        ' Disposing stops the timer once azione returns, so it cannot answer boxes opened later by
        ' other tests.
        t.Dispose()
        Return testi
    End Function

    Private Shared Function Apri() As Form1
        Dim f As New Form1
        ' Showing the form raises Load, which sets the start state the tests check: the falling
        ' words, a running Timer1 and the focus.
        f.Show()
        Return f
    End Function

    <Fact> Sub AvvioFaCadereLeVocali()
        Using f = Apri()
            Assert.Equal({"a", "e", "i"}, Campo(f, "s"))
            Assert.True(f.Timer1.Enabled)
            Assert.Same(f.TextDisplay, f.ActiveControl)
        End Using
    End Sub

    <Fact> Sub LivelloCaricaLaSuaLista()
        Using f = Apri()
            f.MenuItem5.PerformClick()
            Dim tre = File.ReadAllText("parole/tre.txt").Split()
            For Each parola As String In Campo(f, "s")
                Assert.Contains(parola, tre)
                Assert.Equal(3, parola.Length)
            Next
            ' A missing list keeps the falling words; a list with CRLF line ends gives no empty word.
            Dim parole() As String = CType(Campo(f, "s"), String()).Clone()
            ' Moving sei.txt away makes MenuItem8 find no list. The Finally puts the file back
            ' even if the assertion fails.
            File.Move("parole/sei.txt", "sei.txt")
            Try
                Assert.Equal({"Al momento il file " & ChrW(232) & " vuoto"}, Rispondi(Sub() f.MenuItem8.PerformClick()))
            Finally
                File.Move("sei.txt", "parole/sei.txt")
            End Try
            Assert.Equal(parole, Campo(f, "s"))
            Dim due = File.ReadAllText("parole/due.txt")
            ' Puts each word of due.txt on its own CRLF line, adding a trailing line end, to check
            ' that no empty entry reaches Parole.
            File.WriteAllText("parole/due.txt", due.Replace(" ", vbCrLf) & vbCrLf)
            Try
                f.MenuItem4.PerformClick()
            Finally
                File.WriteAllText("parole/due.txt", due)
            End Try
            Assert.DoesNotContain("", CType(Campo(f, "Parole"), String()))
        End Using
    End Sub

    <Fact> Sub NuovaPartitaRicaricaLeLettere()
        Using f = Apri()
            f.MenuItem5.PerformClick()
            f.Timer1.Enabled = False
            f.MenuItem2.PerformClick()
            Assert.True(f.Timer1.Enabled)
            For Each parola As String In Campo(f, "s")
                Assert.Equal(1, parola.Length)
            Next
        End Using
    End Sub

    <Fact> Sub VeloceScende30Pixel()
        Using f = Apri()
            f.MenuItem19.PerformClick()
            Dim prima As Integer = Campo(f, "y")(0)
            Scatta(f.Timer1)
            Assert.Equal(prima + 30, Campo(f, "y")(0))
        End Using
    End Sub

    <Fact> Sub ParolaScrittaSegnaIPunti()
        ' Module1.Punteggio is shared by every test, so it is reset before the score is checked.
        Module1.Punteggio = 0
        Using f = Apri()
            f.MenuItem5.PerformClick()
            Scatta(f.Timer1)
            Dim s() As String = Campo(f, "s"), y() As Integer = Campo(f, "y")
            ' The uppercase form of a falling word leaves the score at 0.
            f.TextDisplay.Text = s(0).ToUpper
            Assert.Equal("0", f.Label1.Text)
            f.TextDisplay.Text = s(1) & " "
            Assert.Equal("3", f.Label1.Text)
            Assert.Equal("", f.TextDisplay.Text)
            ' y was read before the typing, so this relies on the form changing the same array in
            ' place. After one tick every word is at 25, and the word just typed goes back to 10.
            Assert.Equal({25, 10, 25}, y)
            Assert.Equal(3, s(1).Length)
        End Using
    End Sub

    <Fact> Sub ParolaSullaBarraFaPerdere()
        Module1.Punteggio = 7
        Using f = Apri()
            f.MenuItem5.PerformClick()
            ' Puts the second word 20 pixels above PictureBox1, so the next tick reaches the bar.
            Campo(f, "y")(1) = f.PictureBox1.Top - 20
            Assert.Equal({"Hai perso"}, Rispondi(Sub() Scatta(f.Timer1)))
            Assert.False(f.Timer1.Enabled Or f.Timer2.Enabled)
            Assert.Equal(0, Module1.Punteggio)
            ' Even after the loss, typing a falling word still scores, counting up again from 0.
            f.TextDisplay.Text = Campo(f, "s")(0)
            Assert.Equal("1", f.Label1.Text)
        End Using
    End Sub

    <Fact> Sub ProvaATempoFinisceColDiploma()
        ' Deleting albo means the file holds only the line written by this run.
        File.Delete("albo")
        Using f = Apri()
            Rispondi(Sub() f.MenuItem11.PerformClick(), "Verdi")
            Assert.Equal("Verdi", Module1.Nome)
            For livello = 2 To 10
                f.TextDisplay.Text = "?"
                ' Each tick of Timer2 clears the typing box and loads words one letter longer,
                ' from 2 up to 10 letters.
                Scatta(f.Timer2)
                Assert.Equal("", f.TextDisplay.Text)
                For Each parola As String In Campo(f, "s")
                    Assert.Equal(livello, parola.Length)
                Next
            Next
            Module1.Punteggio = 57
            Campo(f, "y")(0) = f.PictureBox1.Top - 20
            f.Timer1.Interval = 1
            Dim testi = Rispondi(Sub() Scatta(f.Timer2))
            ' With Punteggio at 57, the line written to albo holds 5.
            Assert.Equal("Nome: Verdi; punteggio: 5" & vbNewLine, File.ReadAllText("albo"))
            Assert.False(f.Timer1.Enabled Or f.Timer2.Enabled)
            Assert.Equal({"Complimenti," & vbNewLine & "hai superato il TEST!", "diploma"}, testi)
        End Using
    End Sub

    <Fact> Sub DiplomaMostraNomeEPunteggio()
        Module1.Nome = "Rossi Anna"
        Module1.Punteggio = 42
        Using f = Apri()
            f.MenuItem17.PerformClick()
            ' The diploma opened by MenuItem17 is modeless, so it is found among the open forms,
            ' and Using closes it.
            Using d = Application.OpenForms.OfType(Of diploma).Single()
                Assert.Equal("Rossi Anna", d.Label2.Text)
                Assert.Contains("42", d.Label3.Text)
            End Using
        End Using
    End Sub
End Class
