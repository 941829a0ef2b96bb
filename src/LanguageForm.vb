Imports System.IO

Public Class LanguageForm
    Inherits System.Windows.Forms.Form

    'Array holding the word list
    Dim wordList(,) As String
    'String holding the current answer
    Dim answer As String
    'Array holding the order in which the words are presented
    Dim wordOrder() As Integer
    'Integers holding the number of the last word and the number
    'of the current word
    Dim lastWord, currentWord As Integer
    'Numbers holding the form's answer stats
    Dim numberCorrect, numberAsked As Integer
    'Integers holding the first and second languages being used
    Dim language1, count, count2 As Integer
    ''' <summary>
    ''' language1 defaults to 0, so English is shown and the foreign word is expected. This matches
    ''' EnglishItem being checked in the designer.
    ''' </summary>
    Dim language2 As Integer = 1
    'Boolean for checking if a word has been already used
    Dim alreadyUsed As Boolean
    'Booleans holding menu selection values
    Dim englishSelected, showPercentage As Boolean

    ''' <summary>
    ''' The button's caption is the state flag: "Submit" grades the typed answer and "Next" moves
    ''' on, so changing the caption text breaks the toggle. The comparison ignores case but not
    ''' spaces.
    ''' </summary>
    Private Sub SubmitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitButton.Click
        'Forces the focus back to the answer textbox if it
        'has changed
        AnswerTextBox.Focus()
        'If current button text is submit then ...
        If SubmitButton.Text = "Submit" Then
            'Adds 1 to the number asked variable
            numberAsked = numberAsked + 1
            'Makes the answer textbox ReadOnly
            AnswerTextBox.ReadOnly = True
            'If the text in the answer textbox is equal to the
            'answer then ...
            If AnswerTextBox.Text.ToLower() = answer.ToLower() Then
                'Makes the answer label say "Correct!" and be colored
                'Green
                AnswerLabel.Text = "Correct!"
                AnswerLabel.ForeColor = Color.Green
                'Adds 1 to the number correct variable
                numberCorrect = numberCorrect + 1
                'If the percent item is checked then ...
                If PercentItem.Checked = True Then
                    'Update the percent correct
                    PercentLabel.Text = "Correct: " & _
                      Math.Round((numberCorrect / numberAsked) * 100) & "%"
                End If
            'If the text in the answer textbox is not equal to the
            'answer then ...
            Else
                'Makes the answer label say the answer and be colored
                'Firebrick
                AnswerLabel.Text = answer
                AnswerLabel.ForeColor = Color.Firebrick
                'If the percent item is checked then ...
                If PercentItem.Checked = True Then
                    'Update the percent correct
                    PercentLabel.Text = "Correct: " & _
                      Math.Round((numberCorrect / numberAsked) * 100) & "%"
                End If
            End If
            'Makes the button's text say next
            SubmitButton.Text = "Next"
        'If current button text is next then ...
        Else
            'Checks if the form has not reached the last word yet
            If currentWord <> lastWord Then
                'Advances the word by one
                currentWord = currentWord + 1
            'Randomizes the queue if past last word
            Else
                'Declares and initializes a new instance of the random class
                Dim rand As New Random
                'Initializes a for...next statement to loop through the array
                For count = 0 To wordList.Length / 2 - 1
                    'Sets the already used boolean to false
                    alreadyUsed = False
                    'Sets the position (count) in the wordOrder array to random numbers
                    wordOrder(count) = rand.Next(0, wordList.Length / 2)
                    'Checks if the loop is past the first execution yet
                    If count <> 0 Then
                        'Initializes second for...next loop checking 
                        'against the current word
                        For count2 = 0 To count - 1
                            'Checks if the word in the current position is equal
                            'to any of the previous words
                            If wordOrder(count) = wordOrder(count2) Then
                                'Sets the already used word to equal true
                                alreadyUsed = True
                            End If
                        Next
                    End If
                    'Checks if the word is already used, if it is then loop
                    'again for the current position
                    If alreadyUsed = True Then
                        ' Decrementing the loop counter makes Next land on the same slot again, so
                        ' a slot is redrawn until it gets an index not used earlier. With 5 words,
                        ' the last slot keeps drawing until it hits the one unused value, which is
                        ' 1 chance in 5 per draw.
                        count = count - 1
                    End If
                Next
                'Advances the word to zero so the queue starts again
                currentWord = 0
            End If
            'Sets the word label text
            WordLabel.Text = wordList(language1, wordOrder(currentWord))
            'Sets the variable answer to what the answer is
            answer = wordList(language2, wordOrder(currentWord))
            'Sets the text in the answer textbox to null
            AnswerTextBox.Text = ""
            'Sets the answer textbox ReadOnly to false
            AnswerTextBox.ReadOnly = False
            'Sets the text in the answer label to nothing
            AnswerLabel.Text = ""
            'Sets the button text to Submit
            SubmitButton.Text = "Submit"
        End If
    End Sub

    ''' <summary>
    ''' Sends focus back to the text box so typing always goes there. Enter still reaches the button
    ''' because it is the form's AcceptButton.
    ''' </summary>
    Private Sub SubmitButton_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitButton.GotFocus
        'Sets the focus to the answer textbox when the submit button receives it
        AnswerTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Loads a list with one word per line, stopping at the first blank line or the end of the
    ''' file. It shuffles the order, shows the first word and resets the score.
    ''' </summary>
    Private Sub OpenItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenItem.Click
        'Checks if the open dialog has been canceled and if not then ...
        OpenFileDialog.ShowDialog()
        ' A cancelled dialog is detected only by an empty FileName. This depends on FileName being
        ' cleared after every load.
        If OpenFileDialog.FileName <> "" Then
            'Opens a new file "open" object, declares a random variable,
            'and sets count equal to zero
            Dim rand As Random
            Dim inFile As StreamReader = File.OpenText(OpenFileDialog.FileName)
            ' count is a form-level field also used by the shuffle loops, so it must be reset
            ' here. It ends one higher than the number of words read, because the read that stops
            ' the loop is counted too. That read is a blank line or the end of the file, where
            ' ReadLine's Nothing compares equal to "" in Visual Basic.
            count = 0
            'Declares and names a new "line of text" variable for each line read on the file
            Dim LineOfText As String
            'Initializes a do...while loop to see how many lines the open file
            'has
            Do
                'Reads in one line of the txt file and puts it in LineOfText
                LineOfText = inFile.ReadLine()
                'Adds one to the count
                count = count + 1
            Loop Until LineOfText = ""
            ' With no full pair there is nothing to ask, so the list shown stays as it was.
            If count < 3 Then
                inFile.Close()
                OpenFileDialog.FileName = ""
                Exit Sub
            End If
            'Redims the arrays to the size of the list
            ReDim wordList(1, (count - 1) \ 2 - 1)
            ' A list of 5 pairs gives count = 11, so (11 - 1) \ 2 - 1 = 4 and both arrays get
            ' upper bound 4, matching wordList above. Integer division leaves out a last English
            ' word that has no foreign word.
            ReDim wordOrder((count - 1) \ 2 - 1)
            'Closes the init file and reopens it
            inFile.Close()
            ' Reopened so the second pass starts again at the first line. The first pass only
            ' sized the arrays.
            inFile = File.OpenText(OpenFileDialog.FileName)
            'Sets count and count2 to zero
            count = 0
            count2 = 0
            'Sets the linetext variable equal to the first line of the text file
            LineOfText = inFile.ReadLine()
            'Initializes a do...while loop to assign the data to the array
            Do
                'Checks if the current line is a line containing an english word
                If count Mod 2 = 0 Then
                    ' Even lines go to column 0 and odd lines to column 1, so the file must
                    ' alternate English word, foreign word.
                    wordList(0, count2) = LineOfText
                'If the current line contains a foreign word, assign it to the array
                Else
                    wordList(1, count2) = LineOfText
                    ' The pair index advances only after the foreign word, so both words of a pair
                    ' share one index.
                    count2 = count2 + 1
                End If
                count = count + 1
                'Sets the line of text variable appropriately
                LineOfText = inFile.ReadLine()
            Loop Until LineOfText = "" Or count2 = wordOrder.Length
            'Closes the file
            inFile.Close()
            'Instantiates new random class and initializes a for...next
            'loop which initializes the queue
            rand = New Random()
            'Initializes a for...next statement to loop through the array
            For count = 0 To wordOrder.Length - 1
                'Sets the already used boolean to false
                alreadyUsed = False
                'Sets the position (count) in the wordOrder array to a random
                'number
                wordOrder(count) = rand.Next(0, wordOrder.Length)
                'Checks if the loop is past the first execution yet
                If count <> 0 Then
                    'Initializes second for...next loop checking against the
                    'current word
                    For count2 = 0 To count - 1
                        'Checks if the word in the current position is equal to
                        'any of the previous words
                        If wordOrder(count) = wordOrder(count2) Then
                            'Sets the already used word to equal true
                            alreadyUsed = True
                        End If
                    Next
                End If
                'Checks if the word is already used, if it is then loop again
                'for the current position
                If alreadyUsed = True Then
                    ' Same redraw as in the Submit shuffle: the slot is retried until its index is
                    ' unused, so wordOrder ends as a permutation of 0 to wordOrder.Length - 1.
                    count = count - 1
                End If
            Next
            'Shows the first word to translate in the wordList
            WordLabel.Text = wordList(language1, wordOrder(0))
            'Sets the number of the last word, the number of the current 
            'word; and the numbers of words asked and numbers of words correct;
            'to appropriate values
            lastWord = wordOrder.Length - 1
            ' Score and position restart for every newly loaded list.
            currentWord = 0
            numberCorrect = 0
            numberAsked = 0
            'Sets the variable answer to what the answer is
            answer = wordList(language2, wordOrder(currentWord))
            'Resets the initial filename
            OpenFileDialog.FileName = ""
            'Sets the text in the answer textbox to visible
            AnswerTextBox.Visible = True
            'Sets the text in the answer textbox to null
            AnswerTextBox.Text = ""
            'Sets the answer textbox ReadOnly to false
            AnswerTextBox.ReadOnly = False
            'Forces the focus to the answer textbox
            AnswerTextBox.Focus()
            'Sets the text in the answer label to nothing
            AnswerLabel.Text = ""
            'Sets the submit button and its text to visible and
            'to submit respectively
            SubmitButton.Visible = True
            ' Returns the button to grading mode, so the first click checks an answer rather than
            ' skipping the word.
            SubmitButton.Text = "Submit"
            'If the percent item is checked then ...
            If PercentItem.Checked = True Then
                'Update the percent correct
                PercentLabel.Text = "Correct: 100%"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Collects pairs from EntryForm dialogs into a new file, then loads that file as a list.
    ''' </summary>
    Private Sub NewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewItem.Click
        'Checks if the save file dialog has been canceled and if not then ...
        SaveFileDialog.ShowDialog()
        If SaveFileDialog.FileName <> "" Then
            'Opens a new file "write" object, declares a random variable,
            'and sets the shared count equal to zero
            Dim rand As Random
            ' CreateText replaces any existing file of that name.
            Dim outFile As StreamWriter = File.CreateText(SaveFileDialog.FileName)
            SharedClass.count = 0
            'Initializes a do...while loop that calls up a new EntryForm
            'dialog which then returns the words as SharedClass variables
            'I then record the variables into the file until "finished"
            'is set to true
            Dim newEntry As EntryForm
            ' The loop tests at the end, so at least one pair is written. The pair from the dialog
            ' that sets finished is written as well.
            Do
                newEntry = New EntryForm
                newEntry.ShowDialog()
                outFile.WriteLine(SharedClass.englishWord)
                outFile.WriteLine(SharedClass.foreignWord)
                ' Incremented once for every pair written to the file.
                SharedClass.count = SharedClass.count + 1
            Loop Until SharedClass.finished = True
            'Closes the file
            outFile.Close()
            'Cloned code from open button, not commented
            Dim inFile As StreamReader = File.OpenText(SaveFileDialog.FileName)
            ' From here on, the list is read back from the new file exactly as in OpenItem_Click.
            count = 0
            Dim LineOfText As String
            Do
                LineOfText = inFile.ReadLine()
                count = count + 1
            Loop Until LineOfText = ""
            ReDim wordList(1, ((count - 1) / 2) - 1)
            ReDim wordOrder(((count - 1) / 2) - 1)
            inFile.Close()
            inFile = File.OpenText(SaveFileDialog.FileName)
            count = 0
            count2 = 0
            LineOfText = inFile.ReadLine()
            Do
                If count Mod 2 = 0 Then
                    wordList(0, count2) = LineOfText
                Else
                    wordList(1, count2) = LineOfText
                    count2 = count2 + 1
                End If
                count = count + 1
                LineOfText = inFile.ReadLine()
            Loop Until LineOfText = ""
            inFile.Close()
            rand = New Random()
            For count = 0 To wordOrder.Length - 1
                alreadyUsed = False
                wordOrder(count) = rand.Next(0, wordOrder.Length)
                If count <> 0 Then
                    For count2 = 0 To count - 1
                        If wordOrder(count) = wordOrder(count2) Then
                            alreadyUsed = True
                        End If
                    Next
                End If
                If alreadyUsed = True Then
                    ' Redraws this slot until its index is unused, as in OpenItem_Click.
                    count = count - 1
                End If
            Next
            WordLabel.Text = wordList(language1, wordOrder(0))
            lastWord = wordOrder.Length - 1
            currentWord = 0
            numberCorrect = 0
            numberAsked = 0
            answer = wordList(language2, wordOrder(currentWord))
            OpenFileDialog.FileName = ""
            AnswerTextBox.Visible = True
            AnswerTextBox.Text = ""
            AnswerTextBox.ReadOnly = False
            AnswerTextBox.Focus()
            AnswerLabel.Text = ""
            SubmitButton.Visible = True
            SubmitButton.Text = "Submit"
            If PercentItem.Checked = True Then
                PercentLabel.Text = "Correct: 100%"
            End If
        End If
        'Resets the initial filename
        SaveFileDialog.FileName = ""
    End Sub

    ''' <summary>
    ''' The check mark is toggled by hand here, and the label is cleared or recalculated to match
    ''' it.
    ''' </summary>
    Private Sub PercentItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PercentItem.Click
        'If percent item is checked then ...
        If PercentItem.Checked = True Then
            'Uncheck it and set text in percent label to vbNullString
            PercentItem.Checked = False
            PercentLabel.Text = ""
        'If percent item is unchecked then ...
        Else
            'Check it and update the percent correct
            PercentItem.Checked = True
            'If the number asked is zero then just set the percent to
            'one hundred
            If numberAsked = 0 Then
                ' With nothing asked, 0 / 0 would give NaN and show "NaN%", so 100% is shown
                ' instead.
                PercentLabel.Text = "Correct: 100%"
            'Otherwise, update the percent correct normally
            Else
                ' Math.Round rounds halves to even, so 1 of 8 correct (12.5) shows 12%.
                PercentLabel.Text = "Correct: " & _
                    Math.Round((numberCorrect / numberAsked) * 100) & "%"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the item is unchecked, so clicking an already checked item does nothing.
    ''' </summary>
    Private Sub EnglishItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishItem.Click
        'If english item is unchecked then ...
        If EnglishItem.Checked = False Then
            'Check it, uncheck foreign item, and set language1 to the english
            'column and language2 to the foreign column of the word list
            EnglishItem.Checked = True
            ' Only the columns change here. The word already shown and its answer keep their old
            ' direction until the next word.
            ForeignItem.Checked = False
            language1 = 0
            language2 = 1
        End If
    End Sub

    Private Sub ForeignItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForeignItem.Click
        'If foreign item is unchecked then ...
        If ForeignItem.Checked = False Then
            'Check it, uncheck english item, and set language1 to the foreign
            'column and language2 to the english column of the word list
            ForeignItem.Checked = True
            ' As in EnglishItem_Click, the swap takes effect from the next word.
            EnglishItem.Checked = False
            language1 = 1
            language2 = 0
        End If
    End Sub

    Private Sub AboutItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutItem.Click
        'Initializes a new instance of the about form
        Dim about As New AboutForm
        ' Opened modally, so the main form waits until it closes.
        about.ShowDialog()
    End Sub

    Private Sub ExitItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitItem.Click
        'Closes the program
        Close()
    End Sub

    ''' <summary>
    ''' settings.dat must exist in the startup folder with two lines, written by the Closing
    ''' handler.
    ''' </summary>
    Private Sub LanguageForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Opens a new file "read" object
        Dim inFile As StreamReader = File.OpenText(Application.StartupPath & "/settings.dat")
        'Initializes the menu check mark values
        englishSelected = CBool(inFile.ReadLine)
        ' CBool accepts "True" or "False". A true value leaves the designer's checked state as it
        ' is.
        showPercentage = CBool(inFile.ReadLine)
        'Closes the file
        inFile.Close()
        'If english selected is false then ...
        If englishSelected = False Then
            'Sets the english checkbox to false, the foreign checkbox to
            'true, the first language column to one, and the second
            'language column to zero
            EnglishItem.Checked = False
            ' Mirrors ForeignItem_Click so a saved foreign setting starts the form in that mode.
            ForeignItem.Checked = True
            language1 = 1
            language2 = 0
        End If
        'If show percent is false then ...
        If showPercentage = False Then
            'Sets the show percent checkbox to false
            PercentItem.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Writes exactly two lines, in the order LanguageForm_Load reads them: English shown, then
    ''' percent shown.
    ''' </summary>
    Private Sub LanguageForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'Opens a new file "write" object
        Dim outFile As StreamWriter = File.CreateText(Application.StartupPath & "/settings.dat")
        'If the english checkbox is checked then ...
        If EnglishItem.Checked = True Then
            'Write true for english value in menu
            outFile.WriteLine("True")
        'If the english checkbox is unchecked then ...
        Else
            'Write false for english value in menu
            outFile.WriteLine("False")
        End If
        'If the show percent checkbox is checked then ...
        If PercentItem.Checked = True Then
            'Write true for show percent value in menu
            outFile.WriteLine("True")
        'If the show percent checkbox is unchecked then ...
        Else
            'Write false for show percent value in menu
            outFile.WriteLine("False")
        End If
        'Close the file
        outFile.Close()
    End Sub

End Class
