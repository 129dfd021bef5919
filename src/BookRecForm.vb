''' <summary>
''' Lists each reader from Matrix.Rows in lstReaders and passes each button click straight to its
''' Engine routine. Load fills Books and the matrix before listing, since ListReaders reads
''' Matrix.Rows.
''' </summary>
Public Class BookRecForm

    Private Sub BookRecForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        Books.LoadEntries()
        Matrix.LoadMatrix()
        ListReaders()

    End Sub

    Friend Sub ListReaders()

        ' Each reader takes two list lines, title then scores, so list indexes 2k and 2k + 1 are row k.
        For Each row As MatrixRow In Matrix.Rows
            ' Exiting at the first untitled row, rather than skipping it, leaves later rows
            ' unlisted and keeps the two-lines-per-row indexing aligned.
            If row.Title Is Nothing Then Exit For
            lstReaders.Items.Add(row.Title)
            lstReaders.Items.Add(String.Join(" ", row.Scores))
        Next

    End Sub

    Private Sub btnDisplayRecommendations_Click(sender As Object, e As EventArgs) Handles btnDisplayRecommendations.Click
        Engine.DisplayRecommendations()
    End Sub

    Private Sub btnBookSimilarity_Click(sender As Object, e As EventArgs) Handles btnBookSimilarity.Click
        Engine.BookSimilarity()
    End Sub

    Private Sub btnComputeScores_Click(sender As Object, e As EventArgs) Handles btnComputeScores.Click
        Engine.ComputeScores()
    End Sub

End Class
