Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts LanguageForm as the program does and answers its modal dialogs as a user would. Under Mono
''' each dialog is a form in Application.OpenForms, so a timer started before the click answers it.
''' </summary>
Module Driver
    ''' <summary>Writes the given lines to settings.dat beside the running exe, if any, then shows the form.</summary>
    Function Start(ParamArray settings As String()) As LanguageForm
        If settings.Length > 0 Then File.WriteAllLines(Application.StartupPath & "/settings.dat", settings)
        Dim form As New LanguageForm
        form.Show()
        Return form
    End Function

    ''' <summary>Writes a list file with the given lines and returns its path.</summary>
    Function ListFile(ParamArray lines As String()) As String
        Dim path = NewPath()
        File.WriteAllLines(path, lines)
        Return path
    End Function

    Function NewPath() As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".lingo")
    End Function

    ''' <summary>
    ''' Runs the click and gives each dialog that opens meanwhile the next answer. Returns the titles
    ''' of the dialogs answered; an unexpected dialog is closed and its title is returned too.
    ''' </summary>
    Function Answering(click As Action, ParamArray answers As Action(Of Form)()) As List(Of String)
        Dim waiting As New Queue(Of Action(Of Form))(answers)
        Dim titles As New List(Of String)
        Dim answered As Form = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim top = Application.OpenForms(Application.OpenForms.Count - 1)
                If top Is answered OrElse Not top.Visible OrElse TypeOf top Is LanguageForm Then Return
                answered = top
                titles.Add(top.Text)
                Dim answer As Action(Of Form) = If(waiting.Count > 0, waiting.Dequeue(), Sub(f) f.Close())
                top.BeginInvoke(answer, top)
            End Sub
        timer.Start()
        Try
            click()
        Finally
            timer.Dispose()
        End Try
        Return titles
    End Function

    ''' <summary>Presses the button with this caption.</summary>
    Function Press(caption As String) As Action(Of Form)
        Return Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = caption).PerformClick()
    End Function

    ''' <summary>Types the path as the file name of a file dialog, then presses Open or Save.</summary>
    Function Pick(path As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   CType(f.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Fills in a Word Entry dialog, then presses Done or Next.</summary>
    Function Entry(english As String, foreign As String, done As Boolean) As Action(Of Form)
        Return Sub(f)
                   Dim form = CType(f, EntryForm)
                   form.EnglishTextBox.Text = english
                   form.ForeignTextBox.Text = foreign
                   If done Then form.DoneButton.PerformClick() Else form.NextButton.PerformClick()
               End Sub
    End Function

    ''' <summary>Types the answer and presses Submit.</summary>
    Sub Submit(form As LanguageForm, answer As String)
        form.AnswerTextBox.Text = answer
        form.SubmitButton.PerformClick()
    End Sub
End Module
