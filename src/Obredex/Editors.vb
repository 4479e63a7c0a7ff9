Imports System.IO

Namespace Global.ObredexCommon.Obredex.Editors

    ''' <summary>
    ''' The program's message boxes, titled with the application name.
    ''' </summary>
    Public Class Messages
        Private ReadOnly Baslik As String

        Public ReadOnly Property AskSave As String = "Kaydetmek İstediğinizden Emin Misiniz ?"
        Public ReadOnly Property AskDelete As String = "Silmek İstediğinizden Emin Misiniz ?"
        Public ReadOnly Property AskNew As String = "Yeni Kayıt Açmak İstediğinizden Emin Misiniz ?"
        Public ReadOnly Property AskCloseSave As String = "Ekrandaki Bilgi Kaydedilmemiş." & vbCrLf & "Kaydetmeden Çıkmak İstediğinizden Emin Misiniz ?"
        Public ReadOnly Property Saved As String = "Kayıt İşlemi Tamamlandı ..."
        Public ReadOnly Property Deleted As String = "Silme İşlemi Tamamlandı ..."

        Public Sub New(ByVal applicationName As String)
            Baslik = applicationName
        End Sub

        ''' <summary>Information box; a warning box when uyari is True.</summary>
        Public Sub Mesaj(ByVal text As String, Optional ByVal uyari As Boolean = False)
            MessageBox.Show(text, Baslik, MessageBoxButtons.OK, If(uyari, MessageBoxIcon.Warning, MessageBoxIcon.Information))
        End Sub

        Public Sub Hata(ByVal ex As Exception)
            MessageBox.Show(ex.Message, Baslik, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>OK/Cancel question; warning icon when uyari is True, question icon otherwise.</summary>
        Public Function Sor(ByVal text As String, Optional ByVal uyari As Boolean = False) As DialogResult
            Return MessageBox.Show(text, Baslik, MessageBoxButtons.OKCancel, If(uyari, MessageBoxIcon.Warning, MessageBoxIcon.Question))
        End Function
    End Class

    ''' <summary>
    ''' Keeps each user's grid layouts: a view's layout is restored when EventObject is called and
    ''' saved again when its form closes. One file per user, form and view under the layout folder.
    ''' </summary>
    Public Class SaveRestore
        Private ReadOnly Klasor As String
        Private ReadOnly KulKod As String

        Public Sub New(ByVal layoutPath As String, ByVal userCode As String)
            Klasor = layoutPath
            KulKod = userCode
        End Sub

        Public Sub EventObject(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal formName As String)
            Dim ad As String = KulKod & "_" & formName & "_" & view.Name & ".xml"
            For Each c As Char In Path.GetInvalidFileNameChars()
                ad = ad.Replace(c, "_"c)
            Next
            Dim dosya As String = Path.Combine(Klasor, ad)

            ' A damaged layout file is ignored and the designer layout stays.
            Try
                If File.Exists(dosya) Then view.RestoreLayoutFromXml(dosya)
            Catch ex As Exception
            End Try

            Dim frm As Form = If(view.GridControl Is Nothing, Nothing, view.GridControl.FindForm())
            If frm Is Nothing Then Exit Sub
            AddHandler frm.FormClosed, Sub(sender As Object, e As FormClosedEventArgs)
                                           Try
                                               If Not Directory.Exists(Klasor) Then Directory.CreateDirectory(Klasor)
                                               view.SaveLayoutToXml(dosya)
                                           Catch ex As Exception
                                           End Try
                                       End Sub
        End Sub
    End Class

End Namespace
