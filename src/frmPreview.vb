Partial Public Class frmPreview

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public MyFile As String
    Private Sub frmPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The form takes the picture box colour so the strip below it, around the OK button,
            ' matches.
            Me.BackColor = Me.PicBox1.BackColor
            Me.PicBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
            Me.PicBox1.Visible = True
        Catch ex As Exception
            ErrorHandle("Error creating Isocandela table", ex.Message, "")
        End Try


    End Sub
End Class
