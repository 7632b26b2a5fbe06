Public Class SendenTest
    Implements IDisposable

    Private ReadOnly Datei As String = IO.Path.Combine(IO.Path.GetTempPath(), "EasyUp Versand.bin")
    ''' <summary>
    ''' The upload is stored under the customer number prefix: KdNr 10002, then "_", then the file
    ''' name.
    ''' </summary>
    Private ReadOnly Ziel As String = IO.Path.Combine(FTPOrdner, "upload", "10002_EasyUp Versand.bin")

    Public Sub New()
        Dim Inhalt(100 * 1024 - 1) As Byte
        ' Fixed seed 7 gives the same content on every run.
        Call New Random(7).NextBytes(Inhalt)
        IO.File.WriteAllBytes(Datei, Inhalt)
        IO.File.Delete(Ziel)
        LegeZugang()
    End Sub

    'Sendet die Datei hinter der Lizenzprüfung, wie "Datei auswählen und übertragen" nach der Dateiauswahl
    Private Sub Sende(ByVal f As frmMain, ByVal Proxy As String, ByVal Port As Integer, ByVal Passiv As Boolean)
        EasyUp.My.MySettings.Default.Proxy = Proxy
        EasyUp.My.MySettings.Default.Port = Port
        EasyUp.My.MySettings.Default.Passiv = Passiv
        EasyUp.My.MySettings.Default.KdNr = "10002"
        ' 5S because the field is a Short; a boxed Integer would make reflection's SetValue throw.
        SetzeFeld(f, "Lizenzen", 5S)
        f.OpenFileD.FileName = Datei
        GetType(frmMain).GetMethod("DateiUpload", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
    End Sub

    <Theory>
    <InlineData("", 0, False)>
    <InlineData("127.0.0.1", 2121, True)>
    Public Sub DateiKommtGanzAn(ByVal Proxy As String, ByVal Port As Integer, ByVal Passiv As Boolean)
        Starte(Sub(f)
                   Sende(f, Proxy, Port, Passiv)

                   Assert.Equal(IO.File.ReadAllBytes(Datei), IO.File.ReadAllBytes(Ziel))
                   ' 100 * 1024 bytes is shown as 100 KB.
                   Assert.Equal("EasyUp Versand.bin (100 KB)", f.Datei.Text)
                   Assert.Equal("100 %", f.Status.Text)
                   Assert.True(f.cmdOpen.Enabled And f.cmdConfig.Enabled And f.cmdKey.Enabled)
                   Assert.Equal("Beenden", f.cmdCancel.Text)
                   Assert.Equal("EasyUp 0.95 (Beta)", f.Text)
               End Sub)
    End Sub

    <Theory>
    <InlineData("", 0)>
    <InlineData("127.0.0.1", 2121)>
    Public Sub AbbruchLoeschtTeildatei(ByVal Proxy As String, ByVal Port As Integer)
        Starte(Sub(f)
                   Dim Gesperrt As Boolean = False
                   ' Cancels on the first status change once cmdCancel.Tag is non-empty. It
                   ' records whether the other three buttons were all disabled at that moment.
                   AddHandler f.Status.TextChanged, Sub()
                                                        If f.cmdCancel.Tag.ToString = "" Then Return
                                                        Gesperrt = Not (f.cmdOpen.Enabled Or f.cmdConfig.Enabled Or f.cmdKey.Enabled)
                                                        f.cmdCancel.PerformClick()  '"Übertragung abbrechen"
                                                    End Sub
                   Sende(f, Proxy, Port, True)

                   Assert.True(Gesperrt)
                   Assert.False(IO.File.Exists(Ziel))
                   Assert.Equal("Dateiübertragung (abgebrochen)", f.UploadBox.Text)

                   ' After cancelling, the same button ends the program, so the form ends up
                   ' disposed.
                   f.cmdCancel.PerformClick()  'jetzt "Beenden"
                   Assert.True(f.IsDisposed)
               End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(Datei)
    End Sub
End Class
