''' <summary>
''' With no access file next to the program, the main window must show ZugangsError and keep the
''' customer number field and upload button disabled.
''' </summary>
Public Class StartTest
    <Fact>
    Public Sub OhneZugangsdatenZeigtFehlerUndSperrtEingaben()
        IO.File.Delete(Zugang)
        Starte(Sub(f)
                   Assert.Equal("EasyUp 0.95 (Beta)", f.Text)
                   Assert.Equal(Farbe(EasyUp.My.Resources.ZugangsError), Farbe(f.Panel2.BackgroundImage))
                   Assert.False(f.KdNr.Enabled)
                   Assert.False(f.cmdOpen.Enabled)
               End Sub)
    End Sub
End Class
