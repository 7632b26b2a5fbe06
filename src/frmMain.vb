''' <summary>
''' Provides the upload window. At start it reads eight encrypted lines from easyup.euk beside the
''' executable into the access fields, asks a remote list how many licences the serial number
''' grants, and shows a logo fetched over HTTP. When a file is picked, the customer number from the
''' settings is checked against the first Lizenzen lines of a remote customer list, and only on a
''' match is the file sent by FTP, either directly or through a proxy host. The cancel button has
''' two roles: its Tag is empty while idle, so a click closes the form, and it is "T" during an
''' upload, so a click sets cancelUpload, which the copy loop checks between chunks. OpenKey must
''' succeed before CheckKunde or DateiUpload can work, since both use the fields it fills.
''' </summary>
Public Class frmMain

#Region "Variablen"
    Private Const PrgTitel As String = "EasyUp 0.95 (Beta)"
    Private SNr As String = ""                'Seriennummer
    Private URL As String = ""                'Aktuelle Webadresse
    Private EmailAdr As String = ""           'Emailadresse
    Private UserName As String = ""           'Login-User
    Private Passwd As String = ""             'Passwort
    Private KdDaten As String = ""
    Private ZielOrdner As String = ""
    Private SNrDaten As String = ""
    ''' <summary>
    ''' A value of -1 means no licence count is known yet; CheckKunde reads no lines while this is
    ''' -1 or 0, so every customer check then fails.
    ''' </summary>
    Private Lizenzen As Short = -1            'Lizenz-Daten Kunde
    Private FTPHost As String = ""
    Private FTPUser As String = ""
    ''' <summary>
    ''' Set by cmdCancel_Click during an upload and read by the copy loop in uploadFTP; uploadFTP
    ''' resets it to False before each transfer.
    ''' </summary>
    Private cancelUpload As Boolean = False
#End Region

#Region "Prozeduren/Funktionen"
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Me.PrgTitel                     'Programm-Title auf Fensterüberschrift
        Me.ZielAdr.Text = ""                      'Feldanzeige Ziel-URL für Upload löschen
        Me.Datei.Text = ""                        'Feldanzeige Datei löschen
        ' An empty Tag marks the idle state, in which cmdCancel_Click closes the form instead of
        ' cancelling.
        Me.cmdCancel.Tag = ""

        ' From here on, a failure in the settings defaults or in OpenKey is skipped silently
        ' instead of stopping the load.
        On Error Resume Next
        If My.Settings.DateiPfad = "" Then My.Settings.DateiPfad = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If My.Settings.DateiPfadKey = "" Then My.Settings.DateiPfadKey = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        ' Without valid access data, customer entry and file selection stay disabled, and only
        ' cmdKey can supply a key file.
        If Not Me.OpenKey() Then
            Me.KdNr.Enabled = False
            Me.cmdOpen.Enabled = False
        End If
    End Sub

    Private Sub KdNr_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles KdNr.Validated
        Me.CheckKunde()
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click         'Dateiname auslesen
        Try
            Me.OpenFileD.FileName = ""
            ' The dialog is shared with cmdKey_Click, so the filter and folder are set again on
            ' every open.
            Me.OpenFileD.InitialDirectory = My.Settings.DateiPfad
            Me.OpenFileD.Filter = "Alle Dateien (*.*)|*.*"
            Dim ergebnis As DialogResult = OpenFileD.ShowDialog()
            If ergebnis = DialogResult.OK Then
                ' DateiUpload reads OpenFileD.FileName, so it must run only after the dialog has
                ' returned OK.
                My.Settings.DateiPfad = System.IO.Path.GetDirectoryName(OpenFileD.FileName)
                Me.DateiUpload()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Datei öffnen")
        End Try
    End Sub

    Private Sub cmdConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfig.Click
        frmConfig.ShowDialog()
    End Sub

    Private Sub cmdKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey.Click                'Zugangsdaten einlesen
        Try
            OpenFileD.FileName = "easyup.euk"
            OpenFileD.InitialDirectory = My.Settings.DateiPfadKey
            OpenFileD.Filter = "EasyUp-Zugangsdaten|*.euk"
            Dim ergebnis As DialogResult = OpenFileD.ShowDialog()
            If ergebnis = DialogResult.OK Then
                My.Settings.DateiPfadKey = System.IO.Path.GetDirectoryName(OpenFileD.FileName)
                ' OpenKey always reads the fixed copy beside the executable, so the chosen file
                ' overwrites that copy before being read; when OpenKey succeeds, it enables
                ' customer entry and file selection again.
                System.IO.File.Copy(OpenFileD.FileName, System.Windows.Forms.Application.StartupPath + "\easyup.euk", True) 'Datei kopieren
                Me.OpenKey()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zugangsdaten einlesen")
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' The Tag is empty when idle and "T" during a transfer; ActivateButtons switches between
        ' the two.
        If Me.cmdCancel.Tag.ToString = "" Then
            Me.Close() 'Programm beenden
        Else
            Me.cancelUpload = True  'Upload abbrechen
        End If
    End Sub

    Private Function OpenKey() As Boolean
        Dim Rueckgabe As Boolean = False

        ' Without clearing, each repeated call would add another link area to the labels.
        Me.Email.Links.Clear() 'Bei Neustart vom Upload kumulieren Links im Email-Link 
        Me.WebAdresse.Links.Clear() 'Bei Neustart vom Upload kumulieren Links im Email-Link
        Me.WebAdresse.Text = ""
        Me.ZielAdr.Text = ""
        Me.Datei.Text = ""
        ' UploadBox.Tag holds the group's base caption, which is reused for the caption suffixes
        ' and the message box titles.
        Me.UploadBox.Text = UploadBox.Tag.ToString
        Me.Status.Text = ""

        'Programm-Zugangsdaten einlesen
        Dim sr As System.IO.StreamReader = Nothing
        Try
            sr = New System.IO.StreamReader(System.Windows.Forms.Application.StartupPath + "\easyup.euk")
            ' The read order fixes the key file layout at eight lines. If the file is shorter,
            ' ReadLine returns Nothing and Decrypt turns that into "", so the emptiness check
            ' below rejects it.
            Me.SNr = Decrypt(sr.ReadLine)
            Me.URL = Decrypt(sr.ReadLine)
            Me.EmailAdr = Decrypt(sr.ReadLine)
            Me.Passwd = Decrypt(sr.ReadLine)
            Me.ZielOrdner = Decrypt(sr.ReadLine)
            Me.KdDaten = Decrypt(sr.ReadLine)
            Me.UserName = Decrypt(sr.ReadLine)
            Me.SNrDaten = Decrypt(sr.ReadLine)
            ' Any empty field raises an exception, so the catch shows the access error image and
            ' the function returns False.
            If Me.SNr = "" Or Me.URL = "" Or Me.EmailAdr = "" Or Me.Passwd = "" Or Me.ZielOrdner = "" Or Me.KdDaten = "" Or Me.UserName = "" Or Me.SNrDaten = "" Then Throw New Exception("") 'Leere Datei
            sr.Close()
            Rueckgabe = True
        Catch ex As Exception
            If sr IsNot Nothing Then sr.Close()
            Me.Panel2.BackgroundImage = My.Resources.ZugangsError
            Return Rueckgabe
        End Try

        'Übertragung so aufbereiten, dass mehrfacher Aufruf ordentlich funktioniert
        Try
            ' Only the five characters starting at index 37 of the Email label text become
            ' clickable; the mailto LinkData is what Link_LinkClicked starts.
            Me.Email.Links.Add(37, 5, "mailto:" & Me.EmailAdr)
            Me.WebAdresse.Text = Me.URL
            Me.WebAdresse.Links.Add(0, Me.URL.Length, Me.URL)
            Me.KdNr.Enabled = True
            Me.cmdOpen.Enabled = True

            'Minium 1 Lizenz ist in SNr enthalten 
            Me.Lizenzen = Me.CheckSNr()
            Me.AnbieterLogo()
        Catch ex As Exception
        End Try

        Return Rueckgabe
    End Function

    Private Sub AnbieterLogo()
        Try
            'EmpfängerLogo anzeigen
            Me.Panel2.BackgroundImage = ImageFromWeb("http://" & Me.URL & Me.KdDaten.Substring(0, Me.KdDaten.LastIndexOf("/"c)) & "/easyup_logo.jpg")

            'Bei Anzeige von Verbindungsfehler, Timer aktivieren
            If Me.Panel2.BackgroundImage Is Nothing Then
                ' While the logo cannot be loaded, Timer1 calls this method again on each tick
                ' until it succeeds.
                Me.Timer1.Enabled = True
                Me.Panel2.BackgroundImage = My.Resources.ConnectionError
            Else
                Me.Timer1.Enabled = False
            End If
            ' File selection stays disabled for as long as the retry timer runs.
            Me.cmdOpen.Enabled = Not Me.Timer1.Enabled
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.AnbieterLogo()
    End Sub

    Private Function CheckSNr() As Short                                                'Abfrage Seriennummer / Lizenzen zulässig
        Dim Arg As String = "Seriennummer prüfen"
        Dim Zeile As String = ""
        Dim Rueckgabe As Short = -1

        'Seriennummer testen
        Try
            Dim wrGETURL As System.Net.WebRequest
            wrGETURL = System.Net.WebRequest.Create(Me.SNrDaten)
            Dim myHttpWebResponse As System.Net.HttpWebResponse = CType(wrGETURL.GetResponse(), System.Net.HttpWebResponse)
            Dim myStream As System.IO.Stream = myHttpWebResponse.GetResponseStream()
            Dim sr As New System.IO.StreamReader(myStream)

            Do While sr.Peek() > -1
                Zeile = sr.ReadLine
                ' Each line is expected as key;count, split at the last semicolon; a semicolon at
                ' index 0 or a missing one skips the line. For example, "AB;3" with SNr "AB"
                ' returns 3.
                If Zeile.LastIndexOf(";") > 0 Then
                    If Me.SNr = Zeile.Substring(0, Zeile.LastIndexOf(";")) Then
                        ' A count that is not numeric or exceeds Short makes CShort throw before
                        ' the assignment, so the result stays -1 and a message is shown.
                        Rueckgabe = CShort(Zeile.Substring(Zeile.LastIndexOf(";") + 1, Zeile.Length - Zeile.LastIndexOf(";") - 1))
                        Exit Do
                    End If
                End If
            Loop
            sr.Close()
        Catch ex As UriFormatException
            MessageBox.Show(ex.Message, Arg & " (Webzugang)")
        Catch ex As Net.WebException
            MessageBox.Show(ex.Message, Arg & " (Http-Verbindung)")
        Catch ex As Exception
            MessageBox.Show(ex.Message, Arg, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return Rueckgabe
    End Function

    Private Function CheckKunde() As Boolean                                             'Kundennummer prüfen
        Dim Arg As String = "Kundennummer prüfen"
        Dim Anzahl As Integer = 0
        Dim Rueckgabe As Boolean = False

        'Kundennummer testen
        Try
            Dim wrGETURL As System.Net.WebRequest
            wrGETURL = System.Net.WebRequest.Create("http://" & Me.URL & Me.KdDaten)
            Dim myHttpWebResponse As System.Net.HttpWebResponse = CType(wrGETURL.GetResponse(), System.Net.HttpWebResponse)
            Dim myStream As System.IO.Stream = myHttpWebResponse.GetResponseStream()
            Dim sr As New System.IO.StreamReader(myStream)

            ' Only the first Lizenzen lines are compared. With Lizenzen 2 and the lines "100",
            ' "200", "300", the number "300" is never reached and is rejected.
            Do While sr.Peek() > -1 And Anzahl < Me.Lizenzen
                ' The comparison uses the saved KdNr setting and needs an exact, case-sensitive
                ' line match.
                If sr.ReadLine = My.Settings.KdNr Then
                    Rueckgabe = True
                    Exit Do
                End If
                Anzahl += 1
            Loop
            sr.Close()
        Catch ex As UriFormatException
            MessageBox.Show(ex.Message, Arg & " (Webzugang)")
        Catch ex As Net.WebException
            MessageBox.Show(ex.Message, Arg & " (Http-Verbindung)")
        Catch ex As Exception
            MessageBox.Show(ex.Message, Arg, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        If Rueckgabe Then
            Me.AnbieterLogo()
        Else
            ' On failure, including a network error, the customer error image replaces the logo.
            Me.Panel2.BackgroundImage = My.Resources.KundenError
        End If

        Return Rueckgabe
    End Function

    Private Function DateiUpload() As Boolean
        Try
            Me.ZielAdr.Text = Me.URL
            Me.Datei.Text = ""

            ' CheckKunde also refreshes the logo on success, so the customer list is fetched again
            ' on every upload.
            If Me.CheckKunde() Then 'Kunennummer prüfen
                Dim FZ As New System.IO.FileInfo(Me.OpenFileD.FileName)
                ' The size is shown in rounded kilobytes, for example 10240 bytes as "10 KB".
                Me.Datei.Text = FZ.Name & " (" & Format(FZ.Length / 1024, "#,##0") & " KB)"

                If My.Settings.Proxy = "" Then
                    Me.FTPHost = "ftp://" & Me.URL & "/"
                    Me.FTPUser = Me.UserName
                Else
                    'Wenn Proxy-Server eingestellt, Webadresse zur Proxy-Adresse tauschen
                    Me.FTPHost = "ftp://" & My.Settings.Proxy
                    If My.Settings.Port Then Me.FTPHost &= ":" & My.Settings.Port.ToString    'Port-Adresse, falls erforderlich
                    Me.FTPHost &= "/"
                    ' Through the proxy, the login names the real site as user@URL, since the host
                    ' part now points at the proxy.
                    Me.FTPUser = Me.UserName & "@" & Me.URL
                End If
                ' The remote name is the target folder, the customer number, "_" and the local
                ' file name, so uploads from different customers cannot share a name.
                Me.uploadFTP(Me.OpenFileD.FileName, Me.FTPHost & Me.ZielOrdner & My.Settings.KdNr & "_" & FZ.Name, Me.FTPUser, Me.Passwd, FZ.Length)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.UploadBox.Tag.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    Private Sub ActivateButtons(ByVal OnOff As Boolean)                                'Einstellungsbuttons aktivieren/deaktivieren
        Me.cmdOpen.Enabled = OnOff
        Me.cmdConfig.Enabled = OnOff
        Me.cmdKey.Enabled = OnOff
        Me.KdNr.ReadOnly = Not OnOff
        ' The upload group is enabled only while a transfer runs, the reverse of the settings
        ' buttons.
        Me.UploadBox.Enabled = Not OnOff       'Upload-Gruppe deaktivieren

        If OnOff Then
            Me.cmdCancel.Text = "Beenden"       'Upload-Button ändern
            Me.cmdCancel.Tag = ""
            Me.TT.SetToolTip(Me.cmdCancel, "Programm beenden")
        Else
            Me.UploadBox.Text = Me.UploadBox.Tag.ToString
            Me.cmdCancel.Text = "Übertragung abbrechen"   'Upload-Button ändern
            ' A Tag of "T" makes the next click on cmdCancel set cancelUpload instead of closing
            ' the form.
            Me.cmdCancel.Tag = "T"
            Me.TT.SetToolTip(Me.cmdCancel, "")
        End If
    End Sub

    Private Sub uploadFTP(ByVal fileName As String, ByVal URL As String, ByVal bk As String, ByVal pw As String, ByVal FileSize As Long)
        Dim reqFTP As Net.FtpWebRequest = Nothing
        Dim respFTP As Net.FtpWebResponse = Nothing
        Dim RS As System.IO.Stream = Nothing
        Dim FS As System.IO.FileStream = Nothing
        Try
            Me.Status.Text = "0 %"
            Me.ActivateButtons(False)
            Me.cancelUpload = False

            ' The line will create an FtpWebRequest instance by casting the response of the Create method of 
            ' the WebRequest class. It can be problematic, which would cause an exception, if the protocol 
            ' used was not supported. See WebException for more information on exceptions.
            reqFTP = CType(Net.WebRequest.Create(URL), Net.FtpWebRequest)

            ' The login comes from the FTPUser field set by DateiUpload, which already includes
            ' the "@URL" part when a proxy is used.
            reqFTP.Credentials = New Net.NetworkCredential(Me.FTPUser, pw)
            reqFTP.Method = Net.WebRequestMethods.Ftp.UploadFile
            reqFTP.Timeout = Threading.Timeout.Infinite
            ' No web proxy object is used; proxy routing is done only through the host and user
            ' name built in DateiUpload.
            reqFTP.Proxy = Nothing

            reqFTP.UseBinary = True
            reqFTP.UsePassive = My.Settings.Passiv

            ' This opens the FTP data connection; login or connection errors surface here as a
            ' WebException.
            RS = reqFTP.GetRequestStream()

            ' Buffer for the data to upload
            Dim arrByte(2048) As Byte
            Dim BytesRead As Integer = 0

            'Fortschrittsanzeige initialisieren
            Me.Fortschritt.Maximum = CInt(FileSize / (2048 / 10)) + 1
            Me.Fortschritt.Value = 1

            'CopyFrom.Read Methodik
            FS = System.IO.File.OpenRead(fileName)

            ' The cancel flag is checked only between chunks, so at most one more buffer is
            ' written after the click.
            Do Until Me.cancelUpload
                BytesRead = FS.Read(arrByte, 0, arrByte.Length)

                ' The FileStream.Read method returns the number of bytes read. If this value is less
                ' than the number of bytes requested then the end of the file has been reached.
                If BytesRead = 0 Then Exit Do

                'Read each buffer from the file and write it to the FTP Request Stream
                RS.Write(arrByte, 0, BytesRead)

                'Fortschrittsanzeige 
                If Me.Fortschritt.Value + 10 <= Me.Fortschritt.Maximum Then
                    ' The value is capped at the maximum, because rounding in the maximum can
                    ' leave fewer steps than chunks.
                    Me.Fortschritt.Value += 10
                Else
                    Me.Fortschritt.Value = Me.Fortschritt.Maximum
                End If
                Me.Status.Text = Format(Me.Fortschritt.Value / Me.Fortschritt.Maximum, "0 %")
                Me.Text = Me.Status.Text & " - " & Me.PrgTitel
                ' DoEvents keeps the form responsive and is the only way a click on cmdCancel
                ' reaches cancelUpload during this loop.
                My.Application.DoEvents()
            Loop

            'Finally, close stream and inform W2K3 server we are finished.
            RS.Close() '"Write Commiting Stream"

            ' Get the FtpWebResponse of the Request. 
            ' It contains the 'Welcome Message' sent by the FTP server and also is the first step into
            ' connecting to the ftp server.
            respFTP = CType(reqFTP.GetResponse(), Net.FtpWebResponse)
            ' we are done once the server accepts the request so we are closing them

            If Me.cancelUpload Then
                ' After a cancel, the partial upload has already been finished by closing the
                ' stream and fetching the response, so the incomplete file is then deleted on the
                ' server.
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)

                ' The delete uses the same full URL, so it removes exactly the file that was just
                ' written.
                Me.deleteFTP(URL, bk, pw)
                Me.Fortschritt.Value = 0
                Me.UploadBox.Text = Me.UploadBox.Tag.ToString & " (abgebrochen)"
            Else
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
                Me.UploadBox.Text = Me.UploadBox.Tag.ToString
            End If
        Catch ex As UriFormatException
            MessageBox.Show(ex.Message, Me.UploadBox.Tag.ToString & " (Webzugang)")
        Catch ex As System.IO.IOException
            MessageBox.Show(ex.Message, Me.UploadBox.Tag.ToString & " (Dateisystem)")
        Catch ex As Net.WebException
            MessageBox.Show(ex.Message, Me.UploadBox.Tag.ToString & " (FTP)")
        Finally
            ' This always runs, even for exceptions not caught above that then reach DateiUpload;
            ' it closes the streams and restores the idle buttons and the window title.
            If Not respFTP Is Nothing Then respFTP.Close()
            If Not FS Is Nothing Then FS.Close()
            If Not RS Is Nothing Then RS.Close()
            Me.ActivateButtons(True)
            Me.Text = Me.PrgTitel
        End Try

    End Sub

    ''' <summary>
    ''' Deletes one remote file with its own request; every error is swallowed, so a failed delete
    ''' leaves the partial file in place without any message.
    ''' </summary>
    Private Sub deleteFTP(ByVal URL As String, ByVal bk As String, ByVal pw As String)
        Dim reqFTP As Net.FtpWebRequest = Nothing
        Dim respFTP As Net.FtpWebResponse = Nothing
        Try
            reqFTP = CType(Net.WebRequest.Create(URL), Net.FtpWebRequest)
            reqFTP.Credentials = New Net.NetworkCredential(bk, pw)
            reqFTP.Method = Net.WebRequestMethods.Ftp.DeleteFile

            reqFTP.Timeout = Threading.Timeout.Infinite
            reqFTP.Proxy = Nothing
            reqFTP.UseBinary = True
            respFTP = CType(reqFTP.GetResponse(), Net.FtpWebResponse)
            respFTP.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Link_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WebAdresse.LinkClicked, Email.LinkClicked
        ' LinkData was set in OpenKey as a mailto address or the site URL, and the shell opens it
        ' with the default handler.
        Process.Start(e.Link.LinkData.ToString)
    End Sub

    Private Sub selsarex_logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selsarex_logo.Click
        ' Opens a fixed web page in the default browser.
        Process.Start("http://www.selsarex.de")
    End Sub

    Private Sub taldevik_logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles taldevik_logo.Click
        Process.Start("http://www.taldevik.de")
    End Sub

    Private Function ImageFromWeb(ByVal imgUrl As String) As Drawing.Image
        Dim myHttpWebResponse As Net.HttpWebResponse = Nothing
        Dim myStream As IO.Stream

        Try
            Dim wrGETURL As Net.WebRequest = Net.WebRequest.Create(imgUrl)
            myHttpWebResponse = CType(wrGETURL.GetResponse(), Net.HttpWebResponse)
            myStream = myHttpWebResponse.GetResponseStream()

            ' The image is copied into a new Bitmap so that it stays usable after the response and
            ' its stream are closed in Finally; any failure returns Nothing, which AnbieterLogo
            ' treats as a connection error.
            Return New Bitmap(System.Drawing.Image.FromStream(myStream))
        Catch ex As Exception
            Return Nothing
        Finally
            If Not myHttpWebResponse Is Nothing Then myHttpWebResponse.Close()
        End Try
    End Function

    Private Function Decrypt(ByVal CryptStr As String) As String
        Dim e1 As String = ""
        Dim e2 As String = ""
        Dim byte_e As String = ""

        Try
            ' Characters are read in pairs; an odd length or a Nothing input throws and makes the
            ' function return "".
            For n = 0 To CryptStr.Length - 1 Step 2
                e1 = Microsoft.VisualBasic.Hex(Microsoft.VisualBasic.Asc(CryptStr.Chars(n)))
                e2 = Microsoft.VisualBasic.Hex(Microsoft.VisualBasic.Asc(CryptStr.Chars(n + 1)))
                ' Each output character joins the second hex digit of the two input character
                ' codes. For example, "A" (41) and "B" (42) give &H12, which is Chr(18). A code
                ' below 16 has a one-digit hex form, so Substring throws and "" is returned.
                byte_e &= Chr(Val("&H" & e1.Substring(1, 1) & e2.Substring(1, 1)))
            Next
            Return byte_e
        Catch
            Return ""
        End Try
    End Function
#End Region

End Class
