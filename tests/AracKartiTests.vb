Imports ObredexCommon

''' <summary>Araç kartının işleri (frm_arac), kullanıcının yapacağı gibi.</summary>
<TestFixture>
Public Class AracKartiTests

    Private Shared sayac As Integer

    ''' <summary>Başlangıcın yaptığı gibi kartı açar (liste ve düzenler yüklenir).</summary>
    Friend Shared Function KartAc() As frm_arac
        Dim f As New frm_arac
        f.Show()
        Return f
    End Function

    Friend Shared Function YeniPlaka() As String
        sayac += 1
        Return "34 T" & Ortak.Ek & sayac
    End Function

    ''' <summary>Zorunlu alanları doldurur ve Kaydet'e basar; kayıt yeniden yüklenir.</summary>
    Friend Shared Function AracKaydet(f As frm_arac, Optional plaka As String = Nothing, Optional durum As String = "Aktif") As Integer
        f.txtaraccinsi.SelectedItem = "Otomobil"
        f.txtdurum.SelectedItem = durum
        f.txtplaka.Text = If(plaka, YeniPlaka())
        f.txtmodel.Text = "2020"
        f.txtyakitturu.SelectedItem = "Dizel"
        f.btnKaydet.PerformClick()
        Return CInt(f.txtid.Text)
    End Function

    <Test>
    Public Sub Acilis_ListeleriYukler_IlgiliSekmeleriGizler_DuzeniGeriYukler()
        Using k As New Kullanici()
            Dim f = KartAc()
            Assert.That(CType(f.txt_plaka.Properties.DataSource, DataTable).Rows.Count, [Is].GreaterThan(0))
            Assert.That(CType(f.txtGorevli.Properties.DataSource, DataTable).Select("PERADI='Test Görevli " & Ortak.Ek & "'").Length, [Is].EqualTo(1))
            Assert.That(CType(f.txtcezamaddeleri.Properties.DataSource, DataTable).Select("CEZA_ACIKLAMA='Hız sınırını aşmak'").Length, [Is].GreaterThan(0))
            Assert.That(CType(f.txtmtvtipi.Properties.DataSource, DataTable).Rows.Count, [Is].EqualTo(2))
            Assert.That(CType(f.RepositoryItemLookUpEdit1.DataSource, DataTable).Rows(1)("name"), [Is].EqualTo("Kasko"))
            Assert.That(f.txtmtvyil.Properties.Items.Count, [Is].EqualTo(101))
            Assert.That(f.sayfa_sigorta.PageVisible Or f.sayfa_sefer.PageVisible, [Is].False)
            Assert.That(f.btnSil.Enabled Or f.btnYazdir.Enabled, [Is].False)
            f.GridColumn3.Visible = False
            f.Close()
            Dim g = KartAc()
            Assert.That(g.GridColumn3.Visible, [Is].False)
            g.GridColumn3.Visible = True
            g.Close()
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
            f.txtresim.Images.Add(New Bitmap(8, 8))
            f.btnKaydet.PerformClick()
            Assert.That(Ortak.Deger("SELECT MARKA FROM SIRKET..TARC_BILGILERI WHERE ARACID=@id", "@id", id), [Is].EqualTo("Ford"))
            Assert.That(Ortak.Deger("SELECT COUNT(*) FROM SIRKET..TARC_ARACLOG WHERE ARACLOGARACID=@id AND ARACLOGKONU=2", "@id", id), [Is].EqualTo(1))
            Assert.That(Ortak.Deger("SELECT COUNT(*) FROM SIRKET..RESIMLER WHERE RESIMREFNO=@id AND RESIMKONU=1", "@id", id), [Is].EqualTo(1))
            Assert.That(f.txtresim.Images.Count, [Is].EqualTo(1))
            Assert.That(k.Mesajlar, [Is].EqualTo({"Kaydetmek İstediğinizden Emin Misiniz ?", "Kaydetmek İstediğinizden Emin Misiniz ?", "Kayıt İşlemi Tamamlandı ..."}))
            f.Close()
        End Using
    End Sub

End Class
