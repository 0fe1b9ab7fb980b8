''' <summary>
''' One test per job, through Form1's menus, timers and typing box as the player uses them.
''' </summary>
Public Class GiocoTest

    ' Reads one of Form1's private arrays: s (the falling words) or y (their heights).
    Private Shared Function Campo(ByVal f As Form1, ByVal nome As String) As Object
        Return GetType(Form1).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ' Fires one tick of a timer through its Tick event.
    Private Shared Sub Scatta(ByVal t As Timer)
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(t, {EventArgs.Empty})
    End Sub

    Private Shared Function Apri() As Form1
        Dim f As New Form1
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

    <Fact> Sub DiplomaMostraNomeEPunteggio()
        Module1.Nome = "Rossi Anna"
        Module1.Punteggio = 42
        Using f = Apri()
            f.MenuItem17.PerformClick()
            Using d = Application.OpenForms.OfType(Of diploma).Single()
                Assert.Equal("Rossi Anna", d.Label2.Text)
                Assert.Contains("42", d.Label3.Text)
            End Using
        End Using
    End Sub
End Class
