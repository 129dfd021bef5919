Public Class MainForm

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim title As String = "Зарегистрированные пользователи"

        ' GetPersons returns a filled List, so the grid keeps its rows after the connector is
        ' disposed.
        Using dbc As New AddressBookData

            dgData.DataSource = dbc.GetPersons()

        End Using

    End Sub

    Private Sub btnBooks_Click(sender As Object, e As EventArgs) Handles btnBooks.Click
        BookRecForm.Show()
    End Sub

End Class
