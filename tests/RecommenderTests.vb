Imports Xunit
Imports AddressBook.RecommenderData

Public Class RecommenderTests

    ' BookRecForm's Load stops at the ResourceLookup stand-in in LoadMatrix, so the readers, their
    ' scores and the books are filled in here before the rest of Load lists the readers, and the
    ' routines are called as the form's buttons call them.
    Private Shared Function FormWithRatings(ParamArray ratings()() As Integer) As Global.AddressBook.BookRecForm
        Dim form = Global.AddressBook.My.Forms.BookRecForm
        ReDim Matrix.Rows(85)
        For row = 0 To 85
            Matrix.Rows(row).Title = "Reader " & row
            ReDim Matrix.Rows(row).Scores(55)
            If row < ratings.Length Then ratings(row).CopyTo(Matrix.Rows(row).Scores, 0)
        Next
        form.ListReaders()
        ReDim Books.Entries(55)
        For book = 0 To 55
            Books.Entries(book).Name = "Book " & book
        Next
        Return form
    End Function

    <Fact>
    Public Sub LoadEntriesSplitsCodeAndName()
        Books.LoadEntries()
        Assert.Equal("B1", Books.Entries(0).Code)
        Assert.Equal("Pride and Prejudice", Books.Entries(0).Name)
    End Sub

    <Fact>
    Public Sub BookSimilarityListsTheFivesOfTheMostSimilarReader()
        Using form = FormWithRatings({}, {5, 3}, {5, 1, 5, 5}, {1, 0, 0, 0, 5})
            ' Index 3 is the score line of reader 1.
            form.lstReaders.SelectedIndex = 3
            ' The first book listed has a cover due, and the covers' folder is a hidden string.
            Assert.Throws(Of NotSupportedException)(Sub() Engine.BookSimilarity())
            Assert.Equal("Reader 1", form.lblName.Text)
            Assert.Equal("Reader 2 &  28", form.lblSimilar.Text)
            Assert.Equal({"Book 2", "Book 3"}, form.lstRecPerson.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub ComputeScoresListsUnreadBooksScoringOver2000()
        Dim reader = {5, 5, 5, 5}
        Dim other = {5, 5, 5, 5, 5, 1}
        Using form = FormWithRatings({}, {}, reader, other, other, other, other, other)
            form.lstReaders.SelectedIndex = 4
            Engine.ComputeScores()
            Engine.ComputeScores()
            Assert.Equal({"Book 4"}, form.lstRecPerson.Items.Cast(Of String))
        End Using
    End Sub

End Class
