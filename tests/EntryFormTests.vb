Public Class EntryFormTests
    <Fact>
    Public Sub EntryChecksWarnUntilListIsDone()
        Using form = Start("True", "True")
            Dim titles = Answering(Sub() form.NewItem.PerformClick(), Pick(NewPath()),
                                   Entry("cat", "", False), Press("OK"),
                                   Entry("cat", "gato", True), Press("OK"),
                                   Entry("", "", True), Press("OK"),
                                   Entry("cat", "gato", False),
                                   Entry("", "", True), Press("OK"),
                                   Entry("dog", "", True), Press("OK"),
                                   Entry("dog", "perro", False),
                                   Entry("", "", True))
            ' Next with a box empty; Done on the first pair, filled and empty; Done with both boxes
            ' empty after one pair; Done with one box filled; Done with both empty after two pairs.
            Assert.Equal({"New List", "Word Entry", "Oops!", "Word Entry", "Oops!", "Word Entry", "Oops!",
                          "Word Entry", "Word Entry", "Oops!", "Word Entry", "Oops!", "Word Entry",
                          "Word Entry"}, titles)
            Assert.Contains(form.WordLabel.Text, {"cat", "dog"})
        End Using
    End Sub
End Class
