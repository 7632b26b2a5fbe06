''' <summary>
''' Starts with the sample access data and checks how it fills the web and email links, enables
''' input and loads the logo without the retry timer. An empty access file must instead show
''' ZugangsError.
''' </summary>
Public Class ZugangTest
    <Fact>
    Public Sub BeispielZugangsdatenSetzenLinksLogoUndGebenEingabenFrei()
        LegeZugang()
        Starte(Sub(f)
                   Assert.Equal("127.0.0.1", f.WebAdresse.Text)
                   Assert.Equal("127.0.0.1", f.WebAdresse.Links(0).LinkData)
                   Assert.Equal("mailto:daten@anbieter.example", f.Email.Links(0).LinkData)
                   ' Only the word "Email" inside the label text is the link, not the whole text.
                   Assert.Equal("Email", f.Email.Text.Substring(f.Email.Links(0).Start, f.Email.Links(0).Length))
                   Assert.True(f.KdNr.Enabled)
                   Assert.True(f.cmdOpen.Enabled)
                   Assert.Equal(-1S, Feld(f, "Lizenzen"))  'Die Seriennummernliste kennt die Seriennummer nicht
                   Assert.Equal(AnbieterLogo(), Farbe(f.Panel2.BackgroundImage))
                   Assert.False(f.Timer1.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub LeereZugangsdatenZeigenFehler()
        ' The file exists but has no content, unlike the missing file in StartTest.
        IO.File.WriteAllText(Zugang, "")
        Starte(Sub(f)
                   Assert.Equal(Farbe(EasyUp.My.Resources.ZugangsError), Farbe(f.Panel2.BackgroundImage))
                   Assert.False(f.KdNr.Enabled)
               End Sub)
    End Sub
End Class
