Public Class StartTest
    Implements IDisposable

    'Zugangsdaten liegen dort, wo "Zugangsdaten einlesen" sie ablegt: neben dem Programm
    Private ReadOnly Zugang As String = IO.Path.Combine(Application.StartupPath, "easyup.euk")

    <Fact>
    Public Sub OhneZugangsdatenZeigtFehlerUndSperrtEingaben()
        IO.File.Delete(Zugang)
        Dim f As frmMain = EasyUp.My.MyProject.Forms.frmMain
        f.Show()
        Application.DoEvents()

        Assert.Equal("EasyUp 0.95 (Beta)", f.Text)
        Assert.Equal(EasyUp.My.Resources.ZugangsError.GetPixel(0, 0), CType(f.Panel2.BackgroundImage, Bitmap).GetPixel(0, 0))
        Assert.False(f.KdNr.Enabled)
        Assert.False(f.cmdOpen.Enabled)
        f.Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(Zugang)
    End Sub
End Class
