Imports System.IO
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon

''' <summary>Araç kartının işleri (frm_arac), kullanıcının yapacağı gibi.</summary>
<TestFixture>
Public Class AracKartiTests

    ''' <summary>
    ''' Being Shared, the counter keeps rising across every test in the run, so each generated plate
    ''' gets a suffix not used earlier in the same process.
    ''' </summary>
    Private Shared sayac As Integer

    ''' <summary>Başlangıcın yaptığı gibi kartı açar (liste ve düzenler yüklenir).</summary>
    Friend Shared Function KartAc() As frm_arac
        Dim f As New frm_arac
        ' Show raises the form's load, so the lookup lists and the saved grid layout are in place
        ' before the caller reads them; the opening test asserts on those data sources right after
        ' this call.
        f.Show()
        Return f
    End Function

    Friend Shared Function YeniPlaka() As String
        sayac += 1
        ' For example, the third call in a run returns "34 T" & Ortak.Ek & "3"; tests that need
        ' spacing variants build them from this value.
        Return "34 T" & Ortak.Ek & sayac
    End Function

    ''' <summary>Zorunlu alanları doldurur ve Kaydet'e basar; kayıt yeniden yüklenir.</summary>
    Friend Shared Function AracKaydet(f As frm_arac, Optional plaka As String = Nothing, Optional durum As String = "Aktif") As Integer
        ' These five fields are the ones the validation test shows to be mandatory, and model
        ' "2020" lies inside the accepted year range, so the save is not stopped by a check.
        f.txtaraccinsi.SelectedItem = "Otomobil"
        f.txtdurum.SelectedItem = durum
        f.txtplaka.Text = If(plaka, YeniPlaka())
        f.txtmodel.Text = "2020"
        f.txtyakitturu.SelectedItem = "Dizel"
        f.btnKaydet.PerformClick()
        ' If the save was cancelled or rejected, txtid stays empty and CInt("") throws, so a
        ' failed save surfaces here instead of returning a wrong id.
        Return CInt(f.txtid.Text)
    End Function

    ''' <summary>
    ''' Built once for the fixture; its properties (AskSave, AskCloseSave, AskDelete, Deleted,
    ''' Saved) are the expected texts in the message assertions below, so the tests follow the
    ''' wording this class produces.
    ''' </summary>
    Private Shared ReadOnly Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)

    ''' <summary>Bir adımı, verilen cevapları veren yeni bir kullanıcıyla yapar; gösterilen mesajları döner.</summary>
    Friend Shared Function Yap(islem As Action, ParamArray cevap() As Object) As List(Of String)
        ' Callers pass DialogResult values, file-name strings and Action(Of Form) handlers as
        ' answers; the message list is read by the Return before the Using disposes the Kullanici.
        Using k As New Kullanici(cevap)
            islem()
            Return k.Mesajlar
        End Using
    End Function

    Friend Shared Sub Kapat(f As frm_arac)
        ' The Nothing and IsDisposed checks let Finally blocks call this for a form that was never
        ' found or that a test already closed.
        If f Is Nothing OrElse f.IsDisposed Then Return
        ' "0" is the value the other tests expect in txtbekle once a load or reset has run to its
        ' end; it is set before Close runs the form's closing code.
        f.txtbekle.Text = "0"
        f.Close()
    End Sub

    ''' <summary>Araç listesinde aracın satırını çift tıklar (bulamazsa listeyi kapatır).</summary>
    Friend Shared Function ListedenSec(id As Integer) As Action(Of Form)
        Return Sub(frm)
                   Dim l = DirectCast(frm, frm_arac_listesi)
                   ' Rows are scanned by data row index and matched on the ARACID cell; the first
                   ' match is focused and double-clicked, which is how the list hands the car to
                   ' the card.
                   For i = 0 To l.GridView1.DataRowCount - 1
                       If CInt(l.GridView1.GetRowCellValue(i, "ARACID")) = id Then
                           l.GridView1.FocusedRowHandle = i
                           l.GridControl1.RaiseDoubleClick()
                           Return
                       End If
                   Next
                   ' With no matching row the list is closed, so the step still returns and the
                   ' card keeps whatever it showed before.
                   l.Close()
               End Sub
    End Function

    ''' <summary>Bul (BarButtonItem19) ile listeden seçerek yükler.</summary>
    Friend Shared Function ListedenYukle(f As frm_arac, id As Integer) As List(Of String)
        ' The ListedenSec handler answers the list form that BarButtonItem19 opens; the returned
        ' messages include any error shown while the card loads, which the date test relies on.
        Return Yap(Sub() f.BarButtonItem19.PerformClick(), ListedenSec(id))
    End Function

    ''' <summary>Zorunlu alanları doldurur; Nothing verilen alan boş kalır.</summary>
    Private Shared Sub Doldur(f As frm_arac, cins As String, durum As String, plaka As String, model As String, yakit As String)
        ' Resetting SelectedIndex to -1 first means each box ends up empty whenever its item is
        ' Nothing, whatever the previous validation case had selected.
        f.txtaraccinsi.SelectedIndex = -1 : f.txtaraccinsi.SelectedItem = cins
        f.txtdurum.SelectedIndex = -1 : f.txtdurum.SelectedItem = durum
        f.txtplaka.Text = plaka
        f.txtmodel.Text = model
        f.txtyakitturu.SelectedIndex = -1 : f.txtyakitturu.SelectedItem = yakit
    End Sub

    Private Shared Function PlakaSayisi(plaka As String) As Integer
        ' Spaces are removed on both sides, so "34 T 12" and "34T12" count as one plate, the same
        ' rule the duplicate-plate test expects from the card.
        Return CInt(Ortak.Deger("SELECT COUNT(*) FROM TARC_BILGILERI WHERE REPLACE(PLAKA,' ','')=@p", "@p", plaka.Replace(" ", "")))
    End Function

    Private Shared Function AracAlani(id As Integer, alan As String) As Object
        ' alan is pasted into the SQL text and is only ever a column name from these tests; the
        ' delete test expects Null here for an id whose row is gone.
        Return Ortak.Deger("SELECT " & alan & " FROM TARC_BILGILERI WHERE ARACID=@id", "@id", id)
    End Function

    Private Shared Function Ilk(izgara As DevExpress.XtraGrid.GridControl, alan As String) As String
        Dim dt = CType(izgara.DataSource, DataTable)
        ' With exactly one row the cell text is returned; otherwise the result reads "satır sayısı
        ' N", so a wrong row count shows in the failure text instead of raising an index error.
        Return If(dt.Rows.Count = 1, dt.Rows(0)(alan).ToString, "satır sayısı " & dt.Rows.Count)
    End Function

    Private Shared Function Boyutlar(f As frm_arac) As Integer()
        ' Every test image is square, so its width identifies it: 4 and 6 are the generated PNGs,
        ' 128 is the placeholder the assertions call "yer tutucu".
        Return f.txtresim.Images.Select(Function(i) i.Width).ToArray()
    End Function

    Private Shared Function GeciciKlasor() As String
        ' The GUID "N" format gives 32 hex digits without hyphens, so each call gets a fresh
        ' folder; the tests delete it recursively in their Finally blocks.
        Dim yol = Path.Combine(Path.GetTempPath(), "renriren_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(yol)
        Return yol
    End Function

    Friend Shared Function KucukPng(klasor As String, ad As String, boyut As Integer) As String
        Dim yol = Path.Combine(klasor, ad)
        ' The written path is returned so it can be given as the answer to the card's file dialog.
        File.WriteAllBytes(yol, PngBaytlari(boyut))
        Return yol
    End Function

    Private Shared Function PngBaytlari(boyut As Integer) As Byte()
        ' A blank boyut×boyut bitmap saved as PNG; the bytes serve both as file content and as
        ' RESIMDETAY values inserted directly, and both objects are disposed after ToArray.
        Using b As New Bitmap(boyut, boyut), ms As New MemoryStream
            b.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>Koşul sağlanana ya da süre dolana dek mesajları işleyerek bekler.</summary>
    Private Shared Sub Bekle(kosul As Func(Of Boolean), saniye As Integer)
        ' The loop pumps the message queue every 100 ms so painting and printing can progress on
        ' the test thread; on timeout it simply returns, and the caller's next assertion reports
        ' the failure.
        Dim son = Date.Now.AddSeconds(saniye)
        While Not kosul() AndAlso Date.Now < son
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        End While
    End Sub

    <Test>
    Public Sub Acilis_ListeleriYukler_IlgiliSekmeleriGizler_DuzeniGeriYukler()
        Using k As New Kullanici()
            Dim f = KartAc()
            Assert.That(CType(f.txtSeferPlaka.Properties.DataSource, DataTable).Rows.Count, [Is].GreaterThan(0))
            Assert.That(CType(f.txtGorevli.Properties.DataSource, DataTable).Select("PERADI='Test Görevli " & Ortak.Ek & "'").Length, [Is].EqualTo(1))
            Assert.That(CType(f.txtcezamaddeleri.Properties.DataSource, DataTable).Select("CEZA_ACIKLAMA='Hız sınırını aşmak'").Length, [Is].GreaterThan(0))
            Assert.That(CType(f.txtmtvtipi.Properties.DataSource, DataTable).Rows.Count, [Is].EqualTo(2))
            Assert.That(CType(f.RepositoryItemLookUpEdit1.DataSource, DataTable).Rows(1)("name"), [Is].EqualTo("Kasko"))
            ' With no car loaded the insurance and trip tabs stay hidden and Sil and Yazdir stay
            ' disabled; Or on Booleans evaluates both sides, so both must be False.
            Assert.That(f.txtmtvyil.Properties.Items.Count, [Is].EqualTo(101))
            Assert.That(f.sayfa_sigorta.PageVisible Or f.sayfa_sefer.PageVisible, [Is].False)
            Assert.That(f.btnSil.Enabled Or f.btnYazdir.Enabled, [Is].False)
            ' Hiding a column and reopening checks that the layout is saved on close and restored
            ' on open: the second card shows the column hidden.
            f.GridColumn3.Visible = False
            f.Close()
            Dim g = KartAc()
            Assert.That(g.GridColumn3.Visible, [Is].False)
            ' The column is made visible again before closing so the saved layout does not carry
            ' into later tests.
            g.GridColumn3.Visible = True
            g.Close()
            ' Opening and closing unchanged cards must show no message at all.
            Assert.That(k.Mesajlar, [Is].Empty)
        End Using
    End Sub

    <Test>
    Public Sub Kaydet_EkleyipGunceller_LogVeFotograflarYazilir()
        Using k As New Kullanici()
            Dim f = KartAc()
            Dim plaka = YeniPlaka()
            Dim id = AracKaydet(f, plaka)
            Assert.That(Ortak.Deger("SELECT PLAKA FROM SIRKET..TARC_BILGILERI WHERE ARACID=@id", "@id", id), [Is].EqualTo(plaka))
            Assert.That(Ortak.Deger("SELECT ARACLOGKONU FROM SIRKET..TARC_ARACLOG WHERE ARACLOGARACID=@id", "@id", id), [Is].EqualTo(1))
            Assert.That(f.sayfa_sigorta.PageVisible And f.btnSil.Enabled, [Is].True)
            f.txtmarka.Text = "Ford"
            ' Input uses dots for thousands and a comma for decimals; "1.234.567,89" must be
            ' stored as 1234567.89.
            f.txtsatfiyat.Text = "1.234.567,89"
            f.txtsatbaslangickm.Text = "12345678"
            f.txtresim.Images.Add(New Bitmap(8, 8))
            f.btnKaydet.PerformClick()
            Assert.That(Ortak.Deger("SELECT MARKA FROM SIRKET..TARC_BILGILERI WHERE ARACID=@id", "@id", id), [Is].EqualTo("Ford"))
            ' ARACLOGKONU 1 was written by the first save; an update of a loaded car adds a log
            ' row with ARACLOGKONU 2.
            Assert.That({AracAlani(id, "SATFIYAT"), AracAlani(id, "SATKM")}, [Is].EqualTo(New Object() {1234567.89D, 12345678}))
            Assert.That(Ortak.Deger("SELECT COUNT(*) FROM SIRKET..TARC_ARACLOG WHERE ARACLOGARACID=@id AND ARACLOGKONU=2", "@id", id), [Is].EqualTo(1))
            ' The 8×8 bitmap added before saving becomes one RESIMLER row with RESIMKONU 1, and
            ' the card shows that one image after reloading.
            Assert.That(Ortak.Deger("SELECT COUNT(*) FROM SIRKET..RESIMLER WHERE RESIMREFNO=@id AND RESIMKONU=1", "@id", id), [Is].EqualTo(1))
            Assert.That(f.txtresim.Images.Count, [Is].EqualTo(1))
            ' Kaydet & Yeni: yüklü araç güncellenir, yeni araç eklenir; ikisinde de kart yeni araca boşalır.
            f.txtmarka.Text = "Opel"
            ' Kaydet & Yeni on a loaded car updates it and then empties the card, as the next two
            ' asserts show.
            f.btnKaydetYeni.PerformClick()
            Assert.That(AracAlani(id, "MARKA"), [Is].EqualTo("Opel"))
            Assert.That(f.txtid.Text & f.txtplaka.Text & f.txtmarka.Text, [Is].Empty)
            Dim ikinci = YeniPlaka()
            Doldur(f, "Otomobil", "Aktif", ikinci, "2020", "Dizel")
            f.btnKaydetYeni.PerformClick()
            ' A car created through Kaydet & Yeni also gets a creation log row (ARACLOGKONU 1).
            Assert.That(Ortak.Deger("SELECT ARACLOGKONU FROM SIRKET..TARC_ARACLOG JOIN SIRKET..TARC_BILGILERI ON ARACID=ARACLOGARACID WHERE PLAKA=@p", "@p", ikinci), [Is].EqualTo(1))
            Assert.That(f.txtid.Text & f.txtplaka.Text, [Is].Empty)
            ' Order of the six messages: the first insert shows only the question; the update
            ' shows question and completion; Kaydet & Yeni on the loaded car shows question and
            ' completion; the new car via Kaydet & Yeni shows only the question. No answers were
            ' given, yet the asserts above show every save went through.
            Assert.That(k.Mesajlar, [Is].EqualTo({"Kaydetmek İstediğinizden Emin Misiniz ?", "Kaydetmek İstediğinizden Emin Misiniz ?", "Kayıt İşlemi Tamamlandı ...",
                                                  "Kaydetmek İstediğinizden Emin Misiniz ?", "Kayıt İşlemi Tamamlandı ...", "Kaydetmek İstediğinizden Emin Misiniz ?"}))
            f.Close()
        End Using
    End Sub


    <Test>
    Public Sub Yeni_DegisiklikteSorar_IptalKorur_TamamBosaltir()
        Dim f = KartAc()
        Try
            Dim plaka = YeniPlaka(), id As Integer
            ' The lambda assigns the captured local id, so the new car's id is available after Yap
            ' returns.
            Yap(Sub() id = AracKaydet(f, plaka))
            f.txtmarka.Text = "Opel"
            ' Cancel on the close-save question keeps the card as it was, unsaved "Opel" included.
            Assert.That(Yap(Sub() f.BarButtonItem1.PerformClick(), DialogResult.Cancel), [Is].EqualTo({Msg.AskCloseSave}))
            Assert.That({f.txtid.Text, f.txtplaka.Text, f.txtmarka.Text}, [Is].EqualTo({id.ToString, plaka, "Opel"}))

            Assert.That(Yap(Sub() f.BarButtonItem1.PerformClick(), DialogResult.OK), [Is].EqualTo({Msg.AskCloseSave}))
            Assert.That(f.txtid.Text & f.txtplaka.Text & f.txtmarka.Text & f.txtmodel.Text, [Is].Empty)
            ' A sum of -3 means each of the three combo boxes has SelectedIndex -1.
            Assert.That(f.txtaraccinsi.SelectedIndex + f.txtdurum.SelectedIndex + f.txtyakitturu.SelectedIndex, [Is].EqualTo(-3))
            Assert.That(f.txtbekle.Text, [Is].EqualTo("0"))
            Assert.That(f.sayfa_sigorta.PageVisible Or f.btnSil.Enabled, [Is].False)
            Assert.That(Boyutlar(f), [Is].EqualTo({128}), "yer tutucu")
            Assert.That(f.XtraTabControl_arac.SelectedTabPage, [Is].SameAs(f.sayfa_info))
            ' Clearing with OK discards the edit: the stored brand is not "Opel".
            Assert.That(AracAlani(id, "MARKA"), [Is].Not.EqualTo("Opel"))
            ' Right after a reset there is nothing to lose, so no question appears.
            Assert.That(Yap(Sub() f.BarButtonItem1.PerformClick()), [Is].Empty, "değişiklik yokken sormaz")
        Finally
            Kapat(f)
        End Try
    End Sub

    <Test>
    Public Sub Liste_SecilenAraciYukler_TumSekmelerDolar()
        Dim f = KartAc()
        Try
            Dim plaka = YeniPlaka(), id As Integer
            ' These extra fields are set before the first save so the reload below has to bring
            ' them back.
            f.txtmarka.Text = "Ford" : f.txtvites.SelectedItem = "Manuel" : f.txtnot.Text = "Not satırı"
            f.txtsatalinmatar.Text = "15.03.2021" : f.txtsatcarunvan.Text = "Oto Bayi" : f.txtsatfiyat.Text = "250000,50"
            f.txtruhtescilno.Text = "TS-77" : f.txtruhnetagirlik.Text = "1250,5" : f.txtruhuretim.SelectedItem = "Yerli"
            Yap(Sub() id = AracKaydet(f, plaka))
            Dim masraf = "Yağ " & Ortak.Ek
            ' Child rows are inserted straight into the tables with dates as 'yyyymmdd' text, so
            ' every tab of the card has data to load.
            Ortak.Calistir("INSERT INTO TARC_SIGORTA(ARACID,TIP,BASTAR,BITTAR,POLICENO,TUTAR) VALUES(@id,1,'20240110','20250109','P-1',1500)", "@id", id)
            Ortak.Calistir("INSERT INTO TARC_MTV(ARACID,DONEM,TIPI,ODENDI,TUTAR) VALUES(@id,2024,1,1,1234.5)", "@id", id)
            Ortak.Calistir("INSERT INTO TARC_CEZA(ARAC_ID,CEZA_TAR,CEZA_NO,CEZA_TUTAR,CEZA_ODENDI) VALUES(@id,'20240201','C-1',990,0)", "@id", id)
            Ortak.Calistir("INSERT INTO TARC_TUV(TUVARACID,TUVTAR,TUVBITTAR,TUVTUTAR,TUVSONUC) VALUES(@id,'20240301','20260301',800,'Geçti')", "@id", id)
            Ortak.Calistir("INSERT INTO TARC_BAKFIS(BAKFISARACID,BAKFISTAR,BAKFISCARKOD,BAKFISKM) VALUES(@id,'20240401','T1',15000)", "@id", id)
            Dim fis = Ortak.Deger("SELECT MAX(BAKFISID) FROM TARC_BAKFIS WHERE BAKFISARACID=@id", "@id", id)
            ' Two expense rows of 1000 and 500.5 on one service slip; GridControl7 must show their
            ' TOPLAM as 1500.5.
            Ortak.Calistir("INSERT INTO TARC_BAKHAR(BAKHARFISID,BAKHARMASRAF,BAKHARTUTAR) VALUES(@f,@m,1000),(@f,@m,500.5)", "@f", fis, "@m", masraf)
            Ortak.Calistir("INSERT INTO TARC_SEFER(ARACID,SFRCIKISTAR,SFRCIKISKM,SFRDONUSTAR,SFRGOREVYERI) VALUES(@id,'20240501',100,'20240501','Ankara')", "@id", id)
            For i = 1 To 2
                ' Images of width 4 and 6 (2+2×1 and 2+2×2), which Boyutlar must return after the
                ' load.
                Ortak.Calistir("INSERT INTO RESIMLER(RESIMMODUL,RESIMKONU,RESIMTIP,RESIMREFNO,RESIMITEMNO,RESIMDETAY) VALUES(120,1,1,@id,@no,@img)", "@id", id, "@no", i, "@img", PngBaytlari(2 + 2 * i))
            Next

            ' Aynı kartta yeniden yükleme: önceki yüklemenin ızgaraları doluyken.
            Assert.That(ListedenYukle(f, id), [Is].Empty)
            Assert.That({f.txtid.Text, f.txtplaka.Text, f.txtmarka.Text, f.txtmodel.Text, f.txtnot.Text, f.txtdurum.Text, f.txtvites.Text},
                        [Is].EqualTo({id.ToString, plaka, "Ford", "2020", "Not satırı", "Aktif", "Manuel"}))
            ' Values come back reformatted: "250000,50" is shown as "250.000,50" and "1250,5" as
            ' "1250,50".
            Assert.That({f.txtsatalinmatar.Text, f.txtsatcarunvan.Text, f.txtsatfiyat.Text, f.txtruhtescilno.Text, f.txtruhnetagirlik.Text, f.txtruhuretim.Text},
                        [Is].EqualTo({"15.03.2021", "Oto Bayi", "250.000,50", "TS-77", "1250,50", "Yerli"}))
            Assert.That(Boyutlar(f), [Is].EqualTo({4, 6}))
            Assert.That(Ilk(f.GridControl2, "POLICENO") & Ilk(f.GridControl1, "DONEM") & Ilk(f.GridControl3, "CEZA_NO") & Ilk(f.GridControl5, "TUVSONUC") & Ilk(f.GrdCntrlSfrBilgileri, "SFRGOREVYERI"),
                        [Is].EqualTo("P-12024C-1GeçtiAnkara"))
            Assert.That(CDec(Ilk(f.GridControl7, "TOPLAM")), [Is].EqualTo(1500.5D))
            Assert.That(f.secbakimmastip.Items, Has.Member(masraf))
            ' After the load, the trip tab's plate lookup is set to the loaded car's id.
            Assert.That(f.txtSeferPlaka.EditValue, [Is].EqualTo(id))
            Assert.That(f.sayfa_sigorta.PageVisible And f.sayfa_sefer.PageVisible And f.btnSil.Enabled, [Is].True)
            Assert.That(f.txtbekle.Text, [Is].EqualTo("0"))
        Finally
            Kapat(f)
        End Try
    End Sub

    <Test>
    Public Sub Gezinti_IlkOncekiSonrakiSon_DegisiklikteSorar_UcunOtesiBulunamadi()
        Dim f = KartAc()
        Try
            ' With no car loaded, the next-record button shows no message.
            Assert.That(Yap(Sub() f.BarLargeButtonItem3.PerformClick()), [Is].Empty, "araç yokken")
            Dim a, b As Integer
            Yap(Sub() a = AracKaydet(f))
            Yap(Sub() f.BarButtonItem1.PerformClick())
            Yap(Sub() b = AracKaydet(f))
            ' The expected previous car is taken from the database instead of assuming it is a, so
            ' ids created by other tests in between don't break the check.
            Dim onceki = Ortak.Deger("SELECT MAX(ARACID) FROM TARC_BILGILERI WHERE ARACID<@id", "@id", b)
            Assert.That(Yap(Sub() f.BarLargeButtonItem2.PerformClick()), [Is].Empty)
            Assert.That(f.txtid.Text, [Is].EqualTo(onceki.ToString))
            ' The stored plate is trimmed before comparing, so padding in the column doesn't fail
            ' the check.
            Assert.That(f.txtplaka.Text, [Is].EqualTo(AracAlani(CInt(onceki), "PLAKA").ToString.Trim))
            Dim sonraki = Ortak.Deger("SELECT MIN(ARACID) FROM TARC_BILGILERI WHERE ARACID>@id", "@id", onceki)
            Yap(Sub() f.BarLargeButtonItem3.PerformClick())
            Assert.That(f.txtid.Text, [Is].EqualTo(sonraki.ToString))

            f.txtmarka.Text = "Değişti"
            Dim soru = "Ekrandaki Bilgi Kayıt Edilmemiş." & vbNewLine & "Yinede Devam Etmek İstediğinizden Emin misiniz ..."
            ' With an unsaved change, moving asks this question; Cancel keeps both the position
            ' and the changed brand.
            Assert.That(Yap(Sub() f.BarLargeButtonItem1.PerformClick(), DialogResult.Cancel), [Is].EqualTo({soru}))
            Assert.That(f.txtid.Text & f.txtmarka.Text, [Is].EqualTo(sonraki.ToString & "Değişti"))
            Dim ilk = Ortak.Deger("SELECT MIN(ARACID) FROM TARC_BILGILERI")
            Assert.That(Yap(Sub() f.BarLargeButtonItem1.PerformClick(), DialogResult.OK), [Is].EqualTo({soru}))
            Assert.That(f.txtid.Text, [Is].EqualTo(ilk.ToString))
            ' At the first car, the previous button reports "Kayıt Bulunamadı ..." and the card
            ' stays where it was.
            Assert.That(Yap(Sub() f.BarLargeButtonItem2.PerformClick()), [Is].EqualTo({"Kayıt Bulunamadı ..."}))
            Assert.That(f.txtid.Text, [Is].EqualTo(ilk.ToString))

            Yap(Sub() f.BarButtonItem1.PerformClick())
            Dim enBuyuk As Integer
            Yap(Sub() enBuyuk = AracKaydet(f))
            Yap(Sub() f.BarLargeButtonItem1.PerformClick())
            ' The newly saved car has the highest id, so moving to the first car and then to the
            ' last must land on it.
            Yap(Sub() f.BarLargeButtonItem4.PerformClick())
            Assert.That(f.txtid.Text, [Is].EqualTo(enBuyuk.ToString))
            ' Going past the last car reports not found and leaves the card unchanged.
            Assert.That(Yap(Sub() f.BarLargeButtonItem3.PerformClick()), [Is].EqualTo({"Kayıt Bulunamadı ..."}))
            Assert.That(f.txtid.Text, [Is].EqualTo(enBuyuk.ToString))
        Finally
            Kapat(f)
        End Try
    End Sub

    <Test>
    Public Sub Sil_OnaydaSiler_IptaldeSilmez_AracYokkenListeGosterir()
        Dim f = KartAc(), yeniKart As frm_arac = Nothing
        Try
            Dim id, kalan As Integer
            Yap(Sub() kalan = AracKaydet(f))
            Yap(Sub() f.BarButtonItem1.PerformClick())
            Yap(Sub() id = AracKaydet(f))
            ' Cancel on the delete question leaves the row in the table.
            Assert.That(Yap(Sub() f.btnSil.PerformClick(), DialogResult.Cancel), [Is].EqualTo({Msg.AskDelete}))
            Assert.That(AracAlani(id, "ARACID"), [Is].EqualTo(id))
            ' OK deletes the row, shows the deleted message, empties the card and disables Sil.
            Assert.That(Yap(Sub() f.btnSil.PerformClick(), DialogResult.OK), [Is].EqualTo({Msg.AskDelete, Msg.Deleted}))
            Assert.That(AracAlani(id, "ARACID"), [Is].Null)
            Assert.That(f.txtid.Text & f.txtplaka.Text, [Is].Empty)
            Assert.That(f.btnSil.Enabled, [Is].False)

            ' Araç yokken düğme kapalıdır; işleyicinin bu yolu mesaj verir ve listeyi kartsız açar.
            f.btnSil.Enabled = True
            ' Answers go in order: OK for the question, then ListedenSec(kalan) for the list that
            ' opens; the remaining car must not be deleted by this path.
            Assert.That(Yap(Sub() f.btnSil.PerformClick(), DialogResult.OK, ListedenSec(kalan)),
                        [Is].EqualTo({Msg.AskDelete, "Lütfen Listeden Bir Kayıt Seçiniz ..."}))
            Assert.That(AracAlani(kalan, "ARACID"), [Is].EqualTo(kalan))
            ' The car picked from that list opens in another frm_arac, found among open forms as
            ' any card other than f.
            yeniKart = Application.OpenForms.OfType(Of frm_arac).FirstOrDefault(Function(x) x IsNot f)
            Assert.That(yeniKart?.txtid.Text, [Is].EqualTo(kalan.ToString), "seçilen araç yeni kartta")
        Finally
            ' yeniKart may still be Nothing here; Kapat accepts that.
            Kapat(yeniKart)
            Kapat(f)
        End Try
    End Sub

    <Test>
    Public Sub KayitBilgisi_LogSatirlariYenidenEskiye()
        Dim f = KartAc()
        Try
            Dim id As Integer
            Yap(Sub() id = AracKaydet(f))
            ' Saving the loaded car again adds an update row, so the log has two entries.
            Yap(Sub() f.btnKaydet.PerformClick())
            Dim satirlar As DataTable = Nothing
            ' The handler copies the log grid's table from frm_arac_kayitbil and closes it so the
            ' click returns.
            Assert.That(Yap(Sub() f.BarButtonItem20.PerformClick(),
                            New Action(Of Form)(Sub(frm)
                                                    satirlar = CType(DirectCast(frm, frm_arac_kayitbil).GridControl1.DataSource, DataTable)
                                                    frm.Close()
                                                End Sub)), [Is].Empty)
            ' Rows come newest first: the update, then the creation.
            Assert.That(satirlar.Rows.Cast(Of DataRow).Select(Function(r) r("ARACLOGKONU")), [Is].EqualTo({"Güncelleme", "Oluşturma"}))
            For Each r As DataRow In satirlar.Rows
                Assert.That({r("ARACLOGKULKOD"), r("ARACLOGKULADI")}, [Is].EqualTo({Islemler.KulKod, Islemler.KulAdi}))
                ' ARACLOGTAR is read as text and must begin with today's date in dd.MM.yyyy
                ' followed by a space.
                Assert.That(CStr(r("ARACLOGTAR")), Does.StartWith(Date.Today.ToString("dd.MM.yyyy ")))
            Next
        Finally
            Kapat(f)
        End Try
    End Sub

    <Test>
    Public Sub Yazdir_YazdirDugmesiPdfYazicisinaBasar()
        Dim f = KartAc()
        Try
            Yap(Sub() AracKaydet(f))
            ' New PDFs are looked for in the PDF folder under HOME, compared against the files
            ' already there before printing.
            Dim klasor = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
            Dim pdfler = Function() If(Directory.Exists(klasor), Directory.GetFiles(klasor, "*.pdf"), New String() {})
            Dim onceki = pdfler()
            Assert.That(Yap(Sub() f.btnYazdir.PerformClick(),
                            New Action(Of Form)(Sub(frm)
                                                    ' The design-type form that the card opens is driven
                                                    ' through its own Yazdir button and then closed.
                                                    DirectCast(frm, ObredexForms.FrmListDizaynTip).btnYazdir.PerformClick()
                                                    frm.Close()
                                                End Sub)), [Is].Empty)
            Dim yeni As String() = {}
            Bekle(Function()
                      yeni = pdfler().Except(onceki).ToArray()
                      ' Waits up to 15 seconds for a new file holding more than 4 bytes, so it is
                      ' not read while still empty.
                      Return yeni.Length > 0 AndAlso New FileInfo(yeni(0)).Length > 4
                  End Function, 15)
            Assert.That(yeni, [Is].Not.Empty, "~/PDF içinde yeni PDF")
            Assert.That(File.ReadAllText(yeni(0), Text.Encoding.ASCII), Does.StartWith("%PDF"))
        Finally
            Kapat(f)
        End Try
    End Sub

    <Test>
    Public Sub Resimler_CokluEkle_GuncellemeSaklar_SonuSilinceYerTutucu()
        Dim f = KartAc(), klasor = GeciciKlasor()
        Try
            Dim id As Integer
            Yap(Sub() id = AracKaydet(f))
            ' Widths 4 and 6 make the two images easy to tell apart in Boyutlar.
            Dim a = KucukPng(klasor, "a.png", 4), b = KucukPng(klasor, "b.png", 6)
            ' Mono'nun dosya penceresi birden çok dosyayı ad kutusunda tırnaklı alır: "a.png" "b.png".
            Assert.That(Yap(Sub() f.btnFotoEkle.PerformClick(), """" & a & """ """ & b & """"), [Is].Empty)
            Assert.That(Boyutlar(f), [Is].EqualTo({4, 6}))
            Yap(Sub() f.btnKaydet.PerformClick())
            ' The lambda captures the variable id, so after id is reassigned further down it
            ' queries the newer car.
            Dim kayitli = Function() Ortak.Tablo("SELECT RESIMITEMNO FROM RESIMLER WHERE RESIMREFNO=@id AND RESIMMODUL=120 AND RESIMKONU=1 ORDER BY 1", "@id", id).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray()
            Assert.That(kayitli(), [Is].EqualTo({1, 2}))
            Assert.That(Boyutlar(f), [Is].EqualTo({4, 6}), "yeniden yüklenen")

            f.txtresim.CurrentImageIndex = 0
            f.btnFotoSil.PerformClick()
            Assert.That(Boyutlar(f), [Is].EqualTo({6}))
            Yap(Sub() f.btnKaydet.PerformClick())
            ' After deleting the first image and saving, one row remains and it is numbered 1, not
            ' 2.
            Assert.That(kayitli(), [Is].EqualTo({1}))
            Assert.That(Boyutlar(f), [Is].EqualTo({6}))
            f.btnFotoSil.PerformClick()
            ' Deleting the last image puts the 128-pixel placeholder back.
            Assert.That(Boyutlar(f), [Is].EqualTo({128}), "yer tutucu")

            ' Yeni araca eklenenler ilk kayıtta yazılır; yeni kartın yer tutucusu fotoğraf sayılmaz.
            Yap(Sub() f.BarButtonItem1.PerformClick())
            Yap(Sub() f.btnFotoEkle.PerformClick(), """" & a & """ """ & b & """")
            ' On a new card the placeholder stays in front of the added images until the first
            ' save.
            Assert.That(Boyutlar(f), [Is].EqualTo({128, 4, 6}))
            Yap(Sub() id = AracKaydet(f))
            ' Only the two added images are stored, numbered 1 and 2; the placeholder is not
            ' saved.
            Assert.That(kayitli(), [Is].EqualTo({1, 2}))
            Assert.That(Boyutlar(f), [Is].EqualTo({4, 6}), "yeni araç yeniden yüklenen")
        Finally
            Kapat(f)
            Directory.Delete(klasor, True)
        End Try
    End Sub

    <Test>
    Public Sub Not_SecKopyalaKesYapistirTemizle_TxtYukleKaydet()
        Dim f = KartAc(), klasor = GeciciKlasor()
        Try
            ' The editor's inner TextBox holds the selection, which the select-all check reads.
            Dim kutu = f.txtnot.Controls.OfType(Of TextBox)().First(), metin = "Şoför notu ğüı"
            f.txtnot.Text = metin
            f.BarButtonItem4.PerformClick()
            Assert.That({kutu.SelectionStart, kutu.SelectionLength}, [Is].EqualTo({0, metin.Length}), "tümünü seç")
            ' Clearing the clipboard first means the copy check cannot pass on older content.
            Clipboard.Clear()
            f.BarButtonItem6.PerformClick()
            Assert.That(Clipboard.GetText() & f.txtnot.Text, [Is].EqualTo(metin & metin), "kopyala")
            f.BarButtonItem24.PerformClick()
            Assert.That(f.txtnot.Text, [Is].Empty, "temizle")
            f.BarButtonItem23.PerformClick()
            Assert.That(f.txtnot.Text, [Is].EqualTo(metin), "yapıştır")
            Clipboard.Clear()
            f.BarButtonItem4.PerformClick()
            f.BarButtonItem22.PerformClick()
            ' After select-all and cut, the note is empty and the clipboard holds the text.
            Assert.That(f.txtnot.Text & "|" & Clipboard.GetText(), [Is].EqualTo("|" & metin), "kes")

            Dim kaynak = Path.Combine(klasor, "okunan.txt"), hedef = Path.Combine(klasor, "yazilan.txt")
            ' The file is UTF-8 without a byte-order mark and has a CRLF line break, both expected
            ' back unchanged in the note.
            File.WriteAllText(kaynak, metin & vbCrLf & "ikinci satır", New Text.UTF8Encoding(False))
            Yap(Sub() f.BarButtonItem2.PerformClick(), kaynak)
            Assert.That(f.txtnot.Text, [Is].EqualTo(metin & vbCrLf & "ikinci satır"), "yükle")
            ' Kaydet dosyayı Process.Start ile açar; açacak program yoksa hata yutulur, beklenmez.
            f.txtnot.Text = "  ilk " & metin & "  "
            Assert.That(Yap(Sub() f.BarButtonItem3.PerformClick(), hedef), [Is].Empty)
            f.txtnot.Text = "ikinci"
            Assert.That(Yap(Sub() f.BarButtonItem3.PerformClick(), hedef).Single, Does.Contain("already exists"))
            ' The first write stored "  ilk …  " trimmed; the second, after the "already exists"
            ' message, appended "ikinci" with no separator.
            Assert.That(File.ReadAllText(hedef), [Is].EqualTo("ilk " & metin & "ikinci"), "sonuna ekler")
        Finally
            Kapat(f)
            Directory.Delete(klasor, True)
        End Try
    End Sub

    <Test>
    Public Sub YeniSofor_BosSoforKartiDiyalogAcilir()
        Dim f = KartAc()
        Try
            Dim kart As frm_sofor_karti = Nothing, modal = False
            ' SimpleButton2 opens the driver card; the handler records it and whether it was shown
            ' modally, then closes it.
            Assert.That(Yap(Sub() f.SimpleButton2.PerformClick(),
                            New Action(Of Form)(Sub(frm)
                                                    kart = TryCast(frm, frm_sofor_karti)
                                                    modal = frm.Modal
                                                    frm.Close()
                                                End Sub)), [Is].Empty, "kapanırken soru yok")
            Assert.That(kart, [Is].Not.Null)
            Assert.That(modal, [Is].True)
            Assert.That(kart.txtid.Text, [Is].Empty)
        Finally
            Kapat(f)
        End Try
    End Sub

    <Test>
    Public Sub Kapanis_DegisiklikteSorar_KapatDugmesi_DurumRengi_SatirNumaralari()
        Dim f = KartAc(), g = KartAc()
        Try
            Dim id As Integer
            Yap(Sub() id = AracKaydet(f))
            For i = 1 To 3
                ' Three policies ending 20250101, 20260101 and 20270101, so the insurance grid has
                ' three rows to number.
                Ortak.Calistir("INSERT INTO TARC_SIGORTA(ARACID,TIP,BITTAR) VALUES(@id,1,@bit)", "@id", id, "@bit", (2024 + i) & "0101")
            Next
            ListedenYukle(f, id)
            ' The insurance tab is selected so its grid is painted and the row indicator event
            ' fires.
            f.XtraTabControl_arac.SelectedTabPage = f.sayfa_sigorta
            ' Satır başlığına çizilen metin CustomDrawRowIndicator'ın e.Info.DisplayText'idir; programın
            ' işleyicisinden sonra eklenen işleyici onu okur.
            Dim yazilan As New Dictionary(Of Integer, String)
            Dim oku As GridView.CustomDrawRowIndicatorEventHandler = Sub(s, e) yazilan(e.RowHandle) = e.Info.DisplayText
            AddHandler f.GridView2.CustomDrawRowIndicator, oku
            Dim izgara = f.GridControl2.Controls.OfType(Of DataGridView)().First()
            ' Refreshes the inner grid until three row headers have been drawn, for at most 10
            ' seconds.
            Bekle(Function()
                      izgara.Refresh()
                      Return yazilan.Count >= 3
                  End Function, 10)
            RemoveHandler f.GridView2.CustomDrawRowIndicator, oku
            Assert.That(izgara.RowHeadersVisible, [Is].True)
            ' Row handles 0, 1 and 2 show "1", "2" and "3": numbering starts at 1.
            Assert.That(yazilan.OrderBy(Function(x) x.Key).Select(Function(x) x.Value), [Is].EqualTo({"1", "2", "3"}))

            Dim kutu = f.txtdurum.Controls.OfType(Of ComboBox)().First()
            Dim renk As New Dictionary(Of String, Color) From {{"Aktif", DXSkinColors.ForeColors.Information},
                {"Satıldı", DXSkinColors.FillColors.Danger}, {"Serviste", DXSkinColors.FillColors.Warning}, {"Hurda", DXSkinColors.FillColors.Danger}}
            For Each d In renk
                f.txtdurum.SelectedItem = d.Key
                ' For each status, both the editor's appearance and its inner ComboBox take the
                ' mapped back color, and the text is white.
                Assert.That({f.txtdurum.Properties.Appearance.BackColor, kutu.BackColor, kutu.ForeColor}, [Is].EqualTo({d.Value, d.Value, Color.White}), d.Key)
            Next

            ' The loop left the status at "Hurda", unlike the loaded "Aktif", so closing asks;
            ' Cancel keeps the form open.
            Assert.That(Yap(Sub() f.Close(), DialogResult.Cancel), [Is].EqualTo({Msg.AskCloseSave}))
            Assert.That(f.IsDisposed, [Is].False)
            ' BarButtonItem21 closes through the same question; OK disposes the form.
            Assert.That(Yap(Sub() f.BarButtonItem21.PerformClick(), DialogResult.OK), [Is].EqualTo({Msg.AskCloseSave}))
            Assert.That(f.IsDisposed, [Is].True)
            ' g was never changed, so its close button closes without asking.
            Assert.That(Yap(Sub() g.BarButtonItem21.PerformClick()), [Is].Empty, "değişiklik yokken sormaz")
            Assert.That(g.IsDisposed, [Is].True)
        Finally
            Kapat(g)
            Kapat(f)
        End Try
    End Sub

    <Test>
    Public Sub KaydetDenetimleri_EksikVeGecersiz_MesajVerir_Kaydetmez()
        Dim f = KartAc()
        Try
            ' Two years ahead is rejected as a model year; one year ahead passes at the end of the
            ' test.
            Dim gelecek = (Date.Today.Year + 2).ToString
            For Each d In {({Nothing, "Aktif", YeniPlaka(), "2020", "Dizel"}, "Lütfen Araç Cinsini Belirtiniz ..."),
                           ({"Otomobil", Nothing, YeniPlaka(), "2020", "Dizel"}, "Lütfen Araç Durumunu Belirtiniz ..."),
                           ({"Otomobil", "Aktif", "", "2020", "Dizel"}, "Lütfen Araç Plakasını Giriniz ..."),
                           ({"Otomobil", "Aktif", " 34A ", "2020", "Dizel"}, "Geçersiz Araç Plakası ..."),
                           ({"Otomobil", "Aktif", YeniPlaka(), "", "Dizel"}, "Lütfen Model Yılını Giriniz ..."),
                           ({"Otomobil", "Aktif", YeniPlaka(), gelecek, "Dizel"}, "Geçersiz Araç Model Yılı ..."),
                           ({"Otomobil", "Aktif", YeniPlaka(), "2020", Nothing}, "Lütfen Yakıt Türü Seçimi Yapınız ...")}
                ' Each case leaves exactly one field empty or invalid and expects only that
                ' field's message, with nothing saved.
                Dim v = d.Item1
                Doldur(f, v(0), v(1), v(2), v(3), v(4))
                Assert.That(Yap(Sub() f.btnKaydet.PerformClick()), [Is].EqualTo({d.Item2}), d.Item2)
                Assert.That(f.txtid.Text, [Is].Empty, d.Item2)
                ' The "" and " 34A " cases (lengths 0 and 5) are skipped; for generated plates the
                ' database must hold no such row.
                If v(2).Length > 5 Then Assert.That(PlakaSayisi(v(2)), [Is].EqualTo(0), d.Item2)
            Next
            Dim plaka = YeniPlaka()
            Doldur(f, "Otomobil", "Aktif", plaka, (Date.Today.Year + 1).ToString, "Dizel")
            ' A valid new car shows only the save question, as every first insert does in these
            ' tests.
            Assert.That(Yap(Sub() f.btnKaydet.PerformClick()), [Is].EqualTo({Msg.AskSave}), "gelecek yıl geçer")
            Assert.That(PlakaSayisi(plaka), [Is].EqualTo(1))
        Finally
            Kapat(f)
        End Try
    End Sub

    <Test>
    Public Sub MukerrerPlaka_BosluklarSayilmaz_KendisiMukerrerDegil()
        Dim f = KartAc()
        Try
            Dim plaka = YeniPlaka() & " 12", bitisik = plaka.Replace(" ", ""), id As Integer
            Yap(Sub() id = AracKaydet(f, plaka))
            Yap(Sub() f.BarButtonItem1.PerformClick())
            ' Spaces are put back at different places: for "ABCDEFG", Insert(5) gives "ABCDE FG"
            ' and then Insert(2) gives "AB CDE FG".
            Doldur(f, "Kamyonet", "Aktif", bitisik.Insert(5, " ").Insert(2, " "), "2021", "Benzin")
            ' The duplicate check comes after the save question, and spaces are ignored when
            ' comparing plates.
            Assert.That(Yap(Sub() f.btnKaydet.PerformClick()), [Is].EqualTo({Msg.AskSave, "Plaka Daha Önce Tanımlanmış ..."}))
            Assert.That(f.txtid.Text, [Is].Empty)
            Assert.That(PlakaSayisi(bitisik), [Is].EqualTo(1))
            ListedenYukle(f, id)
            ' Saving the loaded car again is not counted as a duplicate of itself; the plate count
            ' stays 1.
            Assert.That(Yap(Sub() f.btnKaydet.PerformClick()), [Is].EqualTo({Msg.AskSave, Msg.Saved}))
            Assert.That(PlakaSayisi(bitisik), [Is].EqualTo(1))
        Finally
            Kapat(f)
        End Try
    End Sub

    <Test>
    Public Sub Tarihler_GarantiBasBitistenSonraOlamaz_BosTarihBosOkunur_TescilTarihiOkunur()
        Dim f = KartAc()
        Try
            Dim plaka = YeniPlaka()
            Doldur(f, "Otomobil", "Aktif", plaka, "2020", "Dizel")
            f.txtsatgarantibaslangic.Text = "10.05.2024"
            f.txtsatgarantibitis.Text = "09.05.2024"
            ' An end date before the start date is rejected before the save question appears, and
            ' nothing is stored.
            Assert.That(Yap(Sub() f.btnKaydet.PerformClick()), [Is].EqualTo({"Garanti Bitiş Tarihi Başlangıç Tarihinden Küçük Olamaz ..."}))
            Assert.That(PlakaSayisi(plaka), [Is].EqualTo(0))
            f.txtsatgarantibitis.Text = "10.05.2024"
            ' Start and end on the same day are accepted.
            Assert.That(Yap(Sub() f.btnKaydet.PerformClick()), [Is].EqualTo({Msg.AskSave}), "aynı gün geçer")
            Assert.That(PlakaSayisi(plaka), [Is].EqualTo(1))

            Dim bos, tescilli As Integer
            Yap(Sub() f.BarButtonItem1.PerformClick())
            Yap(Sub() bos = AracKaydet(f))
            Yap(Sub() f.BarButtonItem1.PerformClick())
            f.txtruhtesciltar.Text = "20.03.2021"
            Yap(Sub() tescilli = AracKaydet(f))
            ' "20.03.2021" is read as dd.MM.yyyy and stored as 20 March 2021.
            Assert.That(AracAlani(tescilli, "RUHTESCILTAR"), [Is].EqualTo(New Date(2021, 3, 20)))
            ListedenYukle(f, bos)
            Assert.That(f.txtid.Text, [Is].EqualTo(bos.ToString))
            ' A car saved without dates loads back with every date box empty.
            Assert.That(f.txtsatalinmatar.Text & f.txtsatgarantibaslangic.Text & f.txtsatgarantibitis.Text & f.txtruhtesciltar.Text, [Is].Empty)
            Assert.That(f.txtbekle.Text, [Is].EqualTo("0"), "yükleme sonuna dek gitti")
            ListedenYukle(f, tescilli)
            Assert.That(f.txtruhtesciltar.Text, [Is].EqualTo("20.03.2021"))
            ' Tarihleri ve tutarları NULL olan (programın yazmadığı) bir satır yüklenemez: hata gösterilir.
            Dim eksik = CInt(Ortak.Deger("INSERT INTO TARC_BILGILERI(ARACCINSI,DURUMU,PLAKA,YIL) VALUES('Otomobil','Aktif',@p,2020) SELECT SCOPE_IDENTITY()", "@p", YeniPlaka()))
            Dim mesajlar = ListedenYukle(f, eksik)
            ' The row is deleted before the assertion, so a failed check does not leave it behind.
            Ortak.Calistir("DELETE FROM TARC_BILGILERI WHERE ARACID=@id", "@id", eksik)
            Assert.That(mesajlar, [Is].EqualTo({"Conversion from string """" to type 'Date' is not valid."}))
        Finally
            Kapat(f)
        End Try
    End Sub

End Class
