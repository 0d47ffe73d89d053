<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InternalFunctions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InternalFunctions))
        Me.HoldData = New System.Windows.Forms.CheckBox()
        Me.ButtonDataSet = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'HoldData
        '
        Me.HoldData.AutoSize = True
        Me.HoldData.Location = New System.Drawing.Point(116, 152)
        Me.HoldData.Name = "HoldData"
        Me.HoldData.Size = New System.Drawing.Size(79, 19)
        Me.HoldData.TabIndex = 4
        Me.HoldData.Text = "Hold Data"
        Me.HoldData.UseVisualStyleBackColor = True
        '
        'ButtonDataSet
        '
        Me.ButtonDataSet.Location = New System.Drawing.Point(84, 58)
        Me.ButtonDataSet.Name = "ButtonDataSet"
        Me.ButtonDataSet.Size = New System.Drawing.Size(153, 35)
        Me.ButtonDataSet.TabIndex = 3
        Me.ButtonDataSet.Text = "DataSet"
        Me.ButtonDataSet.UseVisualStyleBackColor = True
        '
        'InternalFunctions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 229)
        Me.Controls.Add(Me.HoldData)
        Me.Controls.Add(Me.ButtonDataSet)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "InternalFunctions"
        Me.Text = "Interne Funktionen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents HoldData As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonDataSet As System.Windows.Forms.Button
End Class
