''' <summary>
''' Shows an about box whose logo has its red pixels made transparent when the form loads, and
''' closes when OK is clicked.
''' </summary>
Public Class AboutForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub AboutForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim img_bmp As Bitmap
        img_bmp = ProgramLogoPictureBox.Image
        ' Only pixels exactly equal to Color.Red turn transparent; near-red shades stay visible.
        img_bmp.MakeTransparent(Color.Red)
        ProgramLogoPictureBox.Image = img_bmp
    End Sub
End Class
