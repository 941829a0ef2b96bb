Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' Each test drives a real LanguageForm through the Driver helpers. The settings lines "True",
''' "True" start it asking English words with the percent shown. StartReadsSettings and
''' ExitRemembersOptions show that a first line of "False" checks ForeignItem and a second "False"
''' leaves PercentItem unchecked.
''' </summary>
Public Class LanguageFormTests
    ' The fourth pair stands after the blank line, so it is never read.
    Private ReadOnly list As String = ListFile("one", "uno", "two", "dos", "three", "tres", "", "four", "cuatro")
    ''' <summary>
    ''' Holds both directions, so a test can look up the answer whether the label shows the English
    ''' or the foreign word.
    ''' </summary>
    Private ReadOnly translations As New Dictionary(Of String, String) From {
        {"one", "uno"}, {"two", "dos"}, {"three", "tres"}, {"uno", "one"}, {"dos", "two"}, {"tres", "three"}}

    ''' <summary>
    ''' Starts with English words and the percent shown, then loads the shared three-pair list
    ''' through the Open List dialog. Answering returns only after the click and its dialog are
    ''' done.
    ''' </summary>
    Private Function Open() As LanguageForm
        Dim form = Start("True", "True")
        Answering(Sub() form.OpenItem.PerformClick(), Pick(list))
        Return form
    End Function

    <Fact>
    Public Sub StartReadsSettings()
        Using form = Start("False", "False")
            ' The menu captions keep their ampersand access-key markers.
            Assert.Equal({"&File", "&Options", "&About"}, form.LanguageMenu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))
            Assert.NotNull(form.Icon)
            Assert.True(form.ForeignItem.Checked)
            Assert.False(form.EnglishItem.Checked)
            Assert.False(form.PercentItem.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub OpenListShowsFirstWord()
        Using form = Open()
            Assert.Contains(form.WordLabel.Text, {"one", "two", "three"})
            Assert.True(form.AnswerTextBox.Visible)
            Assert.True(form.SubmitButton.Visible)
            Assert.Equal("Submit", form.SubmitButton.Text)
            ' With no answers given yet, the percent reads 100%, not 0%.
            Assert.Equal("Correct: 100%", form.PercentLabel.Text)
            ' A last English word with no foreign word is left out of the list.
            Answering(Sub() form.OpenItem.PerformClick(), Pick(ListFile("one", "uno", "two", "dos", "three")))
            ' Three questions over a two-word list run past the end of one round, so the word
            ' shown after wrapping must still come from the new list and never from the old one.
            For i = 1 To 3
                Assert.Contains(form.WordLabel.Text, {"one", "two"})
                Submit(form, translations(form.WordLabel.Text))
                Assert.Equal("Correct!", form.AnswerLabel.Text)
                ' After a graded answer the same button reads Next, and pressing it again moves
                ' on.
                form.SubmitButton.PerformClick()
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CancelledOpenChangesNothing()
        Using form = Open()
            Dim word = form.WordLabel.Text
            Submit(form, "wrong")
            ' Cancel closes the Open List dialog, and no other dialog opens, so only its title
            ' comes back.
            Assert.Equal({"Open List"}, Answering(Sub() form.OpenItem.PerformClick(), Press("Cancel")))
            ' An empty list has nothing to ask, so it changes nothing either.
            Answering(Sub() form.OpenItem.PerformClick(), Pick(ListFile()))
            Assert.Equal(word, form.WordLabel.Text)
            Assert.Equal("Next", form.SubmitButton.Text)
            ' One wrong answer out of one gives 0%, which is kept from before the cancelled and
            ' empty opens.
            Assert.Equal("Correct: 0%", form.PercentLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SubmitGradesAnswer()
        Using form = Open()
            ' Upper-casing the right answer still grades as correct, so the comparison ignores
            ' case.
            Submit(form, translations(form.WordLabel.Text).ToUpper())
            Assert.Equal("Correct!", form.AnswerLabel.Text)
            Assert.Equal(Color.Green, form.AnswerLabel.ForeColor)
            Assert.Equal("Next", form.SubmitButton.Text)
            form.SubmitButton.PerformClick()
            Dim expected = translations(form.WordLabel.Text)
            Submit(form, "wrong")
            ' A wrong answer shows the expected translation in the answer label, in place of
            ' "Correct!".
            Assert.Equal(expected, form.AnswerLabel.Text)
            Assert.Equal(Color.Firebrick, form.AnswerLabel.ForeColor)
            ' One right out of two answers gives 50%.
            Assert.Equal("Correct: 50%", form.PercentLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NextShowsEachWordOnceARound()
        Using form = Start("True", "True")
            ' Several loads and rounds, so that a broken shuffle is all but sure to repeat a word.
            For load = 1 To 4
                ' Each pass reopens the same file, so every load and every round starts a fresh
                ' order.
                Answering(Sub() form.OpenItem.PerformClick(), Pick(list))
                For round = 1 To 2
                    Dim shown As New List(Of String)
                    For i = 1 To 3
                        shown.Add(form.WordLabel.Text)
                        Submit(form, "x")
                        form.SubmitButton.PerformClick()
                        ' After Next, the box and the grading label are cleared and the button
                        ' goes back to Submit.
                        Assert.Equal("", form.AnswerTextBox.Text)
                        Assert.Equal("", form.AnswerLabel.Text)
                        Assert.Equal("Submit", form.SubmitButton.Text)
                    Next
                    ' Sorting the three words shown in a round and matching all three proves each
                    ' word came up exactly once.
                    Assert.Equal({"one", "three", "two"}, shown.OrderBy(Function(w) w))
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub NewListWritesAndQuizzesPairs()
        Dim path = NewPath()
        Using form = Start("True", "True")
            ' The file dialog comes first, then one Word Entry per pair; Done with both boxes
            ' empty ends entry.
            Dim titles = Answering(Sub() form.NewItem.PerformClick(), Pick(path),
                                   Entry("cat", "gato", False), Entry("dog", "perro", False), Entry("", "", True))
            Assert.Equal({"New List", "Word Entry", "Word Entry", "Word Entry"}, titles)
            ' The written file ends with a blank pair after the entered pairs.
            Assert.Equal({"cat", "gato", "dog", "perro", "", ""}, File.ReadAllLines(path))
            Assert.Contains(form.WordLabel.Text, {"cat", "dog"})
            Assert.True(form.SubmitButton.Visible)
            Assert.Equal("Correct: 100%", form.PercentLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DirectionChangesFromNextWord()
        Using form = Open()
            Dim word = form.WordLabel.Text
            ' Changing direction leaves the word on screen unchanged, and its answer is still
            ' graded as before.
            form.ForeignItem.PerformClick()
            Assert.True(form.ForeignItem.Checked)
            Assert.False(form.EnglishItem.Checked)
            Assert.Equal(word, form.WordLabel.Text)
            Submit(form, translations(word))
            Assert.Equal("Correct!", form.AnswerLabel.Text)
            form.SubmitButton.PerformClick()
            ' Only the next word comes from the foreign side.
            Assert.Contains(form.WordLabel.Text, {"uno", "dos", "tres"})
            Submit(form, translations(form.WordLabel.Text))
            Assert.Equal("Correct!", form.AnswerLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PercentItemTogglesRoundedPercent()
        Using form = Start("True", "True")
            form.PercentItem.PerformClick()
            ' Two clicks return the option to its starting state, so the percent still shows.
            form.PercentItem.PerformClick()
            Assert.Equal("Correct: 100%", form.PercentLabel.Text)
            Answering(Sub() form.OpenItem.PerformClick(), Pick(list))
            For Each correct In {True, True, False}
                Submit(form, If(correct, translations(form.WordLabel.Text), "wrong"))
                form.SubmitButton.PerformClick()
            Next
            ' Two right out of three is 66.67%, which shows rounded to 67%.
            Assert.Equal("Correct: 67%", form.PercentLabel.Text)
            form.PercentItem.PerformClick()
            Assert.False(form.PercentItem.Checked)
            ' Unchecking blanks the label, and checking again restores the percent kept meanwhile.
            Assert.Equal("", form.PercentLabel.Text)
            form.PercentItem.PerformClick()
            Assert.True(form.PercentItem.Checked)
            Assert.Equal("Correct: 67%", form.PercentLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsNameAuthorAndLogo()
        Using form = Start("True", "True")
            Dim about As AboutForm = Nothing
            ' A custom answer keeps the About form so that its labels can be read after it has
            ' closed.
            Assert.Equal({"About"}, Answering(Sub() form.AboutItem.PerformClick(),
                                             Sub(f)
                                                 about = CType(f, AboutForm)
                                                 about.OKButton.PerformClick()
                                             End Sub))
            Assert.Equal("Tongue Teacher", about.ProgramNameLabel.Text)
            Assert.Equal("Created by BraviVel", about.AuthorLabel.Text)
            ' The logo is 24-bit; MakeTransparent turns it into a bitmap with alpha.
            Assert.Equal(PixelFormat.Format32bppArgb, about.ProgramLogoPictureBox.Image.PixelFormat)
            ' OK hides the About form.
            Assert.False(about.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ExitRemembersOptions()
        Using form = Start("True", "True")
            form.ForeignItem.PerformClick()
            form.PercentItem.PerformClick()
            form.ExitItem.PerformClick()
            ' Exit hides the form and writes the current options.
            Assert.False(form.Visible)
        End Using
        ' Both toggled options come back as "False", one per line.
        Assert.Equal({"False", "False"}, File.ReadAllLines(Application.StartupPath & "/settings.dat"))
        ' Start with no lines reuses the settings file that Exit left.
        Using form = Start()
            Assert.True(form.ForeignItem.Checked)
            Assert.False(form.PercentItem.Checked)
        End Using
    End Sub
End Class
