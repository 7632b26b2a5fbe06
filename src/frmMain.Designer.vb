<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.OpenFileD = New System.Windows.Forms.OpenFileDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdOpen = New System.Windows.Forms.Button
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdConfig = New System.Windows.Forms.Button
        Me.cmdKey = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblKeyError = New System.Windows.Forms.Label
        Me.WebAdresse = New System.Windows.Forms.LinkLabel
        Me.UploadBox = New System.Windows.Forms.GroupBox
        Me.Status = New System.Windows.Forms.Label
        Me.Datei = New System.Windows.Forms.Label
        Me.ZielAdr = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Fortschritt = New System.Windows.Forms.ProgressBar
        Me.Email = New System.Windows.Forms.LinkLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.KdNr = New System.Windows.Forms.TextBox
        Me.taldevik_logo = New System.Windows.Forms.PictureBox
        Me.easyup_logo = New System.Windows.Forms.PictureBox
        Me.selsarex_logo = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.UploadBox.SuspendLayout()
        CType(Me.taldevik_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.easyup_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.selsarex_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(339, 392)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(194, 22)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Beenden"
        Me.TT.SetToolTip(Me.cmdCancel, "Programm beenden")
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 226)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Kunden-Nr.:"
        '
        'cmdOpen
        '
        Me.cmdOpen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdOpen.Location = New System.Drawing.Point(339, 221)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(194, 23)
        Me.cmdOpen.TabIndex = 4
        Me.cmdOpen.Text = "Datei auswählen und übertragen"
        Me.cmdOpen.UseVisualStyleBackColor = True
        '
        'cmdConfig
        '
        Me.cmdConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdConfig.Location = New System.Drawing.Point(27, 392)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.Size = New System.Drawing.Size(144, 22)
        Me.cmdConfig.TabIndex = 6
        Me.cmdConfig.Text = "Einstellungen"
        Me.TT.SetToolTip(Me.cmdConfig, "Einstellungen bearbeiten")
        Me.cmdConfig.UseVisualStyleBackColor = True
        '
        'cmdKey
        '
        Me.cmdKey.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdKey.Location = New System.Drawing.Point(177, 392)
        Me.cmdKey.Name = "cmdKey"
        Me.cmdKey.Size = New System.Drawing.Size(144, 22)
        Me.cmdKey.TabIndex = 7
        Me.cmdKey.Text = "Zugangsdaten einlesen"
        Me.TT.SetToolTip(Me.cmdKey, "Konfigurationsdaten aus Datei einlesen")
        Me.cmdKey.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel1.Controls.Add(Me.taldevik_logo)
        Me.Panel1.Controls.Add(Me.easyup_logo)
        Me.Panel1.Controls.Add(Me.selsarex_logo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(554, 99)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel2.Controls.Add(Me.lblKeyError)
        Me.Panel2.Location = New System.Drawing.Point(0, 99)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(554, 96)
        Me.Panel2.TabIndex = 1
        '
        'lblKeyError
        '
        Me.lblKeyError.AutoEllipsis = True
        Me.lblKeyError.BackColor = System.Drawing.Color.Transparent
        Me.lblKeyError.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKeyError.ForeColor = System.Drawing.Color.White
        Me.lblKeyError.Location = New System.Drawing.Point(24, 14)
        Me.lblKeyError.Name = "lblKeyError"
        Me.lblKeyError.Size = New System.Drawing.Size(501, 62)
        Me.lblKeyError.TabIndex = 0
        '
        'WebAdresse
        '
        Me.WebAdresse.AutoSize = True
        Me.WebAdresse.Location = New System.Drawing.Point(24, 446)
        Me.WebAdresse.Name = "WebAdresse"
        Me.WebAdresse.Size = New System.Drawing.Size(67, 13)
        Me.WebAdresse.TabIndex = 9
        Me.WebAdresse.TabStop = True
        Me.WebAdresse.Text = "Webadresse"
        '
        'UploadBox
        '
        Me.UploadBox.Controls.Add(Me.Status)
        Me.UploadBox.Controls.Add(Me.Datei)
        Me.UploadBox.Controls.Add(Me.ZielAdr)
        Me.UploadBox.Controls.Add(Me.Label2)
        Me.UploadBox.Controls.Add(Me.Label3)
        Me.UploadBox.Controls.Add(Me.Fortschritt)
        Me.UploadBox.Enabled = False
        Me.UploadBox.Location = New System.Drawing.Point(27, 266)
        Me.UploadBox.Name = "UploadBox"
        Me.UploadBox.Size = New System.Drawing.Size(506, 105)
        Me.UploadBox.TabIndex = 5
        Me.UploadBox.TabStop = False
        Me.UploadBox.Tag = "Dateiübertragung"
        Me.UploadBox.Text = "Dateiübertragung"
        '
        'Status
        '
        Me.Status.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.Location = New System.Drawing.Point(449, 51)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(49, 23)
        Me.Status.TabIndex = 4
        Me.Status.Text = "0%"
        Me.Status.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Datei
        '
        Me.Datei.AutoSize = True
        Me.Datei.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Datei.Location = New System.Drawing.Point(124, 27)
        Me.Datei.Name = "Datei"
        Me.Datei.Size = New System.Drawing.Size(37, 13)
        Me.Datei.TabIndex = 1
        Me.Datei.Text = "Datei"
        '
        'ZielAdr
        '
        Me.ZielAdr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZielAdr.Location = New System.Drawing.Point(124, 51)
        Me.ZielAdr.Name = "ZielAdr"
        Me.ZielAdr.Size = New System.Drawing.Size(319, 23)
        Me.ZielAdr.TabIndex = 3
        Me.ZielAdr.Text = "ZielAdr"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Ausgewählte Datei:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Ziel-Adresse:"
        '
        'Fortschritt
        '
        Me.Fortschritt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fortschritt.Location = New System.Drawing.Point(24, 77)
        Me.Fortschritt.Name = "Fortschritt"
        Me.Fortschritt.Size = New System.Drawing.Size(474, 11)
        Me.Fortschritt.TabIndex = 5
        '
        'Email
        '
        Me.Email.AutoSize = True
        Me.Email.Location = New System.Drawing.Point(275, 446)
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(250, 13)
        Me.Email.TabIndex = 10
        Me.Email.TabStop = True
        Me.Email.Text = "Hinweis: Dateien bis 10 MB bitte als Email schicken."
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'KdNr
        '
        Me.KdNr.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "KdNr", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.KdNr.Location = New System.Drawing.Point(94, 223)
        Me.KdNr.Name = "KdNr"
        Me.KdNr.Size = New System.Drawing.Size(181, 21)
        Me.KdNr.TabIndex = 3
        Me.KdNr.Text = My.MySettings.Default.KdNr
        '
        'taldevik_logo
        '
        Me.taldevik_logo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.taldevik_logo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.taldevik_logo.Image = CType(resources.GetObject("taldevik_logo.Image"), System.Drawing.Image)
        Me.taldevik_logo.Location = New System.Drawing.Point(452, 40)
        Me.taldevik_logo.Name = "taldevik_logo"
        Me.taldevik_logo.Size = New System.Drawing.Size(90, 19)
        Me.taldevik_logo.TabIndex = 13
        Me.taldevik_logo.TabStop = False
        Me.TT.SetToolTip(Me.taldevik_logo, "taldevik - eintauchen in eine neue Welt - www.taldevik.de")
        '
        'easyup_logo
        '
        Me.easyup_logo.Image = CType(resources.GetObject("easyup_logo.Image"), System.Drawing.Image)
        Me.easyup_logo.Location = New System.Drawing.Point(12, 12)
        Me.easyup_logo.Name = "easyup_logo"
        Me.easyup_logo.Size = New System.Drawing.Size(120, 75)
        Me.easyup_logo.TabIndex = 12
        Me.easyup_logo.TabStop = False
        '
        'selsarex_logo
        '
        Me.selsarex_logo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.selsarex_logo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.selsarex_logo.Image = CType(resources.GetObject("selsarex_logo.Image"), System.Drawing.Image)
        Me.selsarex_logo.Location = New System.Drawing.Point(452, 12)
        Me.selsarex_logo.Name = "selsarex_logo"
        Me.selsarex_logo.Size = New System.Drawing.Size(90, 22)
        Me.selsarex_logo.TabIndex = 11
        Me.selsarex_logo.TabStop = False
        Me.TT.SetToolTip(Me.selsarex_logo, "selsarex - consulting@software - www.selsarex.de")
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(554, 480)
        Me.Controls.Add(Me.cmdKey)
        Me.Controls.Add(Me.UploadBox)
        Me.Controls.Add(Me.WebAdresse)
        Me.Controls.Add(Me.Email)
        Me.Controls.Add(Me.cmdConfig)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.KdNr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EasyUp"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.UploadBox.ResumeLayout(False)
        Me.UploadBox.PerformLayout()
        CType(Me.taldevik_logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.easyup_logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.selsarex_logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents OpenFileD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents KdNr As System.Windows.Forms.TextBox
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents TT As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents selsarex_logo As System.Windows.Forms.PictureBox
    Friend WithEvents easyup_logo As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdConfig As System.Windows.Forms.Button
    Friend WithEvents WebAdresse As System.Windows.Forms.LinkLabel
    Friend WithEvents taldevik_logo As System.Windows.Forms.PictureBox
    Friend WithEvents UploadBox As System.Windows.Forms.GroupBox
    Friend WithEvents Datei As System.Windows.Forms.Label
    Friend WithEvents ZielAdr As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Fortschritt As System.Windows.Forms.ProgressBar
    Friend WithEvents Email As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdKey As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblKeyError As System.Windows.Forms.Label
    Friend WithEvents Status As System.Windows.Forms.Label

End Class
