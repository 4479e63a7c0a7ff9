' Shows images in its own slider, filled at construction either from every image of another slider
' or from one picture editor's image.
Imports DevExpress.XtraEditors.Controls

Public Class frm_ImageView
    Public Sub New(ByVal slider As ImageSlider)
        InitializeComponent()
        For Each resim As Image In slider.Images
            imageSlider1.Images.Add(resim)
        Next
    End Sub
    Public Sub New(ByVal pictureEdit As DevExpress.XtraEditors.PictureEdit)
        ' Bu çağrı tasarımcı için gereklidir.
        InitializeComponent()
        ' InitializeComponent() çağrısından sonra gereken işlemleri ekleyin.
        If pictureEdit IsNot Nothing AndAlso pictureEdit.Image IsNot Nothing Then
            imageSlider1.Images.Add(pictureEdit.Image)
        End If
    End Sub

End Class
