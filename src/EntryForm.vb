Public Class EntryForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub NextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextButton.Click
        'get both strings (this is connected with the main menu code)
        SharedClass.englishWord = EnglishTextBox.Text
        SharedClass.foreignWord = ForeignTextBox.Text

        'let the program know that the user is not finished
        SharedClass.finished = False

        'make sure that the user doesn't add any blank words
        If EnglishTextBox.Text = "" Or ForeignTextBox.Text = "" Then
            MessageBox.Show("You didn't fill in both text boxes!", _
                "Oops!", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                MessageBoxDefaultButton.Button1)
        Else
            ' The form has no control box, so Next and Done are the only ways to close it.
            Me.Close()
        End If
    End Sub

    Private Sub DoneButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoneButton.Click
        'get both strings (this is connected with the main menu code)
        SharedClass.englishWord = EnglishTextBox.Text
        ' The words and the finished flag are stored before validation, so they change even when a
        ' warning keeps the form open.
        SharedClass.foreignWord = ForeignTextBox.Text

        'let the program know that the user is finished
        SharedClass.finished = True

        ' With no stored pairs, Done never closes. A full pair would be the only word, so at least
        ' two pairs are needed.
        If SharedClass.count = 0 Then 'make sure something was added
            If EnglishTextBox.Text = "" Or ForeignTextBox.Text = "" Then
                MessageBox.Show("You didn't fill in both text boxes!", _
                    "Oops!", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                    MessageBoxDefaultButton.Button1)
            Else
                MessageBox.Show("You only have one word in the list!", _
                    "Oops!", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                    MessageBoxDefaultButton.Button1)
            End If
        ElseIf SharedClass.count = 1 And EnglishTextBox.Text = "" And ForeignTextBox.Text = "" Then
            MessageBox.Show("You only have one word in the list!", _
                "Oops!", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                MessageBoxDefaultButton.Button1)
        ElseIf EnglishTextBox.Text = "" And ForeignTextBox.Text <> "" Or EnglishTextBox.Text <> "" And ForeignTextBox.Text = "" Then
            ' And binds tighter than Or, so this fires only when exactly one box is filled. Two
            ' empty boxes fall through and close.
            MessageBox.Show("You didn't fill in both text boxes!", _
                "Oops!", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                MessageBoxDefaultButton.Button1)
        Else
            Me.Close()
        End If
    End Sub


End Class
