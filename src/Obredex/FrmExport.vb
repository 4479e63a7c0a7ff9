Imports System.IO
Imports ObredexCommon

Namespace Global.ObredexForms

    ''' <summary>
    ''' Writes a grid's visible columns and rows to a CSV file the user picks.
    ''' </summary>
    Public Class FrmExport
        ''' <summary>
        ''' Lets the user choose a target path, proposed from a title, and exports the grid view
        ''' given to the constructor as CSV. The constructor builds the default path, the text box
        ''' button can change it through a save dialog, and btnAktar writes the file, reports the
        ''' path and closes with OK. Each handler shows failures through Msg instead of letting them
        ''' escape.
        ''' </summary>
        Dim Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
        Dim Gorunum As DevExpress.XtraGrid.Views.Grid.GridView

        Public Sub New(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal title As String)
            InitializeComponent()
            Gorunum = view
            ' The title becomes the file name, so characters a file name cannot hold are replaced.
            Dim ad As String = If(String.IsNullOrWhiteSpace(title), "Liste", title.Trim)
            ' A blank title gives "Liste.csv", and a title such as "Araç/Sefer" becomes
            ' "Araç_Sefer.csv".
            For Each c As Char In Path.GetInvalidFileNameChars()
                ad = ad.Replace(c, "_"c)
            Next
            Dim klasor As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            ' MyDocuments can come back empty where no such folder is defined, so the profile
            ' folder is used instead.
            If klasor = "" OrElse Not Directory.Exists(klasor) Then klasor = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
            txtDosya.Text = Path.Combine(klasor, ad & ".csv")
            If Not String.IsNullOrWhiteSpace(title) Then Me.Text = "Dışa Aktar - " & title.Trim
        End Sub

        Private Sub txtDosya_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtDosya.ButtonClick
            Try
                Using dlg As New SaveFileDialog
                    dlg.Filter = "CSV Dosyası (*.csv)|*.csv|Tüm Dosyalar (*.*)|*.*"
                    dlg.DefaultExt = "csv"
                    dlg.FileName = Path.GetFileName(txtDosya.Text.Trim)
                    Dim klasor As String = Path.GetDirectoryName(txtDosya.Text.Trim)
                    ' The dialog starts in the folder of the typed path only when that folder
                    ' exists. Otherwise it keeps its own default.
                    If Not String.IsNullOrEmpty(klasor) AndAlso Directory.Exists(klasor) Then dlg.InitialDirectory = klasor
                    If dlg.ShowDialog(Me) = DialogResult.OK Then txtDosya.Text = dlg.FileName
                End Using
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Private Sub btnAktar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAktar.Click
            Try
                Dim dosya As String = txtDosya.Text.Trim
                If dosya = "" Then
                    Msg.Mesaj("Lütfen Dosya Adı Belirtiniz ...", True) : txtDosya.Focus() : Exit Sub
                End If
                ' GetFullPath resolves a bare name against the current directory, so "liste.csv"
                ' still yields a folder to create.
                Dim klasor As String = Path.GetDirectoryName(Path.GetFullPath(dosya))
                If Not Directory.Exists(klasor) Then Directory.CreateDirectory(klasor)
                Gorunum.ExportToCsv(dosya)
                Msg.Mesaj("Dışa Aktarma İşlemi Tamamlandı ..." & vbCrLf & dosya)
                ' OK tells a caller using ShowDialog that a file was written. btnKapat leaves it
                ' unset.
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Private Sub btnKapat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKapat.Click
            Try
                Me.Close()
            Catch ex As Exception
            End Try
        End Sub
    End Class

End Namespace
