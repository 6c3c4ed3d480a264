<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPoll = New System.Windows.Forms.Label()
        Me.nmUpDnPoll = New System.Windows.Forms.NumericUpDown()
        Me.ckbxDataFile = New System.Windows.Forms.CheckBox()
        Me.buttonDataFile = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.nmUpDnPoll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPoll
        '
        Me.lblPoll.AutoSize = True
        Me.lblPoll.Location = New System.Drawing.Point(12, 16)
        Me.lblPoll.Name = "lblPoll"
        Me.lblPoll.Size = New System.Drawing.Size(134, 13)
        Me.lblPoll.TabIndex = 0
        Me.lblPoll.Text = "Poll interval (seconds):"
        '
        'nmUpDnPoll
        '
        Me.nmUpDnPoll.Location = New System.Drawing.Point(160, 14)
        Me.nmUpDnPoll.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nmUpDnPoll.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmUpDnPoll.Name = "nmUpDnPoll"
        Me.nmUpDnPoll.Size = New System.Drawing.Size(60, 20)
        Me.nmUpDnPoll.TabIndex = 1
        Me.nmUpDnPoll.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'ckbxDataFile
        '
        Me.ckbxDataFile.AutoSize = True
        Me.ckbxDataFile.Enabled = False
        Me.ckbxDataFile.Location = New System.Drawing.Point(15, 50)
        Me.ckbxDataFile.Name = "ckbxDataFile"
        Me.ckbxDataFile.Size = New System.Drawing.Size(99, 17)
        Me.ckbxDataFile.TabIndex = 2
        Me.ckbxDataFile.Text = "Write data file"
        Me.ckbxDataFile.UseVisualStyleBackColor = True
        '
        'buttonDataFile
        '
        Me.buttonDataFile.Location = New System.Drawing.Point(148, 46)
        Me.buttonDataFile.Name = "buttonDataFile"
        Me.buttonDataFile.Size = New System.Drawing.Size(72, 23)
        Me.buttonDataFile.TabIndex = 3
        Me.buttonDataFile.Text = "Data File..."
        Me.buttonDataFile.UseVisualStyleBackColor = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Title = "Data file"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(236, 84)
        Me.Controls.Add(Me.buttonDataFile)
        Me.Controls.Add(Me.ckbxDataFile)
        Me.Controls.Add(Me.nmUpDnPoll)
        Me.Controls.Add(Me.lblPoll)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        CType(Me.nmUpDnPoll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents lblPoll As System.Windows.Forms.Label
    Friend WithEvents nmUpDnPoll As System.Windows.Forms.NumericUpDown
    Friend WithEvents ckbxDataFile As System.Windows.Forms.CheckBox
    Friend WithEvents buttonDataFile As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

End Class
