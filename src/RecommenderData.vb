''' <summary>
''' Loads a reader-by-book rating table and a list of book names from text files into module-wide
''' structures, then uses them to fill recommendation controls on BookRecForm.
''' MatrixLoader.LoadMatrix fills Matrix.Rows with one row per reader, and BookLoader.LoadEntries
''' fills Books.Entries with one name per book, so score column k pairs with Entries(k). Both
''' loaders must run before any Recommender method, because those methods index these arrays
''' directly. Each Recommender method takes the reader from the list selection, then offers either
''' the top-averaged unread book, the five-star books of the most similar reader, or books with a
''' high similarity-weighted score. RowIndex, ColumnIndex and FilePath are shared scratch and loop
''' counters for all of these, so their values mean nothing between calls.
''' </summary>
Module RecommenderData

    Public Matrix As MatrixLoader
    Public Books As BookLoader
    Public Engine As Recommender

    Public RowIndex As Integer
    Public ColumnIndex As Integer
    Public FilePath As String


    Structure MatrixLoader
        Public Rows() As MatrixRow
        Public Sub LoadMatrix()
            ' Room for 86 readers (rows 0 to 85), each with 56 score slots, though the parser
            ' below fills only slots 0 to 54.
            ReDim Rows(85)
            FilePath = ResourceLookup.hWnPklmODr(4688)
            Dim i As Integer
            Dim l As Integer
            Dim a As String
            Dim c As String
            Dim x As Integer
            i = 0
            x = 1
            For RowIndex = 0 To 85
                ReDim Rows(RowIndex).Scores(55)
            Next RowIndex
            FileOpen(1, FilePath, OpenMode.Input, OpenAccess.Read)
            ' The file alternates lines: a reader title, then that reader's scores on one line.
            ' Each pass consumes one pair, so row i gets the i-th pair and the file may hold at
            ' most 86 pairs.
            While Not EOF(1)
                a = LineInput(1)
                Rows(i).Title = a
                c = LineInput(1)
                For l = 0 To 55
                    ' Each score is read as a two-character slice and trimmed, so "-3" and " 5"
                    ' both parse, and a slice of two blanks moves the cursor one column past an
                    ' extra space. Example "-3 5": the slice at 1 gives -3, x becomes 3, and the
                    ' slice " 5" gives 5.
                    If Trim(Mid(c, x, 2)) = "" Then
                        x = x + 1
                    End If
                    ' Slot 55 is never assigned, so each row holds 55 scores, matching the columns
                    ' 0 to 54 that the Recommender methods scan.
                    If l = 55 Then Exit For
                    Rows(i).Scores(l) = Trim(Mid(c, x, 2))
                    x = x + 2
                Next l
                ' The cursor restarts at column 1 for the next score line.
                x = 1
                i = i + 1
            End While
            FileClose(1)
        End Sub
    End Structure

    ''' <summary>
    ''' One reader: Title is shown as the reader's name, and Scores holds one rating per book
    ''' column, with 0 treated as not rated.
    ''' </summary>
    Structure MatrixRow
        Public Title As String
        Public Scores() As Integer
    End Structure

    Structure BookLoader
        Public Entries() As BookEntry

        Public Sub LoadEntries()
            Dim I As Integer
            Dim a As String
            Dim z As Integer
            ' Up to 56 books, one per line of AuthorsInfo.TXT, in the same order as the score
            ' columns.
            ReDim Entries(55)
            FilePath = ("AuthorsInfo.TXT")
            I = 0
            FileOpen(1, FilePath, OpenMode.Input, OpenAccess.Read)
            While Not EOF(1)
                a = LineInput(1)
                ' Finds the first space, leaving z just past it. Example "AB12 Some Title": the
                ' space is at 5, so z = 6, Code is the first 4 characters "AB12" and Name is "Some
                ' Title".
                For RowIndex = 1 To Len(a)
                    If Mid(a, RowIndex, 1) = " " Then
                        z = RowIndex + 1
                        Exit For
                    End If
                Next RowIndex
                Entries(I).Code = Mid(a, 1, z - 2)
                Entries(I).Name = Mid(a, z, Len(a))
                z = 0
                I = I + 1
            End While
            FileClose(1)

        End Sub
    End Structure

    Structure BookEntry
        Public Name As String
        Public Code As String

    End Structure

    Structure Recommender
        ''' <summary>
        ''' Recommends the single unrated book with the highest average rating, showing it in the
        ''' list and in Book1 and clearing the other two pictures.
        ''' </summary>
        Public Sub DisplayRecommendations()

            Dim I As Integer, j As Integer
            Dim sum As Integer, count As Integer

            BookRecForm.lblScore.Text = ""
            Dim RankedBooks(55) As RankedBook
            Dim Reader As Integer
            ' Each reader takes two list lines, so list indexes 2k and 2k + 1 give row k.
            Reader = BookRecForm.lstReaders.SelectedIndex \ 2
            BookRecForm.lblName.Text = Matrix.Rows(Reader).Title
            BookRecForm.lstRecPerson.Items.Clear()
            BookRecForm.Label2.Visible = False
            BookRecForm.lblSimilar.Text = ResourceLookup.hWnPklmODr(2636)
            BookRecForm.Book2.Image = Nothing
            BookRecForm.Book3.Image = Nothing

            ' Averages each book over the readers who rated it: zeros add nothing to sum and are
            ' left out of count. Example: scores 5, 0, 3 give sum 8, count 2, average 4.
            For ColumnIndex = 0 To 54
                For RowIndex = 0 To 85
                    sum = sum + Matrix.Rows(RowIndex).Scores(ColumnIndex)
                    If Matrix.Rows(RowIndex).Scores(ColumnIndex) <> 0 Then
                        count = count + 1
                    End If
                Next RowIndex
                RankedBooks(ColumnIndex).AverageScore = sum / count
                RankedBooks(ColumnIndex).ImageName = Books.Entries(ColumnIndex).Name
                RankedBooks(ColumnIndex).Index = ColumnIndex
                sum = 0
                count = 0
            Next ColumnIndex

            '    Sorting
            For I = 0 To 53
                For j = I + 1 To 54

                    ' An exchange sort puts the averages in ascending order. All three fields move
                    ' together, so Index still names the book's matrix column after sorting.
                    If RankedBooks(I).AverageScore > RankedBooks(j).AverageScore Then
                        Dim tmp As RankedBook
                        tmp.AverageScore = RankedBooks(I).AverageScore
                        tmp.ImageName = RankedBooks(I).ImageName
                        tmp.Index = RankedBooks(I).Index

                        RankedBooks(I).AverageScore = RankedBooks(j).AverageScore
                        RankedBooks(I).ImageName = RankedBooks(j).ImageName
                        RankedBooks(I).Index = RankedBooks(j).Index

                        RankedBooks(j).AverageScore = tmp.AverageScore
                        RankedBooks(j).ImageName = tmp.ImageName
                        RankedBooks(j).Index = tmp.Index
                    End If
                Next j
            Next I

            ' Walks from the highest average down and stops at the first book the reader's row
            ' scores 0. If every book is rated, nothing is added and Book1 keeps its previous
            ' image.
            For ColumnIndex = 54 To 0 Step -1
                If Matrix.Rows(Reader).Scores(RankedBooks(ColumnIndex).Index) = 0 Then

                    BookRecForm.lstRecPerson.Items.Add(RankedBooks(ColumnIndex).ImageName)
                    BookRecForm.Book1.Image = Image.FromFile(ResourceLookup.hWnPklmODr(5020) & RankedBooks(ColumnIndex).ImageName & ".GIF")
                    Exit For
                End If
            Next ColumnIndex

        End Sub

        ''' <summary>
        ''' Finds the reader most similar to the selected one and lists that reader's five-star
        ''' books that the selected reader has not rated, showing up to three covers.
        ''' </summary>
        Public Sub BookSimilarity()
            Dim Reader As Integer, sum As Integer
            Dim ReaderSim(86) As Integer
            Dim SimilarBooks(3) As String
            Dim MaxSum As Integer, BestReader As Integer, BookCounter As Integer

            BookRecForm.Label2.Visible = True
            BookRecForm.lstRecPerson.Items.Clear()
            BookCounter = 0
            Reader = BookRecForm.lstReaders.SelectedIndex \ 2
            BookRecForm.lblName.Text = Matrix.Rows(Reader).Title

            ' Similarity is the dot product of the two readers' 55 scores, and the reader's own
            ' entry is forced to 0 so it cannot pick itself. Example: (5, 3, 0) against (1, 5, 5)
            ' gives 5 + 15 + 0 = 20.
            For ColumnIndex = 0 To 85
                For RowIndex = 0 To 54
                    If Not ColumnIndex = Reader Then
                        sum = sum + Matrix.Rows(Reader).Scores(RowIndex) * Matrix.Rows(ColumnIndex).Scores(RowIndex)
                    Else
                        sum = 0
                    End If
                    ReaderSim(ColumnIndex) = sum
                Next RowIndex
                sum = 0
            Next ColumnIndex

            ' The strict > test starting from 0 means only a positive similarity is chosen and
            ' ties go to the lower row. If none is positive, BestReader keeps its default 0.
            MaxSum = 0
            For ColumnIndex = 0 To 85
                If ReaderSim(ColumnIndex) > MaxSum Then
                    MaxSum = ReaderSim(ColumnIndex)
                    BestReader = ColumnIndex
                End If
            Next ColumnIndex

            BookRecForm.lblSimilar.Text = Matrix.Rows(BestReader).Title & " & " & Str(MaxSum)

            ' Every matching book is listed, but only the first three found fill SimilarBooks(1)
            ' to (3); index 0 is unused.
            For ColumnIndex = 0 To 54
                If Matrix.Rows(BestReader).Scores(ColumnIndex) = 5 Then
                    If Matrix.Rows(Reader).Scores(ColumnIndex) = 0 Then
                        BookRecForm.lstRecPerson.Items.Add(Books.Entries(ColumnIndex).Name)
                        BookCounter = BookCounter + 1
                        If BookCounter <= 3 And BookCounter > 0 Then
                            SimilarBooks(BookCounter) = Books.Entries(ColumnIndex).Name
                        End If
                    End If
                End If
            Next ColumnIndex

            ' Each picture loads the book name plus ".GIF" after the
            ' ResourceLookup.hWnPklmODr(5020) prefix, or is cleared when fewer books were found.
            If SimilarBooks(1) <> "" Then
                BookRecForm.Book1.Image = Image.FromFile(ResourceLookup.hWnPklmODr(5020) & SimilarBooks(1) & ".GIF")
            ElseIf SimilarBooks(1) = "" Then
                BookRecForm.Book1.Image = Nothing
            End If

            If SimilarBooks(2) <> "" Then
                BookRecForm.Book2.Image = Image.FromFile(ResourceLookup.hWnPklmODr(5020) & SimilarBooks(2) & ".GIF")
            ElseIf SimilarBooks(2) = "" Then
                BookRecForm.Book2.Image = Nothing
            End If

            If SimilarBooks(3) <> "" Then
                BookRecForm.Book3.Image = Image.FromFile(ResourceLookup.hWnPklmODr(5020) & SimilarBooks(3) & ".GIF")
            ElseIf SimilarBooks(3) = "" Then
                BookRecForm.Book3.Image = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Lists every unrated book whose similarity-weighted score exceeds 2000; the pictures are
        ''' left unchanged.
        ''' </summary>
        Public Sub ComputeScores()
            Dim sum As Integer
            Dim Reader As Integer
            Dim ReaderSim(85) As Integer
            Dim BookScore(85) As Integer

            BookRecForm.lstRecPerson.Items.Clear()
            Reader = BookRecForm.lstReaders.SelectedIndex \ 2
            ' Uses the same dot-product similarity as BookSimilarity, but keeps the reader's own
            ' row. That adds nothing for unrated books, since the reader's own score for them is
            ' 0.
            For ColumnIndex = 0 To 85
                ReaderSim(ColumnIndex) = 0
                For RowIndex = 0 To 54
                    sum = sum + Matrix.Rows(Reader).Scores(RowIndex) * Matrix.Rows(ColumnIndex).Scores(RowIndex)
                    ReaderSim(ColumnIndex) = sum
                Next RowIndex
                sum = 0
            Next ColumnIndex

            For RowIndex = 0 To 54
                BookScore(RowIndex) = 0
                For ColumnIndex = 0 To 85
                    ' A book's score sums each reader's score times that reader's similarity.
                    ' Example: similarities 300 and 500 with scores 5 and 3 give 1500 + 1500 =
                    ' 3000.
                    BookScore(RowIndex) += Matrix.Rows(ColumnIndex).Scores(RowIndex) * ReaderSim(ColumnIndex)
                Next ColumnIndex
            Next RowIndex

            For RowIndex = 0 To 54
                ' Only books the reader has not rated and that score above 2000 are listed, so the
                ' 3000 example would pass.
                If Matrix.Rows(Reader).Scores(RowIndex) = 0 And BookScore(RowIndex) > 2000 Then
                    BookRecForm.lstRecPerson.Items.Add(Books.Entries(RowIndex).Name)
                End If
            Next RowIndex
        End Sub

    End Structure
    ''' <summary>
    ''' One book in the ranking: ImageName holds the book name, used both as list text and as the
    ''' picture file stem, and Index holds its column in the score rows.
    ''' </summary>
    Structure RankedBook

        Public ImageName As String
        Public AverageScore As Single
        Public Index As Integer

    End Structure

End Module
