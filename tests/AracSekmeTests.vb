Imports System.IO

''' <summary>Araç kartının ilgili sekmeleri (sigorta, MTV, ceza, muayene, bakım, sefer), kullanıcının yapacağı gibi.</summary>
<TestFixture>
Public Class AracSekmeTests

    ''' <summary>
    ''' Exact dialog texts that the Mesajlar assertions compare against. Any change in the form's
    ''' wording breaks these comparisons, and the tests match them character for character.
    ''' </summary>
    Private Const Sor As String = "Kaydetmek İstediğinizden Emin Misiniz ?"
    Private Const Kaydedildi As String = "Kayıt İşlemi Tamamlandı ..."
    Private Const SilSor As String = "Silmek İstediğinizden Emin Misiniz ?"
    Private Const Silindi As String = "Silme İşlemi Tamamlandı ..."
    Private Const YeniSor As String = "Yeni Kayıt Açmak İstediğinizden Emin Misiniz ?"

    ''' <summary>Kartı açar ve bir araç kaydeder: araç yüklüdür, sekmeler görünür.</summary>
    Private Shared Function Kart() As frm_arac
        ' The card is opened and a vehicle saved inside a Kullanici scope that ends before the
        ' form is returned. Each test then opens its own Kullanici and checks only the messages
        ' raised from that point on.
        Using New Kullanici()
            Dim f = AracKartiTests.KartAc()
            AracKartiTests.AracKaydet(f)
            Return f
        End Using
    End Function

    Private Shared Function Satirlar(tablo As String, alan As String, id As Object) As DataTable
        Return Ortak.Tablo("SELECT * FROM SIRKET.." & tablo & " WHERE " & alan & "=@id", "@id", id)
    End Function

    ''' <summary>
    ''' Returns the requested columns in the order given, so a row can be compared with a literal
    ''' expected array in one assertion. A NULL column would show up as DBNull.Value in that array.
    ''' </summary>
    Private Shared Function Alanlar(r As DataRow, ParamArray adlar() As String) As Object()
        Return adlar.Select(Function(a) r(a)).ToArray()
    End Function

    ''' <summary>Grubun "Dışa Ver" düğmesine basar, FrmExport'ta dosya adını yazıp aktarır; CSV satırlarını döner.</summary>
    Friend Shared Function DisaVer(g As DevExpress.XtraEditors.GroupControl) As String()
        ' The file name is built from the group's Name and Ortak.Ek, so each group exports to its
        ' own temp file.
        Dim dosya = Path.Combine(Path.GetTempPath(), g.Name & "_" & Ortak.Ek & ".csv")
        ' Removes any earlier file so that a leftover from a previous run cannot pass the read
        ' below.
        File.Delete(dosya)
        ' The Action passed to Kullanici receives the export form. It fills in the target path,
        ' then queues the Aktar click with BeginInvoke instead of clicking at once, so the click
        ' runs when the form's message loop processes it.
        Using k As New Kullanici(New Action(Of Form)(Sub(x)
                                                         Dim e = DirectCast(x, ObredexForms.FrmExport)
                                                         e.txtDosya.Text = dosya
                                                         x.BeginInvoke(New Action(Sub() e.btnAktar.PerformClick()))
                                                     End Sub))
            g.PerformCustomButtonClick()
            ' Expects exactly one message: the completion text followed by the path on a second
            ' line. Any warning or error text would make the array differ.
            Assert.That(k.Mesajlar, [Is].EqualTo({"Dışa Aktarma İşlemi Tamamlandı ..." & vbCrLf & dosya}))
        End Using
        ' The CSV is read before the file is deleted. The callers expect a header line and one
        ' data row, with fields separated by ";".
        Dim metin = File.ReadAllLines(dosya)
        File.Delete(dosya)
        Return metin
    End Function

    ''' <summary>
    ''' Leaves the end date unset. The form fills txtsigortabitis from the start date, which
    ''' Sigorta_KaydetYukleGuncelleSil_DisaAktar and Kural_SigortaBitisi365GunSonra_KayitKontrolleri
    ''' assert.
    ''' </summary>
    Private Shared Sub Sigorta(f As frm_arac, baslangic As String, police As String, tutar As String)
        f.txtsigortatip.SelectedItem = "Kasko"
        f.txtsigortabaslangic.Text = baslangic
        f.txtsigortapoliceno.Text = police
        f.txtsigortafirma.Text = "Anadolu"
        f.txtsigortatutar.Text = tutar
    End Sub

    ''' <summary>
    ''' Writes one row of the GridView6 bakım detail grid. The açıklama is built from the masraf
    ''' text plus " değişimi", so each row gets a distinct description.
    ''' </summary>
    Private Shared Sub Satir(f As frm_arac, i As Integer, masraf As String, tutar As Decimal)
        f.GridView6.SetRowCellValue(i, "BAKHARMASRAF", masraf)
        f.GridView6.SetRowCellValue(i, "BAKHARACIKLAMA", masraf & " değişimi")
        f.GridView6.SetRowCellValue(i, "BAKHARTUTAR", tutar)
    End Sub

    ''' <summary>
    ''' Fills a complete fiş with two detail rows: 1200.50 + 300 = 1500.50. The bakım tests check
    ''' this total and then 1600.50 after row 1 is changed to 400.
    ''' </summary>
    Private Shared Sub Bakim(f As frm_arac, masraf As String)
        f.txtbakimtar.Text = "15.04.2023"
        f.txtbakimkm.Text = "45000"
        f.txtbakimevrakno.Text = "E" & Ortak.Ek
        Satir(f, 0, masraf, 1200.5D)
        Satir(f, 1, "Filtre " & Ortak.Ek, 300D)
    End Sub

    Private Shared Function PerId(ad As String) As Integer
        ' Personnel are looked up by name plus the Ortak.Ek suffix, so the same call gives the id
        ' that the sefer assertions expect back from the database.
        Return CInt(Ortak.Deger("SELECT PERID FROM IK..TIK_PERSONEL WHERE PERADI=@ad", "@ad", ad & " " & Ortak.Ek))
    End Function

    Private Shared Sub Cikis(f As frm_arac, tarih As String, saat As String)
        f.txtCikisTar.Text = tarih
        f.txtCikisSaat.Text = saat
        ' The fixed departure km of 12500 is the base for the returns: 12740 gives 240 km and
        ' 12600 gives 100 km.
        f.txtCikisKm.Text = "12500"
        f.txtGorevYeri.Text = "Ankara " & Ortak.Ek
        f.txtGorevlendiren.EditValue = PerId("Test Yönetici")
        f.txtGorevli.EditValue = PerId("Test Görevli")
    End Sub

    <Test>
    Public Sub Sigorta_KaydetYukleGuncelleSil_DisaAktar()
        ' id is the key of the vehicle just saved by Kart(). Every table query in this test
        ' filters on it.
        Dim f = Kart(), id = CInt(f.txtid.Text), police = "P" & Ortak.Ek
        Using k As New Kullanici()
            Sigorta(f, "10.01.2023", police, "1250,50")
            ' With a start of 10.01.2023 the end becomes 10.01.2024. 2023 is not a leap year, so
            ' 365 days and one calendar year land on the same date.
            Assert.That(f.txtsigortabitis.Text, [Is].EqualTo("10.01.2024"))
            f.btnSigortaKaydet.PerformClick()
            Dim r = Satirlar("TARC_SIGORTA", "ARACID", id)
            Assert.That(r.Rows.Count, [Is].EqualTo(1))
            ' The "Kasko" choice is stored as TIP 2. The text "1250,50" is parsed with a comma
            ' decimal separator and stored as 1250.5.
            Assert.That(Alanlar(r.Rows(0), "TIP", "BASTAR", "BITTAR", "POLICENO", "TUTAR"), [Is].EqualTo(New Object() {2, #1/10/2023#, #1/10/2024#, police, 1250.5D}))
            ' After a successful save the sigorta fields are cleared, including the id. The next
            ' save therefore inserts unless a row is loaded again.
            Assert.That(f.txtsigortaid.Text & f.txtsigortapoliceno.Text, [Is].Empty)
            f.GridView2.FocusedRowHandle = 0
            f.GridControl2.RaiseDoubleClick()
            ' Double-clicking the focused grid row loads it back. Dates and amounts are shown
            ' again in the dd.MM.yyyy and "1250,50" formats.
            Assert.That({f.txtsigortaid.Text, f.txtsigortatip.Text, f.txtsigortabaslangic.Text, f.txtsigortabitis.Text, f.txtsigortapoliceno.Text, f.txtsigortatutar.Text},
                        [Is].EqualTo({r.Rows(0)("ID").ToString, "Kasko", "10.01.2023", "10.01.2024", police, "1250,50"}))
            f.txtsigortafirma.Text = "Axa"
            ' Dots are thousands separators here, so "1.234.567,89" must be stored as 1234567.89.
            f.txtsigortatutar.Text = "1.234.567,89"
            f.btnSigortaKaydet.PerformClick()
            r = Satirlar("TARC_SIGORTA", "ARACID", id)
            Assert.That(Alanlar(r.Rows(0), "FIRMA", "TIP", "TUTAR"), [Is].EqualTo(New Object() {"Axa", 2, 1234567.89D}))
            ' The count and the grid row total are concatenated, so "11" means one database row
            ' and one grid row. The update replaced the record instead of adding one.
            Assert.That(r.Rows.Count & f.GridView2.DataRowCount, [Is].EqualTo("11"))
            ' Sigorta saves raise only the completion message, with no confirmation question,
            ' unlike the MTV, ceza, muayene, bakım and sefer saves.
            Assert.That(k.Mesajlar, [Is].EqualTo({Kaydedildi, Kaydedildi}))
        End Using
        Dim csv = DisaVer(f.GroupControl10)
        Assert.That(csv(0), [Does].Contain("Poliçe No;Firma"))
        Assert.That(csv.Length = 2 AndAlso csv(1).Contains(police) AndAlso csv(1).Contains("Kasko;10.01.2023"), [Is].True, String.Join("|", csv))
        Using k As New Kullanici()
            ' The record is reloaded before deleting, because the update above cleared the loaded
            ' id.
            f.GridControl2.RaiseDoubleClick()
            f.btnSigortaSil.PerformClick()
            ' Summing the database count and the grid count proves that both are empty after the
            ' delete.
            Assert.That(Satirlar("TARC_SIGORTA", "ARACID", id).Rows.Count + f.GridView2.DataRowCount, [Is].EqualTo(0))
            Assert.That(f.txtsigortaid.Text, [Is].Empty)
            Assert.That(k.Mesajlar, [Is].EqualTo({SilSor, Silindi}))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Mtv_KaydetYukleGuncelleSil_OdendiOdemeTipiniAcar_DisaAktar()
        Dim f = Kart(), id = CInt(f.txtid.Text)
        Using k As New Kullanici()
            ' The payment type and its label start disabled while the paid box is unchecked.
            Assert.That(f.txtmtvodemetip.Enabled Or f.LabelControl45.Enabled, [Is].False)
            f.txtmtvyil.SelectedItem = 2023
            f.txtmtvtipi.EditValue = 2
            f.chkmtvodendi.Checked = True
            Assert.That(f.txtmtvodemetip.Enabled And f.LabelControl45.Enabled, [Is].True)
            f.txtmtvodemetip.SelectedItem = "Kredi Kartı"
            f.txtmtvtutar.Text = "1500,75"
            ' BarButtonItem38 is the MTV save. The expected messages show that it asks Sor before
            ' saving.
            f.BarButtonItem38.PerformClick()
            Dim r = Satirlar("TARC_MTV", "ARACID", id)
            Assert.That(r.Rows.Count, [Is].EqualTo(1))
            Assert.That(Alanlar(r.Rows(0), "DONEM", "TIPI", "ODENDI", "ODEMETURU", "TUTAR"), [Is].EqualTo(New Object() {2023, 2, True, "Kredi Kartı", 1500.75D}))
            ' After a save the id is cleared and the payment type is disabled again, so the form
            ' is back in its unpaid state.
            Assert.That(f.txtmtvid.Text = "" And Not f.txtmtvodemetip.Enabled, [Is].True)
            f.GridView1.FocusedRowHandle = 0
            f.GridControl1.RaiseDoubleClick()
            ' Tipi value 2 is displayed as "2.Taksit" when the row is loaded back.
            Assert.That({f.txtmtvid.Text, f.txtmtvyil.Text, f.txtmtvtipi.Text, f.txtmtvodemetip.Text, f.txtmtvtutar.Text},
                        [Is].EqualTo({r.Rows(0)("MTVID").ToString, "2023", "2.Taksit", "Kredi Kartı", "1500,75"}))
            Assert.That(f.chkmtvodendi.Checked And f.txtmtvodemetip.Enabled, [Is].True)
            f.txtmtvaciklama.Text = "Güncel"
            f.BarButtonItem38.PerformClick()
            r = Satirlar("TARC_MTV", "ARACID", id)
            Assert.That(r.Rows.Count & r.Rows(0)("ACIKLAMA") & f.GridView1.DataRowCount, [Is].EqualTo("1Güncel1"))
            f.GridControl1.RaiseDoubleClick()
            ' BarButtonItem39 clears the MTV fields. The expected message list shows no
            ' confirmation question for it.
            f.BarButtonItem39.PerformClick()
            Assert.That(f.txtmtvid.Text & f.txtmtvaciklama.Text & f.txtmtvodemetip.Text, [Is].Empty)
            Assert.That(k.Mesajlar, [Is].EqualTo({Sor, Kaydedildi, Sor, Kaydedildi}))
        End Using
        Dim csv = DisaVer(f.GroupControl11)
        Assert.That(csv(0), [Does].Contain("Dönem;Taksit"))
        Assert.That(csv.Length = 2 AndAlso csv(1).StartsWith("2023;") AndAlso csv(1).Contains("Güncel"), [Is].True, String.Join("|", csv))
        Using k As New Kullanici()
            f.GridControl1.RaiseDoubleClick()
            ' BarButtonItem40 deletes the reloaded MTV record, with the usual two delete messages.
            f.BarButtonItem40.PerformClick()
            Assert.That(Satirlar("TARC_MTV", "ARACID", id).Rows.Count + f.GridView1.DataRowCount, [Is].EqualTo(0))
            Assert.That(k.Mesajlar, [Is].EqualTo({SilSor, Silindi}))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Ceza_KaydetYukleGuncelleSil_OdendiPaneli_Madde_SurucuSecimi_DisaAktar()
        ' Inserts a driver with a unique name so that the driver list opened from the ceza tab has
        ' a row to pick.
        Dim f = Kart(), id = CInt(f.txtid.Text), surucu = "Test Sürücü " & Ortak.Ek, no = "C" & Ortak.Ek
        Ortak.Calistir("INSERT INTO SIRKET..TARC_SOFOR(PERADISOYADI) VALUES(@ad)", "@ad", surucu)
        Dim madde = CInt(Ortak.Deger("SELECT CEZA_ID FROM SIRKET..TARC_TAN_CEZAMAD WHERE CEZA_MADDE=@m", "@m", "51/" & Ortak.Ek))
        ' Runs against the driver list form. It focuses the last row whose name equals surucu and
        ' double-clicks the grid to select it.
        Dim sec As Action(Of Form) = Sub(x)
                                         Dim l = DirectCast(x, frm_sofor_list)
                                         For i = 0 To l.GridView1.DataRowCount - 1
                                             If CStr(l.GridView1.GetRowCellValue(i, "PERADISOYADI")) = surucu Then l.GridView1.FocusedRowHandle = i
                                         Next
                                         l.GridControl1.RaiseDoubleClick()
                                     End Sub
        Using k As New Kullanici(sec)
            f.XtraTabControl_arac.SelectedTabPage = f.sayfa_ceza
            ' Selecting the article fills txtcezamaddeaciklama from the article's description.
            f.txtcezamaddeleri.EditValue = madde
            Assert.That(f.txtcezamaddeaciklama.Text, [Is].EqualTo("Hız sınırını aşmak"))
            f.txtcezatar.Text = "05.03.2023"
            f.txtcezano.Text = no
            f.txtcezatutar.Text = "1.000,00"
            Assert.That(f.cezapanel.Enabled, [Is].False)
            ' Checking paid enables cezapanel and, because the paid amount was empty, fills it
            ' with 75 % of the fine: 1000 × 0.75 = 750,00.
            f.chkcezaodendi.Checked = True
            Assert.That(f.cezapanel.Enabled, [Is].True)
            Assert.That(f.txtcezaodenentutar.Text, [Is].EqualTo("750,00"))
            f.txtcezaodemeturu.SelectedItem = "Nakit"
            ' Clicks the first Button inside the driver editor. The sec action then picks the
            ' driver in the list that opens.
            f.txtcezasurucu.Controls.OfType(Of Button)().First().PerformClick()
            Assert.That(f.txtcezasurucu.Text, [Is].EqualTo(surucu))
            f.btnCezaKaydet.PerformClick()
            Dim r = Satirlar("TARC_CEZA", "ARAC_ID", id)
            Assert.That(r.Rows.Count, [Is].EqualTo(1))
            Assert.That(Alanlar(r.Rows(0), "CEZA_TAR", "CEZA_NO", "CEZA_TUTAR", "CEZA_SURUCU", "CEZA_MADDESI", "CEZA_ODENDI", "CEZA_ODEMETURU", "CEZA_ODEMETUTAR"),
                        [Is].EqualTo(New Object() {#3/5/2023#, no, 1000D, surucu, madde, True, "Nakit", 750D}))
            ' A successful save clears the id, the number and the driver.
            Assert.That(f.txtcezaid.Text & f.txtcezano.Text & f.txtcezasurucu.Text, [Is].Empty)
            f.GridView3.FocusedRowHandle = 0
            f.GridControl3.RaiseDoubleClick()
            Assert.That({f.txtcezaid.Text, f.txtcezatar.Text, f.txtcezano.Text, f.txtcezatutar.Text, f.txtcezaodenentutar.Text, f.txtcezasurucu.Text, f.txtcezamaddeaciklama.Text, f.txtcezaodemeturu.Text},
                        [Is].EqualTo({r.Rows(0)("CEZA_ID").ToString, "05.03.2023", no, "1.000,00", "750,00", surucu, "Hız sınırını aşmak", "Nakit"}))
            Assert.That(f.chkcezaodendi.Checked, [Is].True)
            f.txtcezaaciklama.Text = "Güncel"
            f.txtcezatutar.Text = "234.567,89"
            ' The paid amount is typed by hand. 234567.89 × 0.75 = 175925.9175, which rounds to
            ' 175925.92.
            f.txtcezaodenentutar.Text = "175.925,92"
            f.btnCezaKaydet.PerformClick()
            r = Satirlar("TARC_CEZA", "ARAC_ID", id)
            Assert.That(r.Rows.Count & r.Rows(0)("CEZA_ACIKLAMA") & f.GridView3.DataRowCount, [Is].EqualTo("1Güncel1"))
            Assert.That(Alanlar(r.Rows(0), "CEZA_TUTAR", "CEZA_ODEMETUTAR"), [Is].EqualTo(New Object() {234567.89D, 175925.92D}))
            f.GridControl3.RaiseDoubleClick()
            ' btnCezaYeni resets the form, including the description text, the paid box and the
            ' panel. The message list shows no confirmation for it.
            f.btnCezaYeni.PerformClick()
            Assert.That(f.txtcezaid.Text & f.txtcezano.Text & f.txtcezasurucu.Text & f.txtcezamaddeaciklama.Text, [Is].Empty)
            Assert.That(f.chkcezaodendi.Checked Or f.cezapanel.Enabled, [Is].False)
            Assert.That(k.Mesajlar, [Is].EqualTo({Sor, Kaydedildi, Sor, Kaydedildi}))
        End Using
        Dim csv = DisaVer(f.GroupControl12)
        Assert.That(csv(0), [Does].Contain("Ceza Tarihi;Tutanak No"))
        Assert.That(csv.Length = 2 AndAlso csv(1).Contains(no) AndAlso csv(1).Contains(surucu), [Is].True, String.Join("|", csv))
        Using k As New Kullanici()
            f.GridControl3.RaiseDoubleClick()
            ' Deleting works on the record reloaded by the double-click. It removes the database
            ' row and the grid row.
            f.btnCezaSil.PerformClick()
            Assert.That(Satirlar("TARC_CEZA", "ARAC_ID", id).Rows.Count + f.GridView3.DataRowCount, [Is].EqualTo(0))
            Assert.That(k.Mesajlar, [Is].EqualTo({SilSor, Silindi}))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Muayene_KaydetYukleGuncelleSil_DisaAktar()
        Dim f = Kart(), id = CInt(f.txtid.Text), sonuc = "Geçti " & Ortak.Ek
        Using k As New Kullanici()
            f.txttuvtar.Text = "01.06.2023"
            f.txttuvbitistar.Text = "01.06.2025"
            f.txttuvtutar.Text = "850,50"
            f.txttuvkusur.Text = "Far ayarı"
            f.txttuvsonuc.Text = sonuc
            f.btnMuayeneKaydet.PerformClick()
            Dim r = Satirlar("TARC_TUV", "TUVARACID", id)
            Assert.That(r.Rows.Count, [Is].EqualTo(1))
            Assert.That(Alanlar(r.Rows(0), "TUVTAR", "TUVBITTAR", "TUVTUTAR", "TUVKUSUR", "TUVSONUC"), [Is].EqualTo(New Object() {#6/1/2023#, #6/1/2025#, 850.5D, "Far ayarı", sonuc}))
            ' Unlike sigorta and MTV, a muayene save keeps the new id in txttuvid. The second save
            ' therefore updates the same row, as the "1Kaldı1" check confirms.
            Assert.That(f.txttuvid.Text, [Is].EqualTo(r.Rows(0)("TUVID").ToString))
            f.txttuvsonuc.Text = "Kaldı"
            f.btnMuayeneKaydet.PerformClick()
            r = Satirlar("TARC_TUV", "TUVARACID", id)
            Assert.That(r.Rows.Count & r.Rows(0)("TUVSONUC") & f.GridView5.DataRowCount, [Is].EqualTo("1Kaldı1"))
            ' btnMuayeneYeni asks YeniSor first, which is the fifth expected message.
            f.btnMuayeneYeni.PerformClick()
            Assert.That(f.txttuvid.Text & f.txttuvtar.Text & f.txttuvsonuc.Text, [Is].Empty)
            f.GridView5.FocusedRowHandle = 0
            f.GridControl5.RaiseDoubleClick()
            Assert.That({f.txttuvid.Text, f.txttuvtar.Text, f.txttuvbitistar.Text, f.txttuvtutar.Text, f.txttuvkusur.Text, f.txttuvsonuc.Text},
                        [Is].EqualTo({r.Rows(0)("TUVID").ToString, "01.06.2023", "01.06.2025", "850,50", "Far ayarı", "Kaldı"}))
            Assert.That(k.Mesajlar, [Is].EqualTo({Sor, Kaydedildi, Sor, Kaydedildi, YeniSor}))
        End Using
        Dim csv = DisaVer(f.GroupControl13)
        Assert.That(csv(0), [Does].Contain("Muayene Tarihi;Bitiş Tarihi"))
        Assert.That(csv.Length = 2 AndAlso csv(1).Contains("Kaldı"), [Is].True, String.Join("|", csv))
        Using k As New Kullanici()
            ' No reload is needed before this delete: the record loaded by the double-click at 244
            ' is still open on the form.
            f.btnMuayeneSil.PerformClick()
            Assert.That(Satirlar("TARC_TUV", "TUVARACID", id).Rows.Count + f.GridView5.DataRowCount, [Is].EqualTo(0))
            Assert.That(f.txttuvid.Text, [Is].Empty)
            Assert.That(k.Mesajlar, [Is].EqualTo({SilSor, Silindi}))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Bakim_FisSatirlariylaKaydedilir_CariArama_MasrafListesi_YukleSil_DisaAktar()
        Dim f = Kart(), id = CInt(f.txtid.Text), masraf = "Yağ " & Ortak.Ek
        Dim fisid As Object
        Using k As New Kullanici()
            f.txtbakimcarkod.Text = "T" & Ortak.Ek
            ' Pressing Enter in the firma code looks up the firm and fills in its title.
            f.txtbakimcarkod.PerformKeyDown(Keys.Enter)
            Assert.That(f.txtbakimcarunvan.Text, [Is].EqualTo("Test Servis"))
            Bakim(f, masraf)
            f.btnBakimKaydet.PerformClick()
            Dim fis = Satirlar("TARC_BAKFIS", "BAKFISARACID", id)
            Assert.That(fis.Rows.Count, [Is].EqualTo(1))
            Assert.That(Alanlar(fis.Rows(0), "BAKFISTAR", "BAKFISCARKOD", "BAKFISCARUNVAN", "BAKFISKM", "BAKFISEVRAKNO"), [Is].EqualTo(New Object() {#4/15/2023#, "T" & Ortak.Ek, "Test Servis", 45000, "E" & Ortak.Ek}))
            fisid = fis.Rows(0)("BAKFISID")
            Dim har = Satirlar("TARC_BAKHAR", "BAKHARFISID", fisid)
            ' The detail sum is formatted with a comma decimal: 1200.50 + 300 = "1500,50".
            Assert.That(har.Rows.Count & ";" & har.Compute("SUM(BAKHARTUTAR)", ""), [Is].EqualTo("2;1500,50"))
            ' The new masraf name is added to the masraf choices after saving.
            Assert.That(f.secbakimmastip.Items, [Has].Member(masraf))
            Assert.That(f.txtbakimid.Text & f.txtbakimcarkod.Text & f.txtbakimtar.Text, [Is].Empty)
            ' After saving, the detail grid is reset to 101 rows with an empty first row.
            Assert.That(f.GridView6.GetRowCellValue(0, "BAKHARMASRAF") & ";" & f.GridView6.DataRowCount, [Is].EqualTo(";101"))
            ' GridView7 lists one row per fiş with its TOPLAM, here the sum of the two lines.
            Assert.That(CDec(f.GridView7.GetRowCellValue(0, "TOPLAM")) & ";" & f.GridView7.DataRowCount, [Is].EqualTo("1500,50;1"))
            f.GridView7.FocusedRowHandle = 0
            f.GridControl7.RaiseDoubleClick()
            Assert.That({f.txtbakimid.Text, f.txtbakimtar.Text, f.txtbakimcarkod.Text, f.txtbakimcarunvan.Text, f.txtbakimkm.Text, CStr(f.GridView6.GetRowCellValue(1, "BAKHARMASRAF"))},
                        [Is].EqualTo({fisid.ToString, "15.04.2023", "T" & Ortak.Ek, "Test Servis", "45000", "Filtre " & Ortak.Ek}))
            ' Loading the two-line fiş gives 103 rows: the 2 saved lines plus the 101 that the
            ' empty grid shows.
            Assert.That(f.GridView6.DataRowCount, [Is].EqualTo(103))
            f.GridView6.SetRowCellValue(1, "BAKHARTUTAR", 400D)
            f.btnBakimKaydet.PerformClick()
            har = Satirlar("TARC_BAKHAR", "BAKHARFISID", fisid)
            ' After the update there is still 1 fiş and 2 lines, and the total is 1200.50 + 400 =
            ' 1600.50. The lines are replaced, not appended.
            Assert.That(Satirlar("TARC_BAKFIS", "BAKFISARACID", id).Rows.Count & ";" & har.Rows.Count & ";" & har.Compute("SUM(BAKHARTUTAR)", ""), [Is].EqualTo("1;2;1600,50"))
            Assert.That(k.Mesajlar, [Is].EqualTo({Sor, Kaydedildi, Sor, Kaydedildi}))
        End Using
        Dim csv = DisaVer(f.GroupControl14)
        Assert.That(csv(0), [Does].Contain("Tarih;Firma Kodu"))
        Assert.That(csv.Length = 2 AndAlso csv(1).Contains("T" & Ortak.Ek) AndAlso csv(1).Contains("1600"), [Is].True, String.Join("|", csv))
        ' A freshly opened card also lists the masraf, so the choices come from stored data rather
        ' than from the first form's memory.
        Dim g = Kart()
        Assert.That(g.secbakimmastip.Items, [Has].Member(masraf))
        AracKartiTests.Kapat(g)
        Using k As New Kullanici()
            f.GridControl7.RaiseDoubleClick()
            f.btnBakimSil.PerformClick()
            ' Deleting the fiş also removes its detail lines.
            Assert.That(Satirlar("TARC_BAKFIS", "BAKFISARACID", id).Rows.Count + Satirlar("TARC_BAKHAR", "BAKHARFISID", fisid).Rows.Count + f.GridView7.DataRowCount, [Is].EqualTo(0))
            Assert.That(k.Mesajlar, [Is].EqualTo({SilSor, Silindi}))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Sefer_CikisVeDonusKaydedilir_ListelenirYuklenirSilinir_ToplamKm()
        Dim f = Kart(), id = CInt(f.txtid.Text)
        Using k As New Kullanici()
            ' The first Yeni click already asks the "not saved" question. It is the first entry in
            ' the expected message list.
            f.btnSeferYeni.PerformClick()
            ' A new sefer is preset to the current vehicle.
            Assert.That(f.txtSeferPlaka.EditValue, [Is].EqualTo(id))
            Cikis(f, "01.05.2023", "08:30")
            f.txtAciklama.Text = "Toplantı"
            f.btnSeferKaydet.PerformClick()
            Dim r = Satirlar("TARC_SEFER", "ARACID", id)
            Assert.That(r.Rows.Count, [Is].EqualTo(1))
            Assert.That(Alanlar(r.Rows(0), "SFRCIKISTAR", "SFRCIKISSAAT", "SFRCIKISKM", "SFRGOREVYERI", "SFRGOREVLENDIREN", "SFRGOREVLI", "SFRACIKLAMA"),
                        [Is].EqualTo(New Object() {#5/1/2023#, "08:30", 12500, "Ankara " & Ortak.Ek, PerId("Test Yönetici"), PerId("Test Görevli"), "Toplantı"}))
            Assert.That(f.txtseferid.Text, [Is].EqualTo(r.Rows(0)("SFRID").ToString))
            ' After the departure is saved, only the return km is editable and the trip appears in
            ' the grid.
            Assert.That(f.txtDonusKm.Enabled And Not f.txtCikisKm.Enabled And f.GridView8.DataRowCount = 1, [Is].True)
            f.txtDonusTar.Text = "01.05.2023"
            f.txtDonusSaat.Text = "17:45"
            f.txtDonusKm.Text = "12740"
            ' The total is computed as the km are typed: 12740 − 12500 = 240.
            Assert.That(f.txtToplamKm.Text, [Is].EqualTo("240"))
            f.btnSeferKaydet.PerformClick()
            r = Satirlar("TARC_SEFER", "ARACID", id)
            ' The duration text runs from 08:30 to 17:45, which is 9 hours 15 minutes.
            Assert.That(Alanlar(r.Rows(0), "SFRDONUSTAR", "SFRDONUSSAAT", "SFRDONUSKM", "SFRTPLMKM", "SFRTPLMSURE"), [Is].EqualTo(New Object() {#5/1/2023#, "17:45", 12740, 240, "9 Saat 15 Dakika"}))
            f.btnSeferYeni.PerformClick()
            Assert.That(f.txtseferid.Text & f.txtCikisKm.Text & f.txtToplamKm.Text, [Is].Empty)
            Assert.That(f.txtCikisKm.Enabled And Not f.txtDonusKm.Enabled, [Is].True)
            f.GridView8.FocusedRowHandle = 0
            f.GrdCntrlSfrBilgileri.RaiseDoubleClick()
            Assert.That({f.txtseferid.Text, f.txtCikisTar.Text, f.txtCikisSaat.Text, f.txtCikisKm.Text, f.txtDonusTar.Text, f.txtDonusSaat.Text, f.txtToplamKm.Text, f.txtToplamSure.Text, f.txtGorevYeri.Text},
                        [Is].EqualTo({r.Rows(0)("SFRID").ToString, "01.05.2023", "08:30", "12500", "01.05.2023", "17:45", "240", "9 Saat 15 Dakika", "Ankara " & Ortak.Ek}))
            ' Personnel editors hold ids, so the loaded value is compared with PerId, not with
            ' display text.
            Assert.That(f.txtGorevli.EditValue, [Is].EqualTo(PerId("Test Görevli")))
            f.btnSeferSil.PerformClick()
            Assert.That(Satirlar("TARC_SEFER", "ARACID", id).Rows.Count + f.GridView8.DataRowCount, [Is].EqualTo(0))
            Assert.That(f.txtseferid.Text, [Is].Empty)
            ' vbNewLine joins the two lines of this question, which must match exactly.
            Dim yeni = "Ekrandaki Bilgi Kaydedilmemiş" & vbNewLine & "Yinede Yeni Kayıt Açmak İstediğinizden Emin Misiniz ?"
            Assert.That(k.Mesajlar, [Is].EqualTo({yeni, Sor, Kaydedildi, Sor, Kaydedildi, yeni, SilSor, Silindi}))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Kural_CezaOdenenTutari_YalnizcaGirilmemisse75Yuzde()
        Dim f = Kart()
        Using k As New Kullanici()
            f.txtcezatutar.Text = "1.000,00"
            f.txtcezaodenentutar.Text = "600,00"
            f.chkcezaodendi.Checked = True
            ' An existing paid amount of 600 is not overwritten when paid is checked.
            Assert.That(f.txtcezaodenentutar.Text & f.cezapanel.Enabled, [Is].EqualTo("600,00True"))
            f.chkcezaodendi.Checked = False
            ' Unchecking disables the panel but keeps the typed amount.
            Assert.That(f.txtcezaodenentutar.Text & f.cezapanel.Enabled, [Is].EqualTo("600,00False"))
            f.txtcezaodenentutar.Text = ""
            f.txtcezatutar.Text = "2.000,00"
            f.chkcezaodendi.Checked = True
            ' The amount was emptied, so checking paid refills it: 2000 × 0.75 = 1500,00. None of
            ' these steps raises a dialog.
            Assert.That(f.txtcezaodenentutar.Text, [Is].EqualTo("1.500,00"))
            Assert.That(k.Mesajlar, [Is].Empty)
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Kural_SigortaBitisi365GunSonra_KayitKontrolleri()
        Dim f = Kart(), id = CInt(f.txtid.Text)
        Using k As New Kullanici()
            Sigorta(f, "01.03.2023", "P" & Ortak.Ek, "100")
            ' The end date is start plus 365 days, not plus one year. From 01.03.2023 the span
            ' crosses 29.02.2024, so the result is 29.02.2024 instead of 01.03.2024.
            Assert.That(f.txtsigortabitis.Text, [Is].EqualTo("29.02.2024"))
            f.txtsigortabaslangic.Text = ""
            f.btnSigortaKaydet.PerformClick()
            f.txtsigortabaslangic.Text = "01.03.2023"
            f.txtsigortabitis.Text = ""
            f.btnSigortaKaydet.PerformClick()
            ' An end date before the start is rejected. An end equal to the start passes, and only
            ' the zero amount stops the last save.
            f.txtsigortabitis.Text = "28.02.2023"
            f.btnSigortaKaydet.PerformClick()
            f.txtsigortabitis.Text = "01.03.2023"
            f.txtsigortatutar.Text = "0"
            f.btnSigortaKaydet.PerformClick()
            ' Each invalid save raises only its validation message and no confirmation. The table
            ' stays empty.
            Assert.That(k.Mesajlar, [Is].EqualTo({"Lütfen Başlangıç Tarihi Giriniz ...", "Lütfen Bitiş Tarihi Giriniz ...",
                                                  "Bitiş Tarihi Başlangıç Tarihinden Küçük Olamaz ...", "Lütfen Tutar Girişi Yapınız ..."}))
            Assert.That(Satirlar("TARC_SIGORTA", "ARACID", id).Rows.Count, [Is].EqualTo(0))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Kural_MtvOdendiyseOdemeTipiVeTutarIster_OdenmediyseIkisiOlmadanKaydeder()
        Dim f = Kart(), id = CInt(f.txtid.Text)
        Using k As New Kullanici()
            f.txtmtvyil.SelectedItem = 2024
            f.txtmtvtipi.EditValue = 1
            f.chkmtvodendi.Checked = True
            f.txtmtvtutar.Text = "900"
            ' Paid without a payment type is rejected first.
            f.BarButtonItem38.PerformClick()
            f.txtmtvodemetip.SelectedItem = "Nakit"
            f.txtmtvtutar.Text = "0"
            ' With a payment type, a zero amount is rejected next. This message text ends in a
            ' trailing space.
            f.BarButtonItem38.PerformClick()
            Assert.That(Satirlar("TARC_MTV", "ARACID", id).Rows.Count, [Is].EqualTo(0))
            f.chkmtvodendi.Checked = False
            f.txtmtvodemetip.SelectedIndex = -1
            f.txtmtvtutar.Text = "900"
            f.BarButtonItem38.PerformClick()
            Dim r = Satirlar("TARC_MTV", "ARACID", id)
            Assert.That(r.Rows.Count, [Is].EqualTo(1))
            ' When unpaid, the record is stored with an empty payment type and an amount of 0,
            ' even though 900 was typed.
            Assert.That(Alanlar(r.Rows(0), "DONEM", "TIPI", "ODENDI", "ODEMETURU", "TUTAR"), [Is].EqualTo(New Object() {2024, 1, False, "", 0D}))
            Assert.That(k.Mesajlar, [Is].EqualTo({"Lütfen Ödeme Tipini Seçiniz ...", "Lütfen Tutar Girişi Yapınız ... ", Sor, Kaydedildi}))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Kural_MuayeneTarihTutarKontrolleri_KayitYapilmaz()
        Dim f = Kart(), id = CInt(f.txtid.Text)
        Using k As New Kullanici()
            f.txttuvtutar.Text = "500"
            f.btnMuayeneKaydet.PerformClick()
            f.txttuvtar.Text = "01.06.2023"
            f.btnMuayeneKaydet.PerformClick()
            ' 31.05.2023 is before the 01.06.2023 start, so it is rejected. The equal date at 423
            ' passes the date check.
            f.txttuvbitistar.Text = "31.05.2023"
            f.btnMuayeneKaydet.PerformClick()
            f.txttuvbitistar.Text = "01.06.2023"
            f.txttuvtutar.Text = "0"
            f.btnMuayeneKaydet.PerformClick()
            Assert.That(k.Mesajlar, [Is].EqualTo({"Lütfen Muayene Tarihi Giriniz ...", "Lütfen Muayene Bitiş Tarihini Giriniz ...",
                                                  "Belirtilen Muayene Bitiş Tarihi Başlangıç Tarihinden Küçük Olmamaz...", "Lütfen Tutar Bilgisi Giriniz ..."}))
            Assert.That(Satirlar("TARC_TUV", "TUVARACID", id).Rows.Count + f.GridView5.DataRowCount, [Is].EqualTo(0))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Kural_BakimTarihSatirVeCariKontrolleri_KayitYapilmaz()
        Dim f = Kart(), id = CInt(f.txtid.Text)
        Using k As New Kullanici()
            Satir(f, 0, "Lastik", 100D)
            ' A filled detail row without a date fails first, on the date check.
            f.btnBakimKaydet.PerformClick()
            Satir(f, 0, "", 0D)
            ' All three cells of row 0 are blanked, so no detail line exists and the details check
            ' fails.
            f.GridView6.SetRowCellValue(0, "BAKHARACIKLAMA", "")
            f.txtbakimtar.Text = "15.04.2023"
            f.btnBakimKaydet.PerformClick()
            Satir(f, 0, "Lastik", 100D)
            ' A firma code that matches no firm fails the firma check. Nothing reaches the table
            ' in any of the three cases.
            f.txtbakimcarkod.Text = "YOK" & Ortak.Ek
            f.btnBakimKaydet.PerformClick()
            Assert.That(k.Mesajlar, [Is].EqualTo({"Lütfen Bakım Tarihi Giriniz ...", "Lütfen Bakım Detaylarını Giriniz ...", "Seçmiş Olduğunuz Firma Tabloda Kayıtlı Değil ..."}))
            Assert.That(Satirlar("TARC_BAKFIS", "BAKFISARACID", id).Rows.Count, [Is].EqualTo(0))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Kural_BakimSatiriHataVerirseFisGeriAlinir()
        ' 101 characters, which the expected truncation error shows is too long for BAKHARMASRAF.
        Dim f = Kart(), id = CInt(f.txtid.Text), uzun = New String("x"c, 101)
        Dim hata = "String or binary data would be truncated."
        Using k As New Kullanici()
            Bakim(f, "Yağ")
            f.GridView6.SetRowCellValue(1, "BAKHARMASRAF", uzun)
            f.btnBakimKaydet.PerformClick()
            ' The failed line insert leaves no fiş either: the header and its lines are saved or
            ' dropped together.
            Assert.That(Satirlar("TARC_BAKFIS", "BAKFISARACID", id).Rows.Count, [Is].EqualTo(0))
            f.GridView6.SetRowCellValue(1, "BAKHARMASRAF", "Filtre")
            f.btnBakimKaydet.PerformClick()
            Dim fis = Satirlar("TARC_BAKFIS", "BAKFISARACID", id)
            f.GridView7.FocusedRowHandle = 0
            f.GridControl7.RaiseDoubleClick()
            f.txtbakimevrakno.Text = "Değişti"
            f.GridView6.SetRowCellValue(1, "BAKHARMASRAF", uzun)
            f.btnBakimKaydet.PerformClick()
            Dim har = Satirlar("TARC_BAKHAR", "BAKHARFISID", fis.Rows(0)("BAKFISID"))
            ' The failed update kept the old evrak no, so the header change was rolled back along
            ' with the lines.
            Assert.That(Satirlar("TARC_BAKFIS", "BAKFISARACID", id).Rows(0)("BAKFISEVRAKNO"), [Is].EqualTo("E" & Ortak.Ek))
            ' The two original lines are unchanged, and row 1 is still "Filtre".
            Assert.That(har.Rows.Count & ";" & har.Rows(1)("BAKHARMASRAF"), [Is].EqualTo("2;Filtre"))
            ' Only the first line of each message is compared, because error texts may carry
            ' further lines after a line feed. Failed saves show Sor and then the error, with no
            ' Kaydedildi.
            Assert.That(k.Mesajlar.Select(Function(m) m.Split(ControlChars.Lf)(0)), [Is].EqualTo({Sor, hata, Sor, Kaydedildi, Sor, hata}))

            ' Açılamayan (tarihsiz) bir fiş hata verir ve kartı yeni fişe döndürür: açık fişin satırları ona kaydedilemez.
            Dim tarihsiz = CInt(Ortak.Deger("INSERT INTO SIRKET..TARC_BAKFIS(BAKFISARACID,BAKFISEVRAKNO) VALUES(@id,'Tarihsiz') SELECT SCOPE_IDENTITY()", "@id", id))
            f.GridView6.SetRowCellValue(1, "BAKHARMASRAF", "Filtre")
            f.btnBakimKaydet.PerformClick()
            ' Focuses whichever of the two grid rows is not the dateless fiş, so a valid fiş is
            ' loaded first.
            f.GridView7.FocusedRowHandle = If(CInt(f.GridView7.GetRowCellValue(0, "BAKFISID")) = tarihsiz, 1, 0)
            f.GridControl7.RaiseDoubleClick()
            ' Switches focus to the other row, the dateless fiş, and loads it.
            f.GridView7.FocusedRowHandle = 1 - f.GridView7.FocusedRowHandle
            f.GridControl7.RaiseDoubleClick()
            ' After the failed load the card is a new, empty fiş: no id, an empty first row and
            ' 101 rows.
            Assert.That(f.txtbakimid.Text & ";" & f.GridView6.GetRowCellValue(0, "BAKHARMASRAF") & ";" & f.GridView6.DataRowCount, [Is].EqualTo(";;101"))
            ' The first six messages belong to the earlier steps. Loading the valid fiş adds none,
            ' and the dateless one adds the conversion error.
            Assert.That(k.Mesajlar.Skip(6), [Is].EqualTo({Sor, Kaydedildi, "Conversion from string """" to type 'Date' is not valid."}))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Kural_SeferSuresiGeceyiAsar_EksikAlanlarReddedilir()
        Dim f = Kart(), id = CInt(f.txtid.Text)
        Using k As New Kullanici()
            f.txtSeferPlaka.EditValue = Nothing
            f.btnSeferKaydet.PerformClick()
            f.txtSeferPlaka.EditValue = id
            f.txtCikisTar.Text = "01.05.2023"
            ' A date without a time is rejected with the combined date-and-time message.
            f.btnSeferKaydet.PerformClick()
            ' Each action blanks one required field after Cikis refills everything. This yields
            ' the four field messages in this order.
            Dim bos As New List(Of Action) From {Sub() f.txtCikisKm.Text = "", Sub() f.txtGorevYeri.Text = "", Sub() f.txtGorevlendiren.EditValue = Nothing, Sub() f.txtGorevli.EditValue = Nothing}
            For Each b In bos
                Cikis(f, "01.05.2023", "22:00")
                b()
                f.btnSeferKaydet.PerformClick()
            Next
            Assert.That(Satirlar("TARC_SEFER", "ARACID", id).Rows.Count, [Is].EqualTo(0))
            Cikis(f, "01.05.2023", "22:00")
            f.btnSeferKaydet.PerformClick()
            ' A second save without return data asks for the return date and time.
            f.btnSeferKaydet.PerformClick()
            f.txtDonusTar.Text = "02.05.2023"
            f.txtDonusSaat.Text = "02:00"
            f.btnSeferKaydet.PerformClick()
            f.txtDonusKm.Text = "12600"
            ' The trip spans midnight: 22:00 on 01.05 to 02:00 on 02.05 is 4 hours, and 12600 −
            ' 12500 = 100 km.
            f.btnSeferKaydet.PerformClick()
            Dim r = Satirlar("TARC_SEFER", "ARACID", id)
            Assert.That(Alanlar(r.Rows(0), "SFRDONUSTAR", "SFRTPLMKM", "SFRTPLMSURE"), [Is].EqualTo(New Object() {#5/2/2023#, 100, "4 Saat 0 Dakika"}))
            Assert.That(k.Mesajlar, [Is].EqualTo({"Lütfen Araç Plakası Belirtiniz ...", "Lütfen Seferin Çıkış Tarihini ve Saatini Belirtiniz ...",
                "Lütfen Çıkış Km Giriniz ...", "Lütfen Görev Yerini Giriniz ...", "Lütfen Görevlendireni Belirtiniz ...", "Lütfen Görevliyi Belirtiniz ... ",
                Sor, Kaydedildi, "Lütfen Seferin Dönüş Tarihini ve Saatini Belirtiniz ...", "Lütfen Dönüş Km Giriniz ...", Sor, Kaydedildi}))
            f.Close()
        End Using
    End Sub

    <Test>
    Public Sub Kural_SigortaVeBakimYenisi_IptalKorur_TamamTemizler()
        Dim f = Kart()
        Using k As New Kullanici()
            Sigorta(f, "10.01.2023", "P" & Ortak.Ek, "100")
            f.btnSigortaKaydet.PerformClick()
            f.GridView2.FocusedRowHandle = 0
            f.GridControl2.RaiseDoubleClick()
            Bakim(f, "Yağ")
            f.btnBakimKaydet.PerformClick()
            f.GridView7.FocusedRowHandle = 0
            f.GridControl7.RaiseDoubleClick()
        End Using
        Dim sid = f.txtsigortaid.Text, bid = f.txtbakimid.Text
        Assert.That(sid <> "" And bid <> "", [Is].True)
        ' The dialog answers are used in order. The first two Yeni clicks get Cancel and the next
        ' two get OK.
        Using k As New Kullanici(DialogResult.Cancel, DialogResult.Cancel, DialogResult.OK, DialogResult.OK)
            f.btnSigortaYeni.PerformClick()
            f.btnBakimYeni.PerformClick()
            ' Cancel keeps both loaded records intact.
            Assert.That({f.txtsigortaid.Text, f.txtsigortapoliceno.Text, f.txtbakimid.Text, CStr(f.GridView6.GetRowCellValue(0, "BAKHARMASRAF"))}, [Is].EqualTo({sid, "P" & Ortak.Ek, bid, "Yağ"}))
            f.btnSigortaYeni.PerformClick()
            f.btnBakimYeni.PerformClick()
            Assert.That(f.txtsigortaid.Text & f.txtsigortapoliceno.Text & f.txtsigortabaslangic.Text & f.txtbakimid.Text & f.txtbakimtar.Text, [Is].Empty)
            ' OK clears both tabs, and the bakım grid returns to its 101 empty rows.
            Assert.That(f.GridView6.GetRowCellValue(0, "BAKHARMASRAF") & ";" & f.GridView6.DataRowCount, [Is].EqualTo(";101"))
            Assert.That(k.Mesajlar, [Is].EqualTo({YeniSor, YeniSor, YeniSor, YeniSor}))
            f.Close()
        End Using
    End Sub

End Class
