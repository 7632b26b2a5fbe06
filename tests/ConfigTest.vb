''' <summary>
''' Drives the settings dialog through the main window's config button and checks what the dialog
''' shows and what reaches MySettings.Default. Einstellungen attaches a VisibleChanged handler to
''' the frmConfig default instance before clicking. The handler records the shown values, types new
''' ones and presses OK or Cancel while the click is still running. It is removed afterwards, so the
''' next call does not also run the old handler.
''' </summary>
Public Class ConfigTest

    'Öffnet "Einstellungen" im Hauptfenster, gibt zurück, was der Dialog zeigt, trägt die Werte ein und
    'schließt ihn mit OK oder Abbrechen
    Private Function Einstellungen(ByVal Proxy As String, ByVal Port As String, ByVal Passiv As Boolean, ByVal OK As Boolean) As String
        Dim d As frmConfig = EasyUp.My.MyProject.Forms.frmConfig
        Dim Gezeigt As String = Nothing
        Dim Eingabe As EventHandler = Sub()
                                          ' VisibleChanged fires again when the dialog closes;
                                          ' without this check the handler would refill and click
                                          ' the hidden dialog.
                                          If Not d.Visible Then Return
                                          Gezeigt = d.txtProxy.Text & "|" & d.txtPort.Text & "|" & d.chkPassiv.Checked
                                          d.txtProxy.Text = Proxy
                                          d.txtPort.Text = Port
                                          d.chkPassiv.Checked = Passiv
                                          If OK Then d.cmdOK.PerformClick() Else d.cmdCancel.PerformClick()
                                      End Sub
        AddHandler d.VisibleChanged, Eingabe
        Starte(Sub(f) f.cmdConfig.PerformClick())
        RemoveHandler d.VisibleChanged, Eingabe
        Return Gezeigt
    End Function

    <Fact>
    Public Sub DialogZeigtUndSpeichertEinstellungen()
        Dim Einst As EasyUp.My.MySettings = EasyUp.My.MySettings.Default
        Einst.Proxy = "127.0.0.1"
        Einst.Port = 0
        Einst.Passiv = True

        ' Port 0 appears as an empty port field, hence the two bars.
        Assert.Equal("127.0.0.1||True", Einstellungen("proxy", "2121", False, True))
        Assert.Equal("proxy", Einst.Proxy)
        Assert.Equal(2121, Einst.Port)
        Assert.False(Einst.Passiv)

        ' A port that is not a number is saved as 0.
        Assert.Equal("proxy|2121|False", Einstellungen("proxy", "keine Zahl", False, True))
        Assert.Equal(0, Einst.Port)

        Einstellungen("anderer", "21", True, False)  'Abbrechen speichert nichts
        Assert.Equal("proxy", Einst.Proxy)
        Assert.Equal(0, Einst.Port)
        Assert.False(Einst.Passiv)
    End Sub
End Class
