' Saves, deletes and tracks edits for a driver record on this form. It writes the record to
' TARC_SOFOR and its photos to RESIMLER, in the database named by Islemler.SirketName. The save
' handler checks the required fields, then inserts when txtid is empty and updates otherwise. Both
' paths warn about a duplicate PERTCNO, fill their parameters through SoforParametreleriEkle and
' then write every image in txtresim. The bekle flag is shared: edit handlers set it, a completed
' save clears it, and FormClosing asks for confirmation while it is set.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Layout
Imports ObredexCommon

Partial Public Class frm_sofor_karti
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Serves both Save and Save and New; the two differ only at the end, where Save and New calls
    ''' yeni_sofor after a completed save.
    ''' </summary>
    Private Sub btnKaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick, btnKaydetYeni.ItemClick
        Try
            txtad.Focus()
            If txtad.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Şöfor Ad ve Soyadını Giriniz ...", True) : txtad.Focus() : Exit Sub
            End If
            If txttcno.Text.Trim = "" Then
                Msg.Mesaj("Lütfen T.C.Kimlik No Girişi Yapınız ...", True) : txttcno.Focus() : Exit Sub
            End If
            If txtmedenihali.SelectedIndex = -1 Then
                Msg.Mesaj("Lütfen Medeni Hal Durumunu Seçiniz ...", True) : txtmedenihali.Focus() : Exit Sub
            End If
            If txtCinsiyet.SelectedIndex = -1 Then
                Msg.Mesaj("Lütfen Cinsiyet Seçiniz ...", True) : txtCinsiyet.Focus() : Exit Sub
            End If

            ' The start date must be present because SoforParametreleriEkle converts it with CDate
            ' without an empty check.
            If txtisegiristar.Text.Trim = "" Then
                Msg.Mesaj("Lütfen İşe Giriş Tarihini Giriniz ...", True) : txtisegiristar.Focus() : Exit Sub
            End If
            ' When both dates are filled, a leaving date earlier than the start date stops the
            ' save. Equal dates are accepted, since only a strictly smaller value fails.
            If txtAyrilisTar.Text.Trim <> "" And txtisegiristar.Text.Trim <> "" Then
                If CDate(txtAyrilisTar.Text.Trim) < CDate(txtisegiristar.Text.Trim) Then
                    Msg.Mesaj("Ayrılış Tarihi Giriş Tarihinden Küçük Olamaz ...", True) : txtisegiristar.Focus() : Exit Sub
                End If
            End If

            Try
                ' Closing first means Open never meets a connection that is already open, which
                ' would make it throw.
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim Cmd As New SqlCommand
                Cmd.Connection = Baglan
                ' An empty txtid gives 0 and selects the insert path. Any other value must parse
                ' as an integer, or CInt throws and the inner catch reports it.
                Dim SOFORNO As Integer = If(txtid.Text = "", 0, CInt(txtid.Text))
                If SOFORNO = 0 Then
                    Dim Reader As SqlDataReader
                    ' The insert path looks for any existing row with the same PERTCNO.
                    ' WITH(NOLOCK) lets the lookup read without waiting on locks held by other
                    ' sessions.
                    Cmd.CommandText = "select TOP 1 PERTCNO from " & Islemler.SirketName & "..TARC_SOFOR WITH(NOLOCK) WHERE PERTCNO=@tcno"
                    Cmd.Parameters.Clear()
                    Cmd.Parameters.AddWithValue("@tcno", txttcno.Text.Trim)
                    Reader = Cmd.ExecuteReader
                    ' A duplicate only warns; the user may still continue. The reader is closed on
                    ' every path that goes on, because the same connection runs the later
                    ' commands.
                    If Reader.Read Then
                        If Msg.Sor("Belirtmiş Olduğunuz T.C Kimlik No Daha Önce Tanımlanmış." & vbNewLine &
                                   "Yinede Kayıt İşlemine Devam Etmek İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                            Reader.Close()
                        Else
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            Exit Sub
                        End If
                    Else
                        Reader.Close()
                    End If

                    ' The two comparisons are evaluated left to right, so the test is (answer =
                    ' OK) = False, and the save stops unless the answer is OK.
                    If Msg.Sor(Msg.AskSave, False) = DialogResult.OK = False Then Baglan.Close() : Exit Sub
                    ' Parameters are set only now, because SoforParametreleriEkle clears the @tcno
                    ' parameter that the lookup added.
                    SoforParametreleriEkle(Cmd)
                    Cmd.CommandText = "INSERT INTO " & Islemler.SirketName & "..TARC_SOFOR(PERADISOYADI, PERTCNO, PERDOGUMYERI, 
PERDOGUMTAR, PERBABAADI, PERANNEADI, PERCINSIYET, PERMEDENIHAL, 
PERADRES1, PERADRES2, PERADRESIL, PERADRESILCE, PERTEL1, PERTEL2,
PEREHLSINIFI, PEREHLNO, PERVERILDIGIYER, PERVERILISTAR,
PERKANGRUBU, PERSRC, PERSRC2, PERSRCNO, PERSRCNO2, 
PERPSIKOTEKNIK, PERPSIKOGECERLILIKTAR, PERSERTIFIKANO, PERISEGIRISTAR, 
PERAYRILISTAR, PERNETMAAS, PERILKKULKOD, PERILKTAR, PERSONKULKOD, PERSONTAR,PERRAPORTAR)
VALUES(@ad,@tcno,@dogumyeri,
@dogumtar,@babaadi,@anaadi,@cinsiyet,@medenihal,
@adres1,@adres2,@adresil,@adresilce,@tel1,@tel2,
@ehlsinifi,@ehlno,@verildigiyer,@verilistar,
@kangrubu,@src,@src2,@srcno,@srcno2,
@psikoteknik,@psikogecerlilik,
@sertifikano,@isegiristar,
@ayrilistar,@netmaas,
@ilkkulkod,@ilktar,@sonkulkod,@sontar,@raportar)
SELECT SCOPE_IDENTITY()"
                    ' SELECT SCOPE_IDENTITY() runs in the same batch as the INSERT. It returns the
                    ' new PERID, which becomes RESIMREFNO for the photos below.
                    SOFORNO = CInt(Cmd.ExecuteScalar())
                Else
                    Dim Reader As SqlDataReader
                    ' PERID<>@perid leaves out the record being edited, so keeping its own PERTCNO
                    ' raises no warning.
                    Cmd.CommandText = "select TOP 1 PERTCNO from " & Islemler.SirketName & "..TARC_SOFOR WITH(NOLOCK) WHERE PERTCNO=@tcno AND PERID<>@perid"
                    Cmd.Parameters.Clear()
                    Cmd.Parameters.AddWithValue("@tcno", txttcno.Text.Trim)
                    Cmd.Parameters.AddWithValue("@perid", SOFORNO)
                    Reader = Cmd.ExecuteReader
                    If Reader.Read Then
                        If Msg.Sor("Belirtmiş Olduğunuz T.C Kimlik No Daha Önce Tanımlanmış." & vbNewLine &
                                   "Yinede Kayıt İşlemine Devam Etmek İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                            Reader.Close()
                        Else
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            Exit Sub
                        End If
                    Else
                        Reader.Close()
                    End If
                    SoforParametreleriEkle(Cmd)
                    ' @perid must be added after SoforParametreleriEkle, which clears the
                    ' collection. It also stays in place for the photo DELETE that follows.
                    Cmd.Parameters.AddWithValue("@perid", txtid.Text.Trim)
                    Cmd.CommandText = "UPDATE  " & Islemler.SirketName & "..TARC_SOFOR
SET PERADISOYADI=@ad, PERTCNO=@tcno, PERDOGUMYERI=@dogumyeri, 
PERDOGUMTAR=@dogumtar, PERBABAADI=@babaadi, PERANNEADI=@anaadi, PERCINSIYET=@cinsiyet, PERMEDENIHAL=@medenihal, 
PERADRES1=@adres1, PERADRES2=@adres2, PERADRESIL=@adresil, PERADRESILCE=@adresilce, PERTEL1=@tel1, PERTEL2=@tel2,
PEREHLSINIFI=@ehlsinifi, PEREHLNO=@ehlno, PERVERILDIGIYER=@verildigiyer, PERVERILISTAR=@verilistar,
PERKANGRUBU=@kangrubu, PERSRC=@src, PERSRC2=@src2,
PERSRCNO=@srcno, PERSRCNO2=@srcno2, 
PERPSIKOTEKNIK=@psikoteknik, PERPSIKOGECERLILIKTAR=@psikogecerlilik,
PERSERTIFIKANO=@sertifikano, PERISEGIRISTAR=@isegiristar, 
PERAYRILISTAR=@ayrilistar, PERNETMAAS=@netmaas, 
PERSONKULKOD=@sonkulkod, PERSONTAR=@sontar,
PERRAPORTAR=@raportar
WHERE PERID =@perid"
                    Cmd.ExecuteNonQuery()
                    ' The photos are all written again below, so the ones stored before are removed.
                    Cmd.CommandText = "DELETE FROM " & Islemler.SirketName & "..RESIMLER WHERE RESIMREFNO=@perid AND RESIMMODUL=120 AND RESIMKONU=2 AND RESIMTIP=1"
                    Cmd.ExecuteNonQuery()
                End If

                ' Images are numbered from 1 by RESIMITEMNO, in their order in txtresim. With
                ' three images, the rows get item numbers 1, 2 and 3.
                For I As Integer = 0 To txtresim.Images.Count - 1
                    Dim Data() As Byte = Con.ImageToData(txtresim.Images(I))
                    Cmd.Parameters.Clear()
                    ' RESIMMODUL 120, RESIMKONU 2 and RESIMTIP 1 are the same values the update
                    ' path deletes by. The rows written here are therefore exactly the ones
                    ' replaced on the next save.
                    Cmd.CommandText = "INSERT INTO " & Islemler.SirketName & "..RESIMLER(RESIMMODUL,RESIMKONU,RESIMTIP,RESIMREFNO,RESIMITEMNO,
RESIMDETAY,RESIMACIKLAMA) VALUES('" & 120 & "','" & 2 & "',1,'" & SOFORNO & "','" & I + 1 & "',@img,'')"
                    Cmd.Parameters.AddWithValue("@img", Data)
                    Cmd.ExecuteNonQuery()
                Next

                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Mesaj(Msg.Saved, False)
                ' Writing the new id back sends the next save down the update path instead of
                ' inserting again.
                txtid.Text = SOFORNO.ToString.Trim
                ' Clears the unsaved-changes flag, so FormClosing closes without asking.
                bekle = False
            Catch ex As Exception
                Msg.Hata(ex) : Exit Sub
            End Try


            ' A save that reported an error has left above, so only a completed save resets the
            ' form for Save and New.
            If e.Item.Name = btnKaydetYeni.Name Then
                yeni_sofor()
            End If

        Catch ex As Exception
            ' Errors raised during validation, such as a date that CDate cannot parse, end here.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces every parameter on Cmd with the form's current values. Dates are sent as yyyyMMdd
    ''' text, and an empty date becomes an empty string; for example, 5 March 1990 becomes
    ''' "19900305".
    ''' </summary>
    Private Sub SoforParametreleriEkle(Cmd As SqlCommand)
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@ad", txtad.Text.Trim)
        Cmd.Parameters.AddWithValue("@tcno", txttcno.Text.Trim)
        Cmd.Parameters.AddWithValue("@dogumyeri", txtdogumyeri.Text.Trim)
        Cmd.Parameters.AddWithValue("@dogumtar", If(txtdogumtar.Text.Trim = "", "", CDate(txtdogumtar.Text.Trim).ToString("yyyyMMdd")))
        Cmd.Parameters.AddWithValue("@babaadi", txtbabaadi.Text.Trim)
        Cmd.Parameters.AddWithValue("@anaadi", txtanaadi.Text.Trim)
        Cmd.Parameters.AddWithValue("@cinsiyet", Convert.ToString(txtCinsiyet.EditValue))
        ' Marital status was checked for a selection before the save, so SelectedItem is set here.
        ' The optional lists below fall back to an empty string when nothing is selected.
        Cmd.Parameters.AddWithValue("@medenihal", txtmedenihali.SelectedItem.ToString.Trim)
        Cmd.Parameters.AddWithValue("@adres1", txtadres1.Text.Trim)
        Cmd.Parameters.AddWithValue("@adres2", txtadres2.Text.Trim)
        Cmd.Parameters.AddWithValue("@adresil", txtadresil.Text.Trim)
        Cmd.Parameters.AddWithValue("@adresilce", txtadresilce.Text.Trim)
        Cmd.Parameters.AddWithValue("@tel1", txttelno1.Text.Trim)
        Cmd.Parameters.AddWithValue("@tel2", txttelno2.Text.Trim)
        Cmd.Parameters.AddWithValue("@ehlsinifi", txtehlcsinif.Text.Trim)
        Cmd.Parameters.AddWithValue("@ehlno", txtehlno.Text.Trim)
        Cmd.Parameters.AddWithValue("@verildigiyer", txtehlverildigiyer.Text.Trim)
        Cmd.Parameters.AddWithValue("@verilistar", If(txtEhlVerilisTar.Text.Trim = "", "", CDate(txtEhlVerilisTar.Text.Trim).ToString("yyyyMMdd")))
        Cmd.Parameters.AddWithValue("@kangrubu", If(txtkangrubu.SelectedIndex = -1, "", txtkangrubu.SelectedItem.ToString.Trim))
        Cmd.Parameters.AddWithValue("@src", If(txtsrc.SelectedIndex = -1, "", txtsrc.SelectedItem.ToString.Trim))
        Cmd.Parameters.AddWithValue("@src2", If(txtsrc2.SelectedIndex = -1, "", txtsrc2.SelectedItem.ToString.Trim))
        Cmd.Parameters.AddWithValue("@srcno", txtsrcno.Text.Trim)
        Cmd.Parameters.AddWithValue("@srcno2", txtsrcno2.Text.Trim)
        ' CInt(True) is -1 in Visual Basic, so a checked box is sent as "-1" and an unchecked one
        ' as "0".
        Cmd.Parameters.AddWithValue("@psikoteknik", CStr(CInt(chkpsikoteknik.Checked)))
        Cmd.Parameters.AddWithValue("@psikogecerlilik", If(txtPsikoGecerlilik.Text.Trim = "", "", CDate(txtPsikoGecerlilik.Text.Trim).ToString("yyyyMMdd")))
        Cmd.Parameters.AddWithValue("@sertifikano", txtsrcsertifikano.Text.Trim)
        ' No empty check is needed here, because the save handler has already required this date.
        Cmd.Parameters.AddWithValue("@isegiristar", CDate(txtisegiristar.Text.Trim).ToString("yyyyMMdd"))
        Cmd.Parameters.AddWithValue("@ayrilistar", If(txtAyrilisTar.Text.Trim = "", "", CDate(txtAyrilisTar.Text.Trim).ToString("yyyyMMdd")))
        ' CDec parses the salary in the current culture, and ToString writes it back the same way.
        ' The comma is then swapped for a dot, so under a comma-decimal culture "1234,50" is sent
        ' as "1234.50". An empty or non-numeric salary makes CDec throw, and the save reports the
        ' error.
        Cmd.Parameters.AddWithValue("@netmaas", Replace(CDec(txtnetmaas.Text.Trim).ToString.Trim, ",", "."))
        Cmd.Parameters.AddWithValue("@ilkkulkod", Islemler.KulKod)
        ' The current user and time are sent as both the first and the last editor values. The INSERT
        ' writes both pairs; the UPDATE writes only the last pair, so the creator stays.
        Cmd.Parameters.AddWithValue("@ilktar", Now.ToString("yyyyMMdd HH:mm:ss"))
        Cmd.Parameters.AddWithValue("@sonkulkod", Islemler.KulKod)
        Cmd.Parameters.AddWithValue("@sontar", Now.ToString("yyyyMMdd HH:mm:ss"))
        Cmd.Parameters.AddWithValue("@raportar", If(txtRaporTar.Text.Trim = "", "", CDate(txtRaporTar.Text.Trim).ToString("yyyyMMdd")))
    End Sub

    ''' <summary>
    ''' While bekle is set, closing goes ahead only when Msg.Sor returns OK; any other answer
    ''' cancels the close. Without unsaved changes the form closes directly.
    ''' </summary>
    Private Sub frm_sofor_karti_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If bekle = True Then
                If Msg.Sor(Msg.AskCloseSave, True) = DialogResult.OK Then
                    e.Cancel = False
                Else
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                e.Cancel = False
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Removes the TARC_SOFOR row whose PERID is in txtid, then calls yeni_sofor, the same routine
    ''' Save and New uses.
    ''' </summary>
    Private Sub btnSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSil.ItemClick
        Try
            If Msg.Sor(Msg.AskDelete, False) = DialogResult.OK Then
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim Cmd As New SqlCommand
                Cmd.Connection = Baglan
                Cmd.CommandText = "DELETE FROM " & Islemler.SirketName & "..TARC_SOFOR WHERE PERID=@perid"
                Cmd.Parameters.AddWithValue("@perid", txtid.Text.Trim)
                Cmd.ExecuteNonQuery()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                yeni_sofor()
                Msg.Mesaj(Msg.Deleted, False)
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the driver list as a modal dialog, so this form waits until the list closes.
    ''' </summary>
    Private Sub btnListe_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnListe.ItemClick
        Try
            Dim sofor As New frm_sofor_list
            sofor.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the listed editors; any text change in them marks the form as having unsaved
    ''' changes.
    ''' </summary>
    Private Sub txtRaporTar_TextChanged(sender As Object, e As EventArgs) Handles txtRaporTar.TextChanged, txtsrc2.TextChanged, txtsrcno2.TextChanged, txtsrcno.TextChanged, txtsrcsertifikano.TextChanged, txtsrc.TextChanged, txtPsikoGecerlilik.TextChanged, txtnetmaas.TextChanged, txtisegiristar.TextChanged, txtehlverildigiyer.TextChanged, txtehlno.TextChanged, txtehlcsinif.TextChanged, txtEhlVerilisTar.TextChanged, txtAyrilisTar.TextChanged
        Try
            bekle = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Toggling the certificate check box counts as an unsaved change as well.
    ''' </summary>
    Private Sub chkpsikoteknik_CheckedChanged(sender As Object, e As EventArgs) Handles chkpsikoteknik.CheckedChanged
        Try
            bekle = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each selected file is loaded with Image.FromFile and added to txtresim. These images are
    ''' only written to the database on the next save.
    ''' </summary>
    Private Sub btnFotoEkle_Click(sender As Object, e As EventArgs) Handles btnFotoEkle.Click
        Try
            Dim OpenDlg As New OpenFileDialog
            OpenDlg.Multiselect = True
            If OpenDlg.ShowDialog = DialogResult.OK Then
                Dim File As String
                For Each File In OpenDlg.FileNames
                    txtresim.Images.Add(Image.FromFile(File))
                Next
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes only the image currently shown. The stored copy disappears on the next save, which
    ''' deletes and rewrites all the photos.
    ''' </summary>
    Private Sub btnFotoSil_Click(sender As Object, e As EventArgs) Handles btnFotoSil.Click
        Try
            If Msg.Sor("Fotoğrafı Silmek İstediğinize Emin Misiniz ?", False) = DialogResult.OK Then
                txtresim.Images.RemoveAt(txtresim.CurrentImageIndex)
            Else
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the photo delete button enabled only while txtresim holds at least one image.
    ''' </summary>
    Private Sub txtresim_ImageChanged(sender As Object, e As ImageChangedEventArgs) Handles txtresim.ImageChanged
        Try
            If txtresim.Images.Count = 0 Then
                btnFotoSil.Enabled = False
            Else
                btnFotoSil.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
