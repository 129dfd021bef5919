<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class BookRecForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lstReaders = New System.Windows.Forms.ListBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnDisplayRecommendations = New System.Windows.Forms.Button()
        Me.btnBookSimilarity = New System.Windows.Forms.Button()
        Me.btnComputeScores = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSimilar = New System.Windows.Forms.Label()
        Me.lblScore = New System.Windows.Forms.Label()
        Me.lstRecPerson = New System.Windows.Forms.ListBox()
        Me.Book1 = New System.Windows.Forms.PictureBox()
        Me.Book2 = New System.Windows.Forms.PictureBox()
        Me.Book3 = New System.Windows.Forms.PictureBox()
        CType(Me.Book1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Book2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Book3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstReaders
        '
        Me.lstReaders.Location = New System.Drawing.Point(12, 12)
        Me.lstReaders.Name = "lstReaders"
        Me.lstReaders.Size = New System.Drawing.Size(300, 394)
        Me.lstReaders.TabIndex = 0
        '
        'lblName
        '
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName.Location = New System.Drawing.Point(330, 12)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(410, 22)
        Me.lblName.TabIndex = 1
        '
        'btnDisplayRecommendations
        '
        Me.btnDisplayRecommendations.Text = "Лучшая книга"
        Me.btnDisplayRecommendations.Location = New System.Drawing.Point(330, 44)
        Me.btnDisplayRecommendations.Name = "btnDisplayRecommendations"
        Me.btnDisplayRecommendations.Size = New System.Drawing.Size(130, 30)
        Me.btnDisplayRecommendations.TabIndex = 2
        '
        'btnBookSimilarity
        '
        Me.btnBookSimilarity.Text = "Похожие"
        Me.btnBookSimilarity.Location = New System.Drawing.Point(470, 44)
        Me.btnBookSimilarity.Name = "btnBookSimilarity"
        Me.btnBookSimilarity.Size = New System.Drawing.Size(130, 30)
        Me.btnBookSimilarity.TabIndex = 3
        '
        'btnComputeScores
        '
        Me.btnComputeScores.Text = "Оценки"
        Me.btnComputeScores.Location = New System.Drawing.Point(610, 44)
        Me.btnComputeScores.Name = "btnComputeScores"
        Me.btnComputeScores.Size = New System.Drawing.Size(130, 30)
        Me.btnComputeScores.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Text = "Похожий читатель:"
        Me.Label2.Visible = False
        Me.Label2.Location = New System.Drawing.Point(330, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 22)
        Me.Label2.TabIndex = 5
        '
        'lblSimilar
        '
        Me.lblSimilar.Location = New System.Drawing.Point(476, 84)
        Me.lblSimilar.Name = "lblSimilar"
        Me.lblSimilar.Size = New System.Drawing.Size(264, 22)
        Me.lblSimilar.TabIndex = 6
        '
        'lblScore
        '
        Me.lblScore.Location = New System.Drawing.Point(330, 110)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(410, 22)
        Me.lblScore.TabIndex = 7
        '
        'lstRecPerson
        '
        Me.lstRecPerson.Location = New System.Drawing.Point(330, 136)
        Me.lstRecPerson.Name = "lstRecPerson"
        Me.lstRecPerson.Size = New System.Drawing.Size(410, 120)
        Me.lstRecPerson.TabIndex = 8
        '
        'Book1
        '
        Me.Book1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Book1.Location = New System.Drawing.Point(330, 266)
        Me.Book1.Name = "Book1"
        Me.Book1.Size = New System.Drawing.Size(130, 140)
        Me.Book1.TabIndex = 9
        '
        'Book2
        '
        Me.Book2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Book2.Location = New System.Drawing.Point(470, 266)
        Me.Book2.Name = "Book2"
        Me.Book2.Size = New System.Drawing.Size(130, 140)
        Me.Book2.TabIndex = 10
        '
        'Book3
        '
        Me.Book3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Book3.Location = New System.Drawing.Point(610, 266)
        Me.Book3.Name = "Book3"
        Me.Book3.Size = New System.Drawing.Size(130, 140)
        Me.Book3.TabIndex = 11
        '
        'BookRecForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 418)
        Me.Controls.Add(Me.Book3)
        Me.Controls.Add(Me.Book2)
        Me.Controls.Add(Me.Book1)
        Me.Controls.Add(Me.lstRecPerson)
        Me.Controls.Add(Me.lblScore)
        Me.Controls.Add(Me.lblSimilar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnComputeScores)
        Me.Controls.Add(Me.btnBookSimilarity)
        Me.Controls.Add(Me.btnDisplayRecommendations)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lstReaders)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "BookRecForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BookRecForm"
        CType(Me.Book1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Book2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Book3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstReaders As System.Windows.Forms.ListBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnDisplayRecommendations As System.Windows.Forms.Button
    Friend WithEvents btnBookSimilarity As System.Windows.Forms.Button
    Friend WithEvents btnComputeScores As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSimilar As System.Windows.Forms.Label
    Friend WithEvents lblScore As System.Windows.Forms.Label
    Friend WithEvents lstRecPerson As System.Windows.Forms.ListBox
    Friend WithEvents Book1 As System.Windows.Forms.PictureBox
    Friend WithEvents Book2 As System.Windows.Forms.PictureBox
    Friend WithEvents Book3 As System.Windows.Forms.PictureBox
End Class
