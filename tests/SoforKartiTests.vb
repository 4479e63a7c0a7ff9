Imports System.IO
Imports System.Reflection

''' <summary>Şoför kartının işleri (frm_sofor_karti), kullanıcının yapacağı gibi.</summary>
<TestFixture>
Public Class SoforKartiTests

    ''' <summary>
    ''' Shared across all tests so that each YeniTc call yields a different T.C. number within a
    ''' run. The format "00" pads to two digits up to 99, and from 100 on the number gets longer.
    ''' </summary>
    Private Shared sayac As Integer
    Private Shared ReadOnly PdfKlasor As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
    ''' <summary>
    ''' These texts, and AyniTc below, are compared exactly with the recorded messages, so any
    ''' wording change in the form breaks the assertions that use them.
    ''' </summary>
    Private Const Kaydet As String = "Kaydetmek İstediğinizden Emin Misiniz ?"
    Private Const Kaydedildi As String = "Kayıt İşlemi Tamamlandı ..."
    Private Const AyniTc As String = "Belirtmiş Olduğunuz T.C Kimlik No Daha Önce Tanımlanmış." & vbNewLine &
        "Yinede Kayıt İşlemine Devam Etmek İstediğinizden Emin misiniz ..."

    ''' <summary>Başlangıcın açtığı gibi: yeni şoför kartı.</summary>
    Private Shared Function KartAc() As frm_sofor_karti
        Dim f As New frm_sofor_karti : f.yeni_sofor() : f.Show()
        Return f
    End Function

    Private Shared Function YeniTc() As String
        sayac += 1
        ' Builds "9", then Ortak.Ek, then the padded counter. For example, the third call ends in
        ' "03".
        Return "9" & Ortak.Ek & sayac.ToString("00")
    End Function

    ''' <summary>Kaydın istediği alanları doldurur; T.C. No döner.</summary>
    Private Shared Function Doldur(f As frm_sofor_karti, Optional tc As String = Nothing) As String
        f.txtad.Text = "Şoför " & Ortak.Ek
        ' A caller-supplied number is used as is, which is how the duplicate T.C. test reuses one.
        ' Nothing falls back to a fresh YeniTc value.
        f.txttcno.Text = If(tc, YeniTc())
        ' Dates are entered as dd.MM.yyyy and salary with a decimal comma. The save test expects
        ' 12500.5 in the database, and the list test expects "12.500,50" back on reload.
        f.txtdogumtar.Text = "15.03.1985"
        f.txtisegiristar.Text = "01.02.2020"
        f.txtnetmaas.Text = "12500,50"
        Return f.txttcno.Text
    End Function

    ''' <summary>
    ''' The Kullanici in scope must accept the save confirmation, otherwise txtid stays empty and
    ''' CInt fails on it.
    ''' </summary>
    Private Shared Function SoforKaydet(f As frm_sofor_karti) As Integer
        Doldur(f)
        f.btnKaydet.PerformClick()
        Return CInt(f.txtid.Text)
    End Function

    Private Shared Function Sofor(sutun As String, id As Integer) As Object
        ' The column text goes into the query itself, so expressions such as COUNT(*) work as well
        ' as column names, while the id goes in as a parameter.
        Return Ortak.Deger("SELECT " & sutun & " FROM SIRKET..TARC_SOFOR WHERE PERID=@id", "@id", id)
    End Function

    Private Shared Function Resim(id As Integer) As Object
        ' Counts the stored image rows for the driver, under the fixed module and subject filters,
        ' so the tests can check that saving writes images exactly once.
        Return Ortak.Deger("SELECT COUNT(*) FROM SIRKET..RESIMLER WHERE RESIMREFNO=@id AND RESIMMODUL=120 AND RESIMKONU=2", "@id", id)
    End Function

    <Test>
    Public Sub Yeni_DegisiklikVarkenSorar_TamamTemizler()
        Using k As New Kullanici(DialogResult.Cancel, DialogResult.OK)
            Dim f = KartAc()
            ' On an untouched card Yeni asks nothing: the expected message list starts only with
            ' the question raised by the second click.
            f.btnYeni.PerformClick()
            f.txtehlno.Text = "E123"
            ' The first question is answered with Cancel, so the typed licence number survives.
            ' The next click is accepted and clears it.
            f.btnYeni.PerformClick()
            Assert.That(f.txtehlno.Text, [Is].EqualTo("E123"))
            f.btnYeni.PerformClick()
            Assert.That(f.txtehlno.Text, [Is].Empty)
            ' Clearing resets the marital status combo to "Bekar", not to an empty selection.
            Assert.That(f.txtmedenihali.SelectedItem, [Is].EqualTo("Bekar"))
            ' Loading an id with no row produces the "not found" message that sits third in the
            ' expected list.
            f.eski_sofor(-1)
            f.btnYeni.PerformClick()
            Assert.That(k.Mesajlar, [Is].EqualTo({"Yeni Kayıt Açmak İstediğinizden Emin Misiniz ?", "Yeni Kayıt Açmak İstediğinizden Emin Misiniz ?",
                                                  "Personel Kaydı Bulunamadı ...", "Yeni Kayıt Açmak İstediğinizden Emin Misiniz ?"}))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Kaydet_EklerGunceller_Fotograflar_KaydetYeniTemizler()
        Using k As New Kullanici()
            Dim f = KartAc()
            Dim tc = Doldur(f)
            ' An emptied birth date must be stored the same way as the leaving date that was never
            ' filled, which the comparison of the two columns checks.
            f.txtdogumtar.Text = ""
            f.txtmedenihali.SelectedItem = "Evli"
            f.txtCinsiyet.SelectedIndex = 1
            ' A fresh card already holds one image, so adding a second gives two stored image
            ' rows.
            f.txtresim.Images.Add(New Bitmap(5, 5))
            f.btnKaydet.PerformClick()
            Dim id = CInt(f.txtid.Text)
            Assert.That(Sofor("PERTCNO", id), [Is].EqualTo(tc))
            Assert.That(Sofor("PERMEDENIHAL", id), [Is].EqualTo("Evli"))
            Assert.That(Sofor("PERCINSIYET", id), [Is].EqualTo("Kadın"))
            Assert.That(Sofor("PERISEGIRISTAR", id), [Is].EqualTo(New Date(2020, 2, 1)))
            Assert.That(Sofor("PERNETMAAS", id), [Is].EqualTo(12500.5D))
            Assert.That(Sofor("PERDOGUMTAR", id), [Is].EqualTo(Sofor("PERAYRILISTAR", id)))
            Assert.That(Resim(id), [Is].EqualTo(2))
            f.txtad.Text = "Güncel " & Ortak.Ek
            ' Re-saving a loaded record updates it in place. The T.C. count stays 1 and the image
            ' count stays 2, so neither the row nor the images are duplicated.
            f.btnKaydet.PerformClick()
            Assert.That(Sofor("PERADISOYADI", id), [Is].EqualTo("Güncel " & Ortak.Ek))
            Assert.That(Ortak.Deger("SELECT COUNT(*) FROM SIRKET..TARC_SOFOR WHERE PERTCNO=@tc", "@tc", tc), [Is].EqualTo(1))
            Assert.That(Resim(id), [Is].EqualTo(2))
            f.txtad.Text = "Son " & Ortak.Ek
            ' KaydetYeni saves the pending change and then clears the card, so id, name and T.C.
            ' are all blank afterwards.
            f.btnKaydetYeni.PerformClick()
            Assert.That(Sofor("PERADISOYADI", id), [Is].EqualTo("Son " & Ortak.Ek))
            Assert.That(f.txtid.Text & f.txtad.Text & f.txttcno.Text, [Is].Empty)
            Doldur(f)
            ' An empty salary makes the save fail with an error mentioning Decimal, and the card
            ' is left filled rather than cleared.
            f.txtnetmaas.Text = ""
            f.btnKaydetYeni.PerformClick()
            Assert.That(f.txtad.Text, [Is].EqualTo("Şoför " & Ortak.Ek))
            ' Only inserting a new record asks for confirmation. The trace is: first insert gives
            ' Kaydet then Kaydedildi, the update gives Kaydedildi, the KaydetYeni update gives
            ' Kaydedildi, and the last new record gives Kaydet before its error.
            Assert.That(k.Mesajlar.Take(5), [Is].EqualTo({Kaydet, Kaydedildi, Kaydedildi, Kaydedildi, Kaydet}))
            Assert.That(k.Mesajlar(5), Does.Contain("Decimal"))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Liste_SecilenSoforYeniKartta_BosTarihlerBos()
        Dim f = KartAc()
        Dim id As Integer
        Using New Kullanici()
            Doldur(f)
            f.txtRaporTar.Text = "10.05.2023"
            f.chkpsikoteknik.Checked = True
            f.txtkangrubu.SelectedItem = "0 Rh+"
            id = SoforKaydet(f)
        End Using
        ' Runs against the list form when it opens. It focuses the grid row whose PERID is the
        ' saved id, then double-clicks the grid to open that driver.
        Dim secim As Action(Of Form) = Sub(l)
                                           Dim g = CType(l, frm_sofor_list).GridView1
                                           For i = 0 To g.DataRowCount - 1
                                               If CInt(g.GetRowCellValue(i, "PERID")) = id Then g.FocusedRowHandle = i
                                           Next
                                           CType(l, frm_sofor_list).GridControl1.RaiseDoubleClick()
                                       End Sub
        Using k As New Kullanici(secim)
            ' Snapshot of the open cards, so that Except isolates the one card opened from the
            ' list. Single fails if none or several appear.
            Dim acik = Application.OpenForms.OfType(Of frm_sofor_karti).ToList()
            f.btnListe.PerformClick()
            Dim y = Application.OpenForms.OfType(Of frm_sofor_karti).Except(acik).Single()
            Assert.That(y.txtid.Text, [Is].EqualTo(id.ToString))
            Assert.That(y.txtad.Text, [Is].EqualTo("Şoför " & Ortak.Ek))
            Assert.That(y.txtdogumtar.Text & "|" & y.txtisegiristar.Text & "|" & y.txtRaporTar.Text, [Is].EqualTo("15.03.1985|01.02.2020|10.05.2023"))
            ' Dates that were never entered must come back blank rather than as a default date.
            Assert.That(y.txtAyrilisTar.Text & y.txtEhlVerilisTar.Text & y.txtPsikoGecerlilik.Text, [Is].Empty)
            ' The card was saved with the default gender, so SelectedIndex 0 is expected together
            ' with the ticked psychotechnic box.
            Assert.That(y.chkpsikoteknik.Checked And y.txtCinsiyet.SelectedIndex = 0, [Is].True)
            Assert.That(y.txtkangrubu.SelectedItem, [Is].EqualTo("0 Rh+"))
            Assert.That(y.txtnetmaas.Text, [Is].EqualTo("12.500,50"))
            Assert.That(y.txtresim.Images.Count, [Is].EqualTo(1))
            Assert.That(y.btnSil.Enabled, [Is].True)
            ' Yeni on a freshly loaded, unchanged card raises no question, and neither does
            ' closing it, so the message list stays empty.
            y.btnYeni.PerformClick()
            y.Close()
            Assert.That(k.Mesajlar, [Is].Empty)
        End Using
        f.Close()
    End Sub

    <Test>
    Public Sub Sil_IptalKorur_TamamSilerVeTemizler()
        Using k As New Kullanici(DialogResult.OK, DialogResult.OK, DialogResult.Cancel)
            Dim f = KartAc()
            Dim id = SoforKaydet(f)
            ' The first delete question is declined, so the row remains. The second is accepted,
            ' which deletes the row, clears the card and disables Sil.
            f.btnSil.PerformClick()
            Assert.That(Sofor("COUNT(*)", id), [Is].EqualTo(1))
            f.btnSil.PerformClick()
            Assert.That(Sofor("COUNT(*)", id), [Is].EqualTo(0))
            Assert.That(f.txtid.Text & f.txtad.Text, [Is].Empty)
            Assert.That(f.btnSil.Enabled, [Is].False)
            ' Skip(2) drops the two messages produced by saving the record first.
            Assert.That(k.Mesajlar.Skip(2), [Is].EqualTo({"Silmek İstediğinizden Emin Misiniz ?", "Silmek İstediğinizden Emin Misiniz ?", "Silme İşlemi Tamamlandı ..."}))
            f.Close()
        End Using
    End Sub

    ''' <summary>Yazıcının (cups-pdf) ~/PDF'e yazdığı yeni PDF'lerin metinleri.</summary>
    Private Shared Function YeniPdfMetinleri(onceki As String()) As IEnumerable(Of String)
        ' Only PDFs absent from the earlier snapshot are read. Each one goes through pdftotext
        ' with "-" so its text comes back on standard output, and the path is quoted so spaces
        ' survive. ToList makes every call rescan the folder.
        Return Directory.GetFiles(PdfKlasor, "*.pdf").Except(onceki).Select(
            Function(d)
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & d & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Return p.StandardOutput.ReadToEnd()
            End Function).ToList()
    End Function

    <Test>
    Public Sub Yazdir_IdIleAcilir_SoforuGosterir_PdfYazar()
        Dim onceki = Directory.GetFiles(PdfKlasor, "*.pdf")
        Dim baslik As String = Nothing
        ' Handles the print design dialog: it records the caption, presses its print button and
        ' closes it, so the test never blocks on the dialog.
        Dim yazdir As Action(Of Form) = Sub(d)
                                            baslik = d.Text
                                            CType(d, ObredexForms.FrmListDizaynTip).btnYazdir.PerformClick()
                                            d.Close()
                                        End Sub
        Dim tc As String
        Using k As New Kullanici(yazdir)
            Dim f = KartAc()
            ' Printing stays disabled until the card has a saved record.
            Assert.That(f.btnYazdir.Enabled, [Is].False)
            SoforKaydet(f)
            tc = f.txttcno.Text
            f.btnYazdir.PerformClick()
            Assert.That(baslik, [Is].EqualTo("Şoför Kartı - Yazdır"))
            Assert.That(k.Mesajlar, [Is].EqualTo({Kaydet, Kaydedildi}))
            f.Close()
        End Using
        Dim bulundu = False
        ' Printing finishes outside the test, so the folder is polled up to 30 times at 500 ms,
        ' about 15 seconds. A file passes only if it shows both the T.C. number and the formatted
        ' salary.
        For i = 1 To 30
            Threading.Thread.Sleep(500)
            bulundu = YeniPdfMetinleri(onceki).Any(Function(m) m.Contains(tc) And m.Contains("12.500,50"))
            If bulundu Then Exit For
        Next
        Assert.That(bulundu, [Is].True)
    End Sub

    <Test>
    Public Sub KayitBilgisi_BosIdHataVerir_SoforunKendiKaydiniGosterir()
        Dim satirlar As DataTable = Nothing
        Using k As New Kullanici(New Action(Of Form)(Sub(frm)
                                                         satirlar = CType(DirectCast(frm, frm_arac_kayitbil).GridControl1.DataSource, DataTable)
                                                         frm.Close()
                                                     End Sub))
            Dim f = KartAc()
            ' With no saved id, the record info request fails with a conversion error mentioning
            ' Integer, which is why the later check skips one message.
            f.btnKayitBilgisi.PerformClick()
            Assert.That(k.Mesajlar.Single(), Does.Contain("Integer"))
            Dim id = SoforKaydet(f)
            ' Writes a known creator code and creation time straight into the row. Re-saving then
            ' records the current user as updater, which produces the two history rows checked
            ' below.
            Ortak.Calistir("UPDATE TARC_SOFOR SET PERILKKULKOD='İLK',PERILKTAR='20240105 09:15:00' WHERE PERID=@id", "@id", id)
            f.btnKaydet.PerformClick()
            f.btnKayitBilgisi.PerformClick()
            Assert.That(k.Mesajlar.Skip(1), [Is].EqualTo({Kaydet, Kaydedildi, Kaydedildi}))
            Assert.That(satirlar.Rows.Count, [Is].EqualTo(2))
            ' Row 0 is the update by the logged-in user with today's date and time. Row 1 is the
            ' creation entry, showing the injected time as dd.MM.yyyy HH:mm.
            Assert.That(satirlar.Rows(0).ItemArray.Take(3), [Is].EqualTo({"Güncelleme", ObredexCommon.Islemler.KulKod, ""}))
            Assert.That(CStr(satirlar.Rows(0)(3)), Does.StartWith(Date.Today.ToString("dd.MM.yyyy ")))
            Assert.That(satirlar.Rows(1).ItemArray, [Is].EqualTo({"Oluşturma", "İLK", "", "05.01.2024 09:15"}))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Fotograflar_EkleSilSorar_SilSayiyaGore_CiftTiklamaGosterir()
        Dim dosya = AracKartiTests.KucukPng(Path.GetTempPath(), "sofor_" & Ortak.Ek & ".png", 6)
        Dim gorulen As List(Of Image) = Nothing
        Dim goster As Action(Of Form) = Sub(d)
                                            gorulen = CType(d, frm_ImageView).imageSlider1.Images.ToList()
                                            d.Close()
                                        End Sub
        ' The answers follow the order of the dialogs this test triggers: the file to add, a
        ' declined delete, an accepted delete, the image viewer handled by goster, and a final
        ' accepted delete.
        Using k As New Kullanici(dosya, DialogResult.Cancel, DialogResult.OK, goster, DialogResult.OK)
            Dim f = KartAc()
            Dim resim = f.txtresim.Controls.OfType(Of PictureBox).Single()
            ' PictureBox gives no public way to raise a double-click, so the protected
            ' OnDoubleClick is invoked through reflection.
            Dim ciftTikla As Action = Sub() GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(resim, {EventArgs.Empty})
            Assert.That(f.btnFotoSil.Enabled, [Is].True)
            f.btnFotoEkle.PerformClick()
            Assert.That(f.txtresim.Images.Count, [Is].EqualTo(2))
            Assert.That(f.txtresim.Images(1).Size, [Is].EqualTo(New Size(6, 6)))
            f.btnFotoSil.PerformClick()
            ' The first delete is cancelled, so both images remain.
            Assert.That(f.txtresim.Images.Count, [Is].EqualTo(2))
            f.btnFotoSil.PerformClick()
            Assert.That(f.txtresim.Images.Count, [Is].EqualTo(1))
            ciftTikla()
            ' The viewer shows exactly the images still on the card.
            Assert.That(gorulen, [Is].EqualTo(f.txtresim.Images.ToList()))
            f.btnFotoSil.PerformClick()
            Assert.That(f.txtresim.Images.Count, [Is].EqualTo(0))
            Assert.That(f.btnFotoSil.Enabled, [Is].False)
            ' Double-clicking with no images opens no viewer and raises no message, so only the
            ' three delete questions are recorded.
            ciftTikla()
            Assert.That(k.Mesajlar.Where(Function(m) m <> "Fotoğrafı Silmek İstediğinize Emin Misiniz ?"), [Is].Empty)
            Assert.That(k.Mesajlar.Count, [Is].EqualTo(3))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Kapat_KaydedilmemisDegisiklikteSorar_IptalAcikTutar()
        Using k As New Kullanici(DialogResult.Cancel, DialogResult.OK)
            Dim f = KartAc()
            f.chkpsikoteknik.Checked = True
            ' A change is pending, so closing asks first. Cancel keeps the card open, and the
            ' later OK disposes it.
            f.btnKapat.PerformClick()
            Assert.That(f.Visible, [Is].True)
            f.btnKapat.PerformClick()
            Assert.That(f.IsDisposed, [Is].True)
            Dim g = KartAc()
            ' An untouched card closes without asking, which is why the warning appears only twice
            ' in total.
            g.btnKapat.PerformClick()
            Assert.That(g.IsDisposed, [Is].True)
            Assert.That(k.Mesajlar.Distinct(), [Is].EqualTo({"Ekrandaki Bilgi Kaydedilmemiş." & vbCrLf & "Kaydetmeden Çıkmak İstediğinizden Emin Misiniz ?"}))
            Assert.That(k.Mesajlar.Count, [Is].EqualTo(2))
        End Using
    End Sub

    <Test>
    Public Sub Kaydet_EksikAlanlarVeTarihSirasi_Reddedilir()
        Using k As New Kullanici()
            Dim f = KartAc()
            Dim tc = YeniTc()
            ' Each click reports only the first failing check, in this order: name, T.C., marital
            ' status, gender, start date, leaving date against start date.
            f.btnKaydet.PerformClick()
            f.txtad.Text = "Eksik " & Ortak.Ek
            f.btnKaydet.PerformClick()
            f.txttcno.Text = tc
            ' The marital status and gender combos start preselected, so they are emptied on
            ' purpose to trigger their own messages.
            f.txtmedenihali.SelectedIndex = -1
            f.btnKaydet.PerformClick()
            f.txtmedenihali.SelectedIndex = 0
            f.txtCinsiyet.SelectedIndex = -1
            f.btnKaydet.PerformClick()
            f.txtCinsiyet.SelectedIndex = 0
            f.btnKaydet.PerformClick()
            f.txtisegiristar.Text = "01.02.2020"
            ' A leaving date one day before the start date is rejected. No row is written, so the
            ' T.C. count stays 0 and the id stays empty.
            f.txtAyrilisTar.Text = "31.01.2020"
            f.btnKaydet.PerformClick()
            Assert.That(k.Mesajlar, [Is].EqualTo({"Lütfen Şöfor Ad ve Soyadını Giriniz ...", "Lütfen T.C.Kimlik No Girişi Yapınız ...",
                "Lütfen Medeni Hal Durumunu Seçiniz ...", "Lütfen Cinsiyet Seçiniz ...", "Lütfen İşe Giriş Tarihini Giriniz ...",
                "Ayrılış Tarihi Giriş Tarihinden Küçük Olamaz ..."}))
            Assert.That(Ortak.Deger("SELECT COUNT(*) FROM SIRKET..TARC_SOFOR WHERE PERTCNO=@tc", "@tc", tc), [Is].EqualTo(0))
            Assert.That(f.txtid.Text, [Is].Empty)
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Kaydet_AyniTcNo_UyarirIptalDurdurur_TamamKaydeder()
        Using k As New Kullanici(DialogResult.OK, DialogResult.OK, DialogResult.Cancel, DialogResult.OK, DialogResult.OK)
            Dim f = KartAc()
            Dim tc = Doldur(f)
            f.btnKaydet.PerformClick()
            Dim g = KartAc()
            Doldur(g, tc)
            ' The duplicate T.C. warning comes before the save confirmation. Cancelling it stops
            ' the save, so g gets no id and only one row exists.
            g.btnKaydet.PerformClick()
            Assert.That(g.txtid.Text, [Is].Empty)
            Assert.That(Ortak.Deger("SELECT COUNT(*) FROM SIRKET..TARC_SOFOR WHERE PERTCNO=@tc", "@tc", tc), [Is].EqualTo(1))
            ' Accepting the warning on the second try inserts a second row with the same T.C.
            ' under a different id.
            g.btnKaydet.PerformClick()
            Assert.That(Ortak.Deger("SELECT COUNT(*) FROM SIRKET..TARC_SOFOR WHERE PERTCNO=@tc", "@tc", tc), [Is].EqualTo(2))
            Assert.That(g.txtid.Text, [Is].Not.EqualTo(f.txtid.Text).And.Not.Empty)
            Assert.That(k.Mesajlar, [Is].EqualTo({Kaydet, Kaydedildi, AyniTc, AyniTc, Kaydet, Kaydedildi}))
            f.Close() : g.Close()
        End Using
    End Sub

End Class
