''' <summary>Sefer takip ekranının işleri (FrmSefer), kullanıcının yapacağı gibi.</summary>
<TestFixture>
Public Class SeferTests

    Private Shared sayac As Integer
    Private Shared ReadOnly Gorevli As String = "Test Görevli " & Ortak.Ek
    Private Shared ReadOnly Yonetici As String = "Test Yönetici " & Ortak.Ek

    ''' <summary>Araç kartının tuttuğu bir araç ekler; plakası döner.</summary>
    Private Shared Function Arac(durum As String) As String
        sayac += 1
        Dim plaka = "07 S" & Ortak.Ek & sayac
        Ortak.Calistir("INSERT INTO TARC_BILGILERI(ARACCINSI,DURUMU,PLAKA,YIL) VALUES('Otomobil',@d,@p,2020)", "@d", durum, "@p", plaka)
        Return plaka
    End Function

    Private Shared Function Seferler(plaka As String) As DataTable
        Return Ortak.Tablo("SELECT * FROM SIRKET..TARC_SEFER WHERE ARACPLAKA=@p", "@p", plaka)
    End Function

    <Test>
    Public Sub Acilis_Listeler_Kaydet_YeniSorar_Kapat()
        Dim plaka = Arac("Aktif"), servis = Arac("Serviste"), satildi = Arac("Satıldı")
        Dim yer = "Ankara " & Ortak.Ek
        Ortak.Calistir("INSERT INTO TARC_SEFER(ARACPLAKA,GOREVYER) VALUES('-',@y)", "@y", yer)
        Using k As New Kullanici(DialogResult.Cancel, DialogResult.OK)
            Dim f As New FrmSefer : f.Show()
            Dim plakalar = CType(f.txtplaka.Properties.DataSource, DataTable)
            Assert.That(plakalar.Select("PLAKA IN ('" & plaka & "','" & servis & "','" & satildi & "')").Length, [Is].EqualTo(2))
            Assert.That(plakalar.Select("PLAKA='" & satildi & "'"), [Is].Empty)
            For Each secim In {f.txtGorevli, f.txtGorevlendiren}
                Assert.That(CType(secim.Properties.DataSource, DataTable).Select("PERADI='" & Gorevli & "'").Length, [Is].EqualTo(1))
            Next
            Assert.That(CType(f.txtGorevYeri.Properties.DataSource, DataTable).Select("GOREVYER='" & yer & "'").Length, [Is].EqualTo(1))
            f.txtplaka.Text = servis
            f.txtCikisTar.Text = "05.01.2024"
            f.txtDonusTar.Text = "07.01.2024"
            f.txtCikisKm.Text = "100" : f.txtDonusKm.Text = "250" : f.txtToplamKm.Text = "150" : f.txtToplamSure.Text = "2 gün"
            f.txtGorevYeri.Text = yer
            f.txtGorevlendiren.Text = Yonetici
            f.txtGorevli.Text = Gorevli
            f.txtAciklama.Text = "Birinci"
            f.btnKaydet.PerformClick()
            f.txtAciklama.Text = "İkinci"
            f.btnKaydet.PerformClick()
            Dim r = Seferler(servis).Rows.Cast(Of DataRow).Single()
            Assert.That({r("CIKISTAR"), r("DONUSTAR")}, [Is].EqualTo({New Date(2024, 1, 5), New Date(2024, 1, 7)}))
            Assert.That({r("CIKISKM"), r("DONUSKM"), r("TOPLAMKM"), r("TOPLAMSURE")}, [Is].EqualTo({100, 250, 150, "2 gün"}))
            Assert.That({r("GOREVYER"), r("GOREVLENDIREN"), r("GOREVLI"), r("ACIKLAMA")}, [Is].EqualTo({yer, Yonetici, Gorevli, "İkinci"}))
            f.btnYeni.PerformClick()
            Assert.That(f.txtplaka.Text, [Is].EqualTo(servis))
            f.btnYeni.PerformClick()
            Assert.That(f.txtplaka.Text & f.txtCikisTar.Text & f.txtCikisKm.Text & f.txtGorevli.Text & f.txtAciklama.Text, [Is].Empty)
            f.btn_kapat.PerformClick()
            Assert.That(f.IsDisposed, [Is].True)
            Assert.That(k.Mesajlar.Distinct(), [Is].EqualTo({"Ekrandaki Bilgi Kaydedilmemiş" & vbCrLf & "Yinede Yeni Kayıt Açmak İstediğinizden Emin Misiniz ?"}))
            Assert.That(k.Mesajlar.Count, [Is].EqualTo(2))
        End Using
    End Sub

    <Test>
    Public Sub Kaydet_EksikVeTersBilgiReddedilir_DigerleriUyaripKaydeder()
        Dim plaka = Arac("Aktif")
        Using k As New Kullanici()
            Dim f As New FrmSefer : f.Show()
            f.btnKaydet.PerformClick()
            f.txtplaka.Text = plaka
            f.btnKaydet.PerformClick()
            f.txtCikisTar.Text = "07.01.2024"
            f.btnKaydet.PerformClick()
            f.txtDonusTar.Text = "06.01.2024"
            f.btnKaydet.PerformClick()
            f.txtDonusTar.Text = "07.01.2024"
            f.txtCikisKm.Text = "300" : f.txtDonusKm.Text = "250"
            f.btnKaydet.PerformClick()
            Assert.That(Seferler(plaka).Rows, [Is].Empty)
            Assert.That(k.Mesajlar, [Is].EqualTo({"Lütfen Araç Plakası Belirtiniz ...", "Lütfen Seferin Çıkış Tarihini Belirtiniz ...",
                "Lütfen Seferin Dönüş Tarihini Belirtiniz ...", "Sefer Çıkış Tarihi Sefer Dönüş Tarihinden Küçük Olamaz ...",
                "Sefer Cıkış Km Sefer Dönüş Km'den Küçük Olamaz ..."}))
            k.Mesajlar.Clear()
            f.txtCikisKm.Text = "" : f.txtDonusKm.Text = ""
            f.btnKaydet.PerformClick()
            Assert.That(k.Mesajlar, [Is].EqualTo({"Lütfen Çıkış Km Giriniz ...", "Lütfen Dönüş Km Giriniz ...", "Lütfen Görev Yerini Giriniz ...",
                "Lütfen Görevlendireni Belirtiniz ...", "Lütfen Görevliyi Belirtiniz ... ", "Lütfen Açıklama Giriniz ..."}))
            Assert.That(Seferler(plaka).Rows.Count, [Is].EqualTo(1))
            f.Close()
        End Using
    End Sub

End Class
