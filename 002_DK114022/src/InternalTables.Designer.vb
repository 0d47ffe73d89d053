<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InternalTables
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InternalTables))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cbxTables = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButtonGridToExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonExportToExcel = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 39)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1240, 537)
        Me.DataGridView1.TabIndex = 9
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cbxTables, Me.ToolStripButtonGridToExcel, Me.ToolStripButtonExportToExcel})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1240, 39)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cbxTables
        '
        Me.cbxTables.Name = "cbxTables"
        Me.cbxTables.Size = New System.Drawing.Size(300, 39)
        '
        'ToolStripButtonGridToExcel
        '
        Me.ToolStripButtonGridToExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonGridToExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonGridToExcel.Name = "ToolStripButtonGridToExcel"
        Me.ToolStripButtonGridToExcel.Size = New System.Drawing.Size(23, 36)
        Me.ToolStripButtonGridToExcel.Text = "ToolStripButton1"
        Me.ToolStripButtonGridToExcel.ToolTipText = "Exportiert die Daten nach Excel"
        '
        'ToolStripButtonExportToExcel
        '
        Me.ToolStripButtonExportToExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonExportToExcel.Image = CType(resources.GetObject("ToolStripButtonExportToExcel.Image"), System.Drawing.Image)
        Me.ToolStripButtonExportToExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonExportToExcel.Name = "ToolStripButtonExportToExcel"
        Me.ToolStripButtonExportToExcel.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonExportToExcel.Text = "ToolStripButton1"
        '
        'InternalTables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1240, 576)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "InternalTables"
        Me.Text = "InternalTables"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents cbxTables As ToolStripComboBox
    Friend WithEvents ToolStripButtonGridToExcel As ToolStripButton
    Friend WithEvents ToolStripButtonExportToExcel As ToolStripButton
End Class
