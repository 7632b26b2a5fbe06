''' <summary>
''' Covers the provider logo fetch at startup and its retry by Timer1. While the web host is
''' unreachable, the panel shows ConnectionError, Timer1 runs and cmdOpen stays disabled. Once URL
''' points to a reachable host, the timer fetches the logo, stops and enables cmdOpen. A reply that
''' is not an image also shows ConnectionError, and later ticks must still succeed.
''' </summary>
Public Class LogoTest
    <Fact>
    Public Sub OhneLogoZeigtVerbindungsfehlerUndTimerHoltEsNach()
        LegeZugang(1, "127.0.0.1:1")  'Webhost nicht erreichbar, die Seriennummernliste schon
        Starte(Sub(f)
                   Assert.Equal(Farbe(EasyUp.My.Resources.ConnectionError), Farbe(f.Panel2.BackgroundImage))
                   Assert.True(f.Timer1.Enabled)
                   Assert.False(f.cmdOpen.Enabled)

                   SetzeFeld(f, "URL", "127.0.0.1")  'Webhost wieder erreichbar
                   ' Polls for up to 10 seconds, pumping messages so that Timer1's ticks can run
                   ' on this thread.
                   Dim Ende As Date = Now.AddSeconds(10)
                   Do While f.Timer1.Enabled And Now < Ende
                       Application.DoEvents()
                       Threading.Thread.Sleep(50)
                   Loop

                   Assert.Equal(AnbieterLogo(), Farbe(f.Panel2.BackgroundImage))
                   Assert.False(f.Timer1.Enabled)
                   Assert.True(f.cmdOpen.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub LogoOhneBildGibtVerbindungFrei()
        LegeZugang(5, "/easyup/kunden.txt?/")  'statt des Logos kommt die Kundenliste: kein Bild
        Starte(Sub(f)
                   Dim Tick As Reflection.MethodInfo = GetType(frmMain).GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   ' Calls Timer1_Tick directly, twice, so the test does not wait on the timer
                   ' interval.
                   For Versuch = 1 To 2
                       Tick.Invoke(f, {Nothing, Nothing})
                   Next
                   Assert.Equal(Farbe(EasyUp.My.Resources.ConnectionError), Farbe(f.Panel2.BackgroundImage))

                   SetzeFeld(f, "KdDaten", "/easyup/kunden.txt")  'Logo wieder da: blieben die Antworten offen, wartete dieser Abruf
                   Tick.Invoke(f, {Nothing, Nothing})
                   Assert.Equal(AnbieterLogo(), Farbe(f.Panel2.BackgroundImage))
               End Sub)
    End Sub
End Class
