<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Microsoft Windows Form Designer erfordert die folgende Prozedur
    'Sie kann mit dem Windows Form Designer geändert werden.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonTestSQLServerConnection = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxSQLServerDatabase = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxSQLServerPassword = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxSQLServerLogin = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxSQLServerName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxMandantenNr = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolStripButtonInfo = New System.Windows.Forms.ToolStripButton()
        Me.TextBoxDatevBeraterNr = New System.Windows.Forms.TextBox()
        Me.ToolStripSettings = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonQuit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonLicence = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonManual = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRemoteHelp = New System.Windows.Forms.ToolStripButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxExportPath = New System.Windows.Forms.TextBox()
        Me.ButtonSelectExportPath = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxDatevProgFolder = New System.Windows.Forms.TextBox()
        Me.ButtonSelectDatevProgFolder = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBoxProxyPassword = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBoxProxyUserName = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxProxyPort = New System.Windows.Forms.TextBox()
        Me.LabelProxyPort = New System.Windows.Forms.Label()
        Me.TextBoxProxyServer = New System.Windows.Forms.TextBox()
        Me.LabelProxyIP = New System.Windows.Forms.Label()
        Me.TextBoxDekodiWebServicesTimeOut = New System.Windows.Forms.TextBox()
        Me.LabelDekdoWebServicesTimeout = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxArchiveFolder = New System.Windows.Forms.TextBox()
        Me.ButtonArchiveFolderSelect = New System.Windows.Forms.Button()
        Me.TextBoxDMSAppShortCut = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ToolStripSettings.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonCancel
        '
        Me.ButtonCancel.CausesValidation = False
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCancel.Location = New System.Drawing.Point(903, 598)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(123, 36)
        Me.ButtonCancel.TabIndex = 18
        Me.ButtonCancel.Text = "Abbrechen"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonOk
        '
        Me.ButtonOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOk.Location = New System.Drawing.Point(774, 598)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(123, 36)
        Me.ButtonOk.TabIndex = 17
        Me.ButtonOk.Text = "Ok"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonTestSQLServerConnection
        '
        Me.ButtonTestSQLServerConnection.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTestSQLServerConnection.Location = New System.Drawing.Point(80, 188)
        Me.ButtonTestSQLServerConnection.Name = "ButtonTestSQLServerConnection"
        Me.ButtonTestSQLServerConnection.Size = New System.Drawing.Size(198, 26)
        Me.ButtonTestSQLServerConnection.TabIndex = 8
        Me.ButtonTestSQLServerConnection.Text = "Test der SQL Verbindung"
        Me.ButtonTestSQLServerConnection.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 146)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(163, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "SQL Server Datenbank-Name:"
        '
        'TextBoxSQLServerDatabase
        '
        Me.TextBoxSQLServerDatabase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSQLServerDatabase.Location = New System.Drawing.Point(175, 144)
        Me.TextBoxSQLServerDatabase.Name = "TextBoxSQLServerDatabase"
        Me.TextBoxSQLServerDatabase.Size = New System.Drawing.Size(198, 23)
        Me.TextBoxSQLServerDatabase.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(49, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "SQL Server Kennwort:"
        '
        'TextBoxSQLServerPassword
        '
        Me.TextBoxSQLServerPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSQLServerPassword.Location = New System.Drawing.Point(175, 113)
        Me.TextBoxSQLServerPassword.Name = "TextBoxSQLServerPassword"
        Me.TextBoxSQLServerPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxSQLServerPassword.Size = New System.Drawing.Size(198, 23)
        Me.TextBoxSQLServerPassword.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(147, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "SQL Server Anmeldename:"
        '
        'TextBoxSQLServerLogin
        '
        Me.TextBoxSQLServerLogin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSQLServerLogin.Location = New System.Drawing.Point(175, 80)
        Me.TextBoxSQLServerLogin.Name = "TextBoxSQLServerLogin"
        Me.TextBoxSQLServerLogin.Size = New System.Drawing.Size(198, 23)
        Me.TextBoxSQLServerLogin.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(66, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "SQL Server-Name:"
        '
        'TextBoxSQLServerName
        '
        Me.TextBoxSQLServerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSQLServerName.Location = New System.Drawing.Point(175, 47)
        Me.TextBoxSQLServerName.Name = "TextBoxSQLServerName"
        Me.TextBoxSQLServerName.Size = New System.Drawing.Size(198, 23)
        Me.TextBoxSQLServerName.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(119, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 15)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Mandanten-Nr.:"
        '
        'TextBoxMandantenNr
        '
        Me.TextBoxMandantenNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMandantenNr.Location = New System.Drawing.Point(226, 131)
        Me.TextBoxMandantenNr.Name = "TextBoxMandantenNr"
        Me.TextBoxMandantenNr.Size = New System.Drawing.Size(50, 23)
        Me.TextBoxMandantenNr.TabIndex = 3
        Me.TextBoxMandantenNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(107, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Datev-Berater-Nr.:"
        '
        'ToolStripButtonInfo
        '
        Me.ToolStripButtonInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonInfo.Image = My.Resources.Resources._32x32
        Me.ToolStripButtonInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonInfo.Name = "ToolStripButtonInfo"
        Me.ToolStripButtonInfo.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonInfo.Text = "ToolStripButtonInfo"
        Me.ToolStripButtonInfo.ToolTipText = "Allgemeine Programminformationen"
        '
        'TextBoxDatevBeraterNr
        '
        Me.TextBoxDatevBeraterNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDatevBeraterNr.Location = New System.Drawing.Point(226, 103)
        Me.TextBoxDatevBeraterNr.Name = "TextBoxDatevBeraterNr"
        Me.TextBoxDatevBeraterNr.Size = New System.Drawing.Size(50, 23)
        Me.TextBoxDatevBeraterNr.TabIndex = 1
        Me.TextBoxDatevBeraterNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStripSettings
        '
        Me.ToolStripSettings.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStripSettings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonQuit, Me.ToolStripSeparator2, Me.ToolStripButtonLicence, Me.ToolStripSeparator3, Me.ToolStripButtonInfo, Me.ToolStripButtonManual, Me.ToolStripButtonRemoteHelp})
        Me.ToolStripSettings.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripSettings.Name = "ToolStripSettings"
        Me.ToolStripSettings.Size = New System.Drawing.Size(1083, 39)
        Me.ToolStripSettings.TabIndex = 37
        Me.ToolStripSettings.Text = "ToolStrip1"
        '
        'ToolStripButtonQuit
        '
        Me.ToolStripButtonQuit.Image = My.Resources.Resources._32x32
        Me.ToolStripButtonQuit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonQuit.Name = "ToolStripButtonQuit"
        Me.ToolStripButtonQuit.Size = New System.Drawing.Size(89, 36)
        Me.ToolStripButtonQuit.Text = "Beenden"
        Me.ToolStripButtonQuit.ToolTipText = "Speichern und Beenden"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButtonLicence
        '
        Me.ToolStripButtonLicence.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonLicence.Image = My.Resources.Resources._32x32
        Me.ToolStripButtonLicence.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonLicence.Name = "ToolStripButtonLicence"
        Me.ToolStripButtonLicence.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonLicence.Text = "ToolStripButton1"
        Me.ToolStripButtonLicence.ToolTipText = "Lizenzinformationen anzeigen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButtonManual
        '
        Me.ToolStripButtonManual.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonManual.Image = My.Resources.Resources._32x32
        Me.ToolStripButtonManual.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonManual.Name = "ToolStripButtonManual"
        Me.ToolStripButtonManual.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonManual.Text = "ToolStripButton1"
        Me.ToolStripButtonManual.ToolTipText = "Zeigt die Benutzerdokumentation/ das Handbuch des Konverters an"
        '
        'ToolStripButtonRemoteHelp
        '
        Me.ToolStripButtonRemoteHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonRemoteHelp.Image = My.Resources.Resources._32x32
        Me.ToolStripButtonRemoteHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRemoteHelp.Name = "ToolStripButtonRemoteHelp"
        Me.ToolStripButtonRemoteHelp.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonRemoteHelp.Text = "ToolStripButtonHandbuch"
        Me.ToolStripButtonRemoteHelp.ToolTipText = "Startet die Contoso - Fernwartung"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(143, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Export Pfad:"
        '
        'TextBoxExportPath
        '
        Me.TextBoxExportPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxExportPath.Location = New System.Drawing.Point(226, 175)
        Me.TextBoxExportPath.Name = "TextBoxExportPath"
        Me.TextBoxExportPath.Size = New System.Drawing.Size(326, 23)
        Me.TextBoxExportPath.TabIndex = 5
        '
        'ButtonSelectExportPath
        '
        Me.ButtonSelectExportPath.CausesValidation = False
        Me.ButtonSelectExportPath.FlatAppearance.BorderSize = 0
        Me.ButtonSelectExportPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSelectExportPath.Image = CType(resources.GetObject("ButtonSelectExportPath.Image"), System.Drawing.Image)
        Me.ButtonSelectExportPath.Location = New System.Drawing.Point(558, 173)
        Me.ButtonSelectExportPath.Name = "ButtonSelectExportPath"
        Me.ButtonSelectExportPath.Size = New System.Drawing.Size(37, 23)
        Me.ButtonSelectExportPath.TabIndex = 6
        Me.ButtonSelectExportPath.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonSelectExportPath.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(54, 212)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(155, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "DatevProgrammVerzeichnis:"
        '
        'TextBoxDatevProgFolder
        '
        Me.TextBoxDatevProgFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDatevProgFolder.Location = New System.Drawing.Point(226, 210)
        Me.TextBoxDatevProgFolder.Name = "TextBoxDatevProgFolder"
        Me.TextBoxDatevProgFolder.Size = New System.Drawing.Size(326, 23)
        Me.TextBoxDatevProgFolder.TabIndex = 8
        '
        'ButtonSelectDatevProgFolder
        '
        Me.ButtonSelectDatevProgFolder.CausesValidation = False
        Me.ButtonSelectDatevProgFolder.FlatAppearance.BorderSize = 0
        Me.ButtonSelectDatevProgFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSelectDatevProgFolder.Image = CType(resources.GetObject("ButtonSelectDatevProgFolder.Image"), System.Drawing.Image)
        Me.ButtonSelectDatevProgFolder.Location = New System.Drawing.Point(558, 208)
        Me.ButtonSelectDatevProgFolder.Name = "ButtonSelectDatevProgFolder"
        Me.ButtonSelectDatevProgFolder.Size = New System.Drawing.Size(37, 23)
        Me.ButtonSelectDatevProgFolder.TabIndex = 9
        Me.ButtonSelectDatevProgFolder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonSelectDatevProgFolder.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBoxProxyPassword)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.TextBoxProxyUserName)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.TextBoxProxyPort)
        Me.GroupBox3.Controls.Add(Me.LabelProxyPort)
        Me.GroupBox3.Controls.Add(Me.TextBoxProxyServer)
        Me.GroupBox3.Controls.Add(Me.LabelProxyIP)
        Me.GroupBox3.Controls.Add(Me.TextBoxDekodiWebServicesTimeOut)
        Me.GroupBox3.Controls.Add(Me.LabelDekdoWebServicesTimeout)
        Me.GroupBox3.Location = New System.Drawing.Point(544, 335)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(482, 232)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Einstellungen für Zugriff auf Contoso-Zentralrechner"
        '
        'TextBoxProxyPassword
        '
        Me.TextBoxProxyPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxProxyPassword.Location = New System.Drawing.Point(276, 185)
        Me.TextBoxProxyPassword.Name = "TextBoxProxyPassword"
        Me.TextBoxProxyPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxProxyPassword.Size = New System.Drawing.Size(181, 23)
        Me.TextBoxProxyPassword.TabIndex = 9
        Me.TextBoxProxyPassword.UseSystemPasswordChar = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(158, 188)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 15)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Proxy Kennwort:"
        '
        'TextBoxProxyUserName
        '
        Me.TextBoxProxyUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxProxyUserName.Location = New System.Drawing.Point(276, 147)
        Me.TextBoxProxyUserName.Name = "TextBoxProxyUserName"
        Me.TextBoxProxyUserName.Size = New System.Drawing.Size(181, 23)
        Me.TextBoxProxyUserName.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(133, 150)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 15)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Proxy Benutzername:"
        '
        'TextBoxProxyPort
        '
        Me.TextBoxProxyPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxProxyPort.Location = New System.Drawing.Point(276, 109)
        Me.TextBoxProxyPort.Name = "TextBoxProxyPort"
        Me.TextBoxProxyPort.Size = New System.Drawing.Size(73, 23)
        Me.TextBoxProxyPort.TabIndex = 5
        Me.TextBoxProxyPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelProxyPort
        '
        Me.LabelProxyPort.AutoSize = True
        Me.LabelProxyPort.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProxyPort.Location = New System.Drawing.Point(150, 112)
        Me.LabelProxyPort.Name = "LabelProxyPort"
        Me.LabelProxyPort.Size = New System.Drawing.Size(102, 15)
        Me.LabelProxyPort.TabIndex = 4
        Me.LabelProxyPort.Text = "Proxy-Server Port:"
        '
        'TextBoxProxyServer
        '
        Me.TextBoxProxyServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxProxyServer.Location = New System.Drawing.Point(276, 71)
        Me.TextBoxProxyServer.Name = "TextBoxProxyServer"
        Me.TextBoxProxyServer.Size = New System.Drawing.Size(129, 23)
        Me.TextBoxProxyServer.TabIndex = 3
        '
        'LabelProxyIP
        '
        Me.LabelProxyIP.AutoSize = True
        Me.LabelProxyIP.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProxyIP.Location = New System.Drawing.Point(175, 74)
        Me.LabelProxyIP.Name = "LabelProxyIP"
        Me.LabelProxyIP.Size = New System.Drawing.Size(77, 15)
        Me.LabelProxyIP.TabIndex = 2
        Me.LabelProxyIP.Text = "Proxy-Server:"
        '
        'TextBoxDekodiWebServicesTimeOut
        '
        Me.TextBoxDekodiWebServicesTimeOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDekodiWebServicesTimeOut.Location = New System.Drawing.Point(276, 33)
        Me.TextBoxDekodiWebServicesTimeOut.Name = "TextBoxDekodiWebServicesTimeOut"
        Me.TextBoxDekodiWebServicesTimeOut.Size = New System.Drawing.Size(73, 23)
        Me.TextBoxDekodiWebServicesTimeOut.TabIndex = 1
        Me.TextBoxDekodiWebServicesTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelDekdoWebServicesTimeout
        '
        Me.LabelDekdoWebServicesTimeout.AutoSize = True
        Me.LabelDekdoWebServicesTimeout.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDekdoWebServicesTimeout.Location = New System.Drawing.Point(30, 36)
        Me.LabelDekdoWebServicesTimeout.Name = "LabelDekdoWebServicesTimeout"
        Me.LabelDekdoWebServicesTimeout.Size = New System.Drawing.Size(221, 15)
        Me.LabelDekdoWebServicesTimeout.TabIndex = 0
        Me.LabelDekdoWebServicesTimeout.Text = "Auszeit in ms für Contoso-Internetdienste:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonTestSQLServerConnection)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TextBoxSQLServerName)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBoxSQLServerLogin)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBoxSQLServerPassword)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBoxSQLServerDatabase)
        Me.GroupBox1.Location = New System.Drawing.Point(51, 335)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 232)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Einstellungen für den Zugriff auf die ELO-SQL-Datenbank"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(100, 250)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Archiv Verzeichnis:"
        '
        'TextBoxArchiveFolder
        '
        Me.TextBoxArchiveFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxArchiveFolder.Location = New System.Drawing.Point(226, 248)
        Me.TextBoxArchiveFolder.Name = "TextBoxArchiveFolder"
        Me.TextBoxArchiveFolder.Size = New System.Drawing.Size(326, 23)
        Me.TextBoxArchiveFolder.TabIndex = 11
        '
        'ButtonArchiveFolderSelect
        '
        Me.ButtonArchiveFolderSelect.CausesValidation = False
        Me.ButtonArchiveFolderSelect.FlatAppearance.BorderSize = 0
        Me.ButtonArchiveFolderSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonArchiveFolderSelect.Image = CType(resources.GetObject("ButtonArchiveFolderSelect.Image"), System.Drawing.Image)
        Me.ButtonArchiveFolderSelect.Location = New System.Drawing.Point(558, 246)
        Me.ButtonArchiveFolderSelect.Name = "ButtonArchiveFolderSelect"
        Me.ButtonArchiveFolderSelect.Size = New System.Drawing.Size(37, 23)
        Me.ButtonArchiveFolderSelect.TabIndex = 12
        Me.ButtonArchiveFolderSelect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonArchiveFolderSelect.UseVisualStyleBackColor = True
        '
        'TextBoxDMSAppShortCut
        '
        Me.TextBoxDMSAppShortCut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDMSAppShortCut.Location = New System.Drawing.Point(226, 288)
        Me.TextBoxDMSAppShortCut.Name = "TextBoxDMSAppShortCut"
        Me.TextBoxDMSAppShortCut.Size = New System.Drawing.Size(154, 23)
        Me.TextBoxDMSAppShortCut.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(38, 291)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(167, 15)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Programmkürzel für Beleglink:"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1083, 675)
        Me.Controls.Add(Me.TextBoxDMSAppShortCut)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ButtonArchiveFolderSelect)
        Me.Controls.Add(Me.TextBoxArchiveFolder)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ButtonSelectDatevProgFolder)
        Me.Controls.Add(Me.TextBoxDatevProgFolder)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButtonSelectExportPath)
        Me.Controls.Add(Me.TextBoxExportPath)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBoxMandantenNr)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBoxDatevBeraterNr)
        Me.Controls.Add(Me.ToolStripSettings)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main"
        Me.Text = "DK11402-2"
        Me.ToolStripSettings.ResumeLayout(False)
        Me.ToolStripSettings.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonTestSQLServerConnection As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSQLServerDatabase As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSQLServerPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSQLServerLogin As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSQLServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMandantenNr As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButtonInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBoxDatevBeraterNr As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSettings As System.Windows.Forms.ToolStrip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxExportPath As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSelectExportPath As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDatevProgFolder As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSelectDatevProgFolder As System.Windows.Forms.Button
    Friend WithEvents ToolStripButtonQuit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxProxyPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProxyUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProxyPort As System.Windows.Forms.TextBox
    Friend WithEvents LabelProxyPort As System.Windows.Forms.Label
    Friend WithEvents TextBoxProxyServer As System.Windows.Forms.TextBox
    Friend WithEvents LabelProxyIP As System.Windows.Forms.Label
    Friend WithEvents TextBoxDekodiWebServicesTimeOut As System.Windows.Forms.TextBox
    Friend WithEvents LabelDekdoWebServicesTimeout As System.Windows.Forms.Label
    Friend WithEvents ToolStripButtonLicence As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxArchiveFolder As System.Windows.Forms.TextBox
    Friend WithEvents ButtonArchiveFolderSelect As System.Windows.Forms.Button
    Friend WithEvents ToolStripButtonManual As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRemoteHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBoxDMSAppShortCut As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label

End Class
