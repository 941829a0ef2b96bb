Partial Class LanguageForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LanguageMenu As System.Windows.Forms.MainMenu
    Friend WithEvents FileItem As System.Windows.Forms.MenuItem
    Friend WithEvents OpenItem As System.Windows.Forms.MenuItem
    Friend WithEvents NewItem As System.Windows.Forms.MenuItem
    Friend WithEvents Separator1 As System.Windows.Forms.MenuItem
    Friend WithEvents ExitItem As System.Windows.Forms.MenuItem
    Friend WithEvents OptionsItem As System.Windows.Forms.MenuItem
    Friend WithEvents ForeignItem As System.Windows.Forms.MenuItem
    Friend WithEvents EnglishItem As System.Windows.Forms.MenuItem
    Friend WithEvents AboutItem As System.Windows.Forms.MenuItem
    Friend WithEvents WordLabel As System.Windows.Forms.Label
    Friend WithEvents AnswerTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AnswerLabel As System.Windows.Forms.Label
    Friend WithEvents Separator2 As System.Windows.Forms.MenuItem
    Friend WithEvents PercentItem As System.Windows.Forms.MenuItem
    Friend WithEvents PercentLabel As System.Windows.Forms.Label
    Friend WithEvents SubmitButton As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(LanguageForm))
        Me.LanguageMenu = New System.Windows.Forms.MainMenu()
        Me.FileItem = New System.Windows.Forms.MenuItem()
        Me.OpenItem = New System.Windows.Forms.MenuItem()
        Me.NewItem = New System.Windows.Forms.MenuItem()
        Me.Separator1 = New System.Windows.Forms.MenuItem()
        Me.ExitItem = New System.Windows.Forms.MenuItem()
        Me.OptionsItem = New System.Windows.Forms.MenuItem()
        Me.EnglishItem = New System.Windows.Forms.MenuItem()
        Me.ForeignItem = New System.Windows.Forms.MenuItem()
        Me.Separator2 = New System.Windows.Forms.MenuItem()
        Me.PercentItem = New System.Windows.Forms.MenuItem()
        Me.AboutItem = New System.Windows.Forms.MenuItem()
        Me.WordLabel = New System.Windows.Forms.Label()
        Me.AnswerTextBox = New System.Windows.Forms.TextBox()
        Me.AnswerLabel = New System.Windows.Forms.Label()
        Me.PercentLabel = New System.Windows.Forms.Label()
        Me.SubmitButton = New System.Windows.Forms.Button()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        '
        'LanguageMenu
        '
        Me.LanguageMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FileItem, Me.OptionsItem, Me.AboutItem})
        '
        'FileItem
        '
        Me.FileItem.Index = 0
        Me.FileItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.OpenItem, Me.NewItem, Me.Separator1, Me.ExitItem})
        Me.FileItem.Text = "&File"
        '
        'OpenItem
        '
        Me.OpenItem.Index = 0
        Me.OpenItem.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.OpenItem.Text = "&Open List"
        '
        'NewItem
        '
        Me.NewItem.Index = 1
        Me.NewItem.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.NewItem.Text = "&New List"
        '
        'Separator1
        '
        Me.Separator1.Index = 2
        Me.Separator1.Text = "-"
        '
        'ExitItem
        '
        Me.ExitItem.Index = 3
        Me.ExitItem.Text = "&Exit"
        '
        'OptionsItem
        '
        Me.OptionsItem.Index = 1
        Me.OptionsItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.EnglishItem, Me.ForeignItem, Me.Separator2, Me.PercentItem})
        Me.OptionsItem.Text = "&Options"
        '
        'EnglishItem
        '
        Me.EnglishItem.Checked = True
        Me.EnglishItem.Index = 0
        Me.EnglishItem.RadioCheck = True
        Me.EnglishItem.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.EnglishItem.Text = "Show &English Words"
        '
        'ForeignItem
        '
        Me.ForeignItem.Index = 1
        Me.ForeignItem.RadioCheck = True
        Me.ForeignItem.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.ForeignItem.Text = "Show &Foreign Words"
        '
        'Separator2
        '
        Me.Separator2.Index = 2
        Me.Separator2.Text = "-"
        '
        'PercentItem
        '
        Me.PercentItem.Checked = True
        Me.PercentItem.Index = 3
        Me.PercentItem.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.PercentItem.Text = "&Show Percent Correct"
        '
        'AboutItem
        '
        Me.AboutItem.Index = 2
        Me.AboutItem.Text = "&About"
        '
        'WordLabel
        '
        Me.WordLabel.Font = New System.Drawing.Font("Tahoma", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WordLabel.ForeColor = System.Drawing.Color.MidnightBlue
        Me.WordLabel.Location = New System.Drawing.Point(0, 30)
        Me.WordLabel.Name = "WordLabel"
        Me.WordLabel.Size = New System.Drawing.Size(644, 44)
        Me.WordLabel.TabIndex = 0
        Me.WordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AnswerTextBox
        '
        Me.AnswerTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.AnswerTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AnswerTextBox.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnswerTextBox.ForeColor = System.Drawing.Color.DarkMagenta
        Me.AnswerTextBox.Location = New System.Drawing.Point(0, 130)
        Me.AnswerTextBox.Name = "AnswerTextBox"
        Me.AnswerTextBox.Size = New System.Drawing.Size(644, 25)
        Me.AnswerTextBox.TabIndex = 1
        Me.AnswerTextBox.Text = ""
        Me.AnswerTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AnswerTextBox.Visible = False
        '
        'AnswerLabel
        '
        Me.AnswerLabel.Font = New System.Drawing.Font("Tahoma", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnswerLabel.ForeColor = System.Drawing.Color.Green
        Me.AnswerLabel.Location = New System.Drawing.Point(0, 191)
        Me.AnswerLabel.Name = "AnswerLabel"
        Me.AnswerLabel.Size = New System.Drawing.Size(644, 44)
        Me.AnswerLabel.TabIndex = 2
        Me.AnswerLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PercentLabel
        '
        Me.PercentLabel.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentLabel.ForeColor = System.Drawing.Color.MidnightBlue
        Me.PercentLabel.Location = New System.Drawing.Point(0, 330)
        Me.PercentLabel.Name = "PercentLabel"
        Me.PercentLabel.Size = New System.Drawing.Size(644, 44)
        Me.PercentLabel.TabIndex = 3
        Me.PercentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SubmitButton
        '
        Me.SubmitButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SubmitButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubmitButton.Location = New System.Drawing.Point(285, 271)
        Me.SubmitButton.Name = "SubmitButton"
        Me.SubmitButton.TabIndex = 4
        Me.SubmitButton.Text = "Submit"
        Me.SubmitButton.Visible = False
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "Tongue Teacher Files (*.lingo)|*.lingo"
        Me.OpenFileDialog.Title = "Open List"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "lingo"
        Me.SaveFileDialog.Filter = "Tongue Teacher Files (*.lingo)|*.lingo"
        Me.SaveFileDialog.Title = "New List"
        '
        'LanguageForm
        '
        Me.AcceptButton = Me.SubmitButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(644, 405)
        Me.Controls.Add(Me.SubmitButton)
        Me.Controls.Add(Me.PercentLabel)
        Me.Controls.Add(Me.AnswerLabel)
        Me.Controls.Add(Me.AnswerTextBox)
        Me.Controls.Add(Me.WordLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.LanguageMenu
        Me.Name = "LanguageForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tongue Teacher"
        Me.ResumeLayout(False)

    End Sub

End Class
