Public Class StartTest
    Implements IDisposable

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

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(Zugang)
    End Sub
End Class
