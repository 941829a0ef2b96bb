Partial Public Class EntryForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents EnglishTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EnglishLabel As System.Windows.Forms.Label
    Friend WithEvents DoneButton As System.Windows.Forms.Button
    Friend WithEvents ForeignLabel As System.Windows.Forms.Label
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents ForeignTextBox As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.EnglishTextBox = New System.Windows.Forms.TextBox
        Me.EnglishLabel = New System.Windows.Forms.Label
        Me.ForeignLabel = New System.Windows.Forms.Label
        Me.DoneButton = New System.Windows.Forms.Button
        Me.NextButton = New System.Windows.Forms.Button
        Me.ForeignTextBox = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'EnglishTextBox
        '
        Me.EnglishTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EnglishTextBox.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnglishTextBox.Location = New System.Drawing.Point(32, 41)
        Me.EnglishTextBox.Name = "EnglishTextBox"
        Me.EnglishTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.EnglishTextBox.Size = New System.Drawing.Size(115, 24)
        Me.EnglishTextBox.TabIndex = 1
        Me.EnglishTextBox.Text = ""
        Me.EnglishTextBox.WordWrap = False
        '
        'EnglishLabel
        '
        Me.EnglishLabel.AutoSize = True
        Me.EnglishLabel.Location = New System.Drawing.Point(32, 21)
        Me.EnglishLabel.Name = "EnglishLabel"
        Me.EnglishLabel.Size = New System.Drawing.Size(70, 17)
        Me.EnglishLabel.TabIndex = 0
        Me.EnglishLabel.Text = "&English Word"
        '
        'ForeignLabel
        '
        Me.ForeignLabel.AutoSize = True
        Me.ForeignLabel.Location = New System.Drawing.Point(164, 21)
        Me.ForeignLabel.Name = "ForeignLabel"
        Me.ForeignLabel.Size = New System.Drawing.Size(72, 17)
        Me.ForeignLabel.TabIndex = 2
        Me.ForeignLabel.Text = "&Foreign Word"
        '
        'DoneButton
        '
        Me.DoneButton.Location = New System.Drawing.Point(76, 102)
        Me.DoneButton.Name = "DoneButton"
        Me.DoneButton.TabIndex = 4
        Me.DoneButton.Text = "&Done"
        '
        'NextButton
        '
        Me.NextButton.Location = New System.Drawing.Point(160, 102)
        Me.NextButton.Name = "NextButton"
        Me.NextButton.TabIndex = 5
        Me.NextButton.Text = "&Next ->"
        '
        'ForeignTextBox
        '
        Me.ForeignTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ForeignTextBox.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeignTextBox.Location = New System.Drawing.Point(163, 41)
        Me.ForeignTextBox.Name = "ForeignTextBox"
        Me.ForeignTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ForeignTextBox.Size = New System.Drawing.Size(115, 24)
        Me.ForeignTextBox.TabIndex = 3
        Me.ForeignTextBox.Text = ""
        Me.ForeignTextBox.WordWrap = False
        '
        'EntryForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(311, 147)
        Me.ControlBox = False
        Me.Controls.Add(Me.ForeignTextBox)
        Me.Controls.Add(Me.NextButton)
        Me.Controls.Add(Me.DoneButton)
        Me.Controls.Add(Me.ForeignLabel)
        Me.Controls.Add(Me.EnglishLabel)
        Me.Controls.Add(Me.EnglishTextBox)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "EntryForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Word Entry"
        Me.ResumeLayout(False)

    End Sub

End Class
