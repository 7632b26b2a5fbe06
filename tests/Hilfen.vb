'Alle Tests teilen die Zugangsdaten neben dem Programm und die Server: nacheinander ausführen
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Hilfen
    'Zugangsdaten liegen dort, wo "Zugangsdaten einlesen" sie ablegt: neben dem Programm
    Public ReadOnly Zugang As String = IO.Path.Combine(Application.StartupPath, "easyup.euk")
    Public ReadOnly Stubs As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "stubs")
    Public Const FTPOrdner As String = "/tmp/easyup-ftp"  'Ordner des FTP-Servers (stubs/start-servers.sh)

    'Legt die Beispiel-Zugangsdaten aus stubs/ neben das Programm; mit Zeile steht dort Klartext, im Format der Datei
    Public Sub LegeZugang(Optional ByVal Zeile As Integer = -1, Optional ByVal Klartext As String = "")
        Dim Zeilen As String() = IO.File.ReadAllLines(IO.Path.Combine(Stubs, "easyup.euk"))
        If Zeile >= 0 Then Zeilen(Zeile) = String.Concat(Text.Encoding.ASCII.GetBytes(Klartext).Select(Function(b) ChrW(64 + b \ 16) & ChrW(64 + b Mod 16)))
        IO.File.WriteAllLines(Zugang, Zeilen)
    End Sub

    'frmMain so erzeugen und zeigen, wie das Programm es tut, den Test damit ausführen und Fenster und
    'Zugangsdaten auch dann verwerfen, wenn der Test scheitert: der nächste Test beginnt neu
    Public Sub Starte(ByVal Test As Action(Of frmMain))
        Dim f As frmMain = EasyUp.My.MyProject.Forms.frmMain
        Try
            f.Show()
            Application.DoEvents()
            Test(f)
        Finally
            f.Dispose()
            IO.File.Delete(Zugang)
        End Try
    End Sub

    Public Function Feld(ByVal f As frmMain, ByVal Name As String) As Object
        Return GetType(frmMain).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
    End Function

    Public Sub SetzeFeld(ByVal f As frmMain, ByVal Name As String, ByVal Wert As Object)
        GetType(frmMain).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, Wert)
    End Sub

    'Die Platzhalter-Bilder haben je eine Farbe: daran ist zu erkennen, welches Bild das Panel zeigt
    Public Function Farbe(ByVal Bild As Image) As Color
        Return CType(Bild, Bitmap).GetPixel(0, 0)
    End Function

    Public Function AnbieterLogo() As Color
        Return Farbe(Image.FromFile(IO.Path.Combine(Stubs, "www", "easyup", "easyup_logo.jpg")))
    End Function
End Module
