<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgLicenceInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgLicenceInfo))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonReadLicenceFile = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonGetLicenceBridgingCode = New System.Windows.Forms.ToolStripButton()
        Me.LabelCustomerNameInfo = New System.Windows.Forms.Label()
        Me.LabelCustomerNoInfo = New System.Windows.Forms.Label()
        Me.LabelCustomerName = New System.Windows.Forms.Label()
        Me.LabelCustomerNo = New System.Windows.Forms.Label()
        Me.OK = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(36, 36)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonReadLicenceFile, Me.ToolStripButtonGetLicenceBridgingCode})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(481, 40)
        Me.ToolStrip1.TabIndex = 22
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButtonReadLicenceFile
        '
        Me.ToolStripButtonReadLicenceFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonReadLicenceFile.Image = CType(resources.GetObject("ToolStripButtonReadLicenceFile.Image"), System.Drawing.Image)
        Me.ToolStripButtonReadLicenceFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonReadLicenceFile.Name = "ToolStripButtonReadLicenceFile"
        Me.ToolStripButtonReadLicenceFile.Size = New System.Drawing.Size(40, 37)
        Me.ToolStripButtonReadLicenceFile.Text = "ToolStripButton1"
        Me.ToolStripButtonReadLicenceFile.ToolTipText = "Neue Lizenzdatei einlesen."
        '
        'ToolStripButtonGetLicenceBridgingCode
        '
        Me.ToolStripButtonGetLicenceBridgingCode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonGetLicenceBridgingCode.Image = CType(resources.GetObject("ToolStripButtonGetLicenceBridgingCode.Image"), System.Drawing.Image)
        Me.ToolStripButtonGetLicenceBridgingCode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonGetLicenceBridgingCode.Name = "ToolStripButtonGetLicenceBridgingCode"
        Me.ToolStripButtonGetLicenceBridgingCode.Size = New System.Drawing.Size(40, 37)
        Me.ToolStripButtonGetLicenceBridgingCode.Text = "ToolStripButton1"
        Me.ToolStripButtonGetLicenceBridgingCode.ToolTipText = "Überbrückungscode eingeben"
        '
        'LabelCustomerNameInfo
        '
        Me.LabelCustomerNameInfo.AutoSize = True
        Me.LabelCustomerNameInfo.Location = New System.Drawing.Point(151, 137)
        Me.LabelCustomerNameInfo.Name = "LabelCustomerNameInfo"
        Me.LabelCustomerNameInfo.Size = New System.Drawing.Size(39, 13)
        Me.LabelCustomerNameInfo.TabIndex = 27
        Me.LabelCustomerNameInfo.Text = "Label3"
        '
        'LabelCustomerNoInfo
        '
        Me.LabelCustomerNoInfo.AutoSize = True
        Me.LabelCustomerNoInfo.Location = New System.Drawing.Point(151, 102)
        Me.LabelCustomerNoInfo.Name = "LabelCustomerNoInfo"
        Me.LabelCustomerNoInfo.Size = New System.Drawing.Size(39, 13)
        Me.LabelCustomerNoInfo.TabIndex = 26
        Me.LabelCustomerNoInfo.Text = "Label3"
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Location = New System.Drawing.Point(39, 137)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(78, 13)
        Me.LabelCustomerName.TabIndex = 25
        Me.LabelCustomerName.Text = "Kunden-Name:"
        '
        'LabelCustomerNo
        '
        Me.LabelCustomerNo.AutoSize = True
        Me.LabelCustomerNo.Location = New System.Drawing.Point(39, 102)
        Me.LabelCustomerNo.Name = "LabelCustomerNo"
        Me.LabelCustomerNo.Size = New System.Drawing.Size(64, 13)
        Me.LabelCustomerNo.TabIndex = 24
        Me.LabelCustomerNo.Text = "Kunden-Nr.:"
        '
        'OK
        '
        Me.OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK.Location = New System.Drawing.Point(359, 181)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(110, 27)
        Me.OK.TabIndex = 23
        Me.OK.Text = "&OK"
        '
        'dlgLicenceInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(481, 220)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.LabelCustomerNameInfo)
        Me.Controls.Add(Me.LabelCustomerNoInfo)
        Me.Controls.Add(Me.LabelCustomerName)
        Me.Controls.Add(Me.LabelCustomerNo)
        Me.Controls.Add(Me.OK)
        Me.Name = "dlgLicenceInfo"
        Me.Text = "Lizenzinformationen"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonReadLicenceFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonGetLicenceBridgingCode As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelCustomerNameInfo As Label
    Friend WithEvents LabelCustomerNoInfo As Label
    Friend WithEvents LabelCustomerName As Label
    Friend WithEvents LabelCustomerNo As Label
    Friend WithEvents OK As Button
End Class
