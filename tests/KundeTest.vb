''' <summary>
''' Checks that a customer number is accepted only when it is among the first Lizenzen lines of the
''' customer list. It types into KdNr, moves focus away and reads the colour of Panel2's picture.
''' </summary>
Public Class KundeTest
    'Kunden-Nr. eingeben und das Feld verlassen, wie ein Benutzer
    Private Function Pruefe(ByVal f As frmMain, ByVal Lizenzen As Short, ByVal KdNr As String) As Color
        SetzeFeld(f, "Lizenzen", Lizenzen)
        ' Clearing the picture first makes sure the colour read back comes from this check, not
        ' the previous one.
        f.Panel2.BackgroundImage = Nothing
        f.KdNr.Focus()
        f.KdNr.Text = KdNr
        f.cmdOpen.Focus()
        Application.DoEvents()
        Return Farbe(f.Panel2.BackgroundImage)
    End Function

    <Fact>
    Public Sub KundennummerWirdUnterDenErstenLizenzenGesucht()
        Dim KundenError As Color = Farbe(EasyUp.My.Resources.KundenError)
        LegeZugang()
        Starte(Sub(f)
                   Assert.Equal(AnbieterLogo(), Pruefe(f, 5, "10003"))
                   Assert.Equal("10003", EasyUp.My.MySettings.Default.KdNr)
                   Assert.Equal(KundenError, Pruefe(f, 5, "99999"))
                   Assert.Equal(KundenError, Pruefe(f, 3, "10004"))  'steht hinter den ersten 3 Zeilen
                   Assert.Equal(KundenError, Pruefe(f, -1, "10001"))  'Seriennummer abgelehnt
               End Sub)
    End Sub
End Class
