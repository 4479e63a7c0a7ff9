''' <summary>Sefer takip ekranının işleri (FrmSefer), kullanıcının yapacağı gibi.</summary>
<TestFixture>
Public Class SeferTests

    ''' <summary>
    ''' The counter makes each plate unique within one run, since Ek stays the same for the whole
    ''' run.
    ''' </summary>
    Private Shared sayac As Integer
    Private Shared ReadOnly Gorevli As String = "Test Görevli " & Ortak.Ek
    Private Shared ReadOnly Yonetici As String = "Test Yönetici " & Ortak.Ek

    ''' <summary>Araç kartının tuttuğu bir araç ekler; plakası döner.</summary>
    Private Shared Function Arac(durum As String) As String
        sayac += 1
        ' With Ek "14050937", the third call gives "07 S140509373".
        Dim plaka = "07 S" & Ortak.Ek & sayac
        ' Only these four columns are set; the others are left to the table's defaults.
        Ortak.Calistir("INSERT INTO TARC_BILGILERI(ARACCINSI,DURUMU,PLAKA,YIL) VALUES('Otomobil',@d,@p,2020)", "@d", durum, "@p", plaka)
        Return plaka
    End Function

    Private Shared Function Seferler(plaka As String) As DataTable
        Return Ortak.Tablo("SELECT * FROM SIRKET..TARC_SEFER WHERE ARACPLAKA=@p", "@p", plaka)
    End Function

    ''' <summary>Bir seferin alanlarını doldurur (toplamları form hesaplar).</summary>
    Private Shared Sub Doldur(f As FrmSefer, plaka As String, cikis As String, donus As String, cikisKm As String, donusKm As String, yer As String, aciklama As String)
        f.txtplaka.Text = plaka
        f.txtCikisTar.Text = cikis : f.txtDonusTar.Text = donus
        f.txtCikisKm.Text = cikisKm : f.txtDonusKm.Text = donusKm
        f.txtGorevYeri.Text = yer
        f.txtGorevlendiren.Text = Yonetici
        f.txtGorevli.Text = Gorevli
        f.txtAciklama.Text = aciklama
    End Sub

    ''' <summary>Listedeki verilen plakaların satırları, listedeki sırayla: plaka, toplam km, süre, görev yeri.</summary>
    Private Shared Function Liste(f As FrmSefer, ParamArray plakalar() As String) As String()
        ' Rows are kept in the grid table's order, so the result also checks the form's sorting.
        Return CType(f.GrdCntrlSeferBilgileri.DataSource, DataTable).Rows.Cast(Of DataRow).Where(Function(r) plakalar.Contains(r("ARACPLAKA").ToString)).
            Select(Function(r) String.Join(" ", r("ARACPLAKA"), r("TOPLAMKM"), r("TOPLAMSURE"), r("GOREVYER"))).ToArray()
    End Function

    <Test>
    Public Sub Acilis_Listeler_Kaydet_KaydetYeni_SeferListesi_DisaVer_YeniSorar_Kapat()
        ' The plate list should hold the "Aktif" and "Serviste" vehicles but not the "Satıldı"
        ' one.
        Dim plaka = Arac("Aktif"), servis = Arac("Serviste"), satildi = Arac("Satıldı")
        Dim yer = "Ankara " & Ortak.Ek, yer2 = "İzmir " & Ortak.Ek
        ' Görev yerleri: bu formun seferlerinden (GOREVYER) ve araç kartının seferlerinden (SFRGOREVYERI).
        Ortak.Calistir("INSERT INTO TARC_SEFER(ARACPLAKA,GOREVYER) VALUES('-',@y)", "@y", yer)
        ' The empty place name checks that blank places are left out of the list.
        Ortak.Calistir("INSERT INTO TARC_SEFER(ARACID,SFRGOREVYERI) VALUES(0,@y),(0,@z),(0,'')", "@y", yer, "@z", yer2)
        Dim f As FrmSefer = Nothing
        ' The two answers go, in order, to the two "not saved, open new?" prompts. Cancel at the
        ' first Yeni keeps the fields, and OK at the second clears them.
        Using k As New Kullanici(DialogResult.Cancel, DialogResult.OK)
            f = New FrmSefer : f.Show()
            Dim plakalar = CType(f.txtplaka.Properties.DataSource, DataTable)
            Assert.That(plakalar.Select("PLAKA IN ('" & plaka & "','" & servis & "','" & satildi & "')").Length, [Is].EqualTo(2))
            Assert.That(plakalar.Select("PLAKA='" & satildi & "'"), [Is].Empty)
            For Each secim In {f.txtGorevli, f.txtGorevlendiren}
                Assert.That(CType(secim.Properties.DataSource, DataTable).Select("PERADI='" & Gorevli & "'").Length, [Is].EqualTo(1))
            Next
            Dim yerler = CType(f.txtGorevYeri.Properties.DataSource, DataTable)
            Assert.That(yerler.Select("GOREVYER IN ('" & yer & "','" & yer2 & "')").Length, [Is].EqualTo(2))
            Assert.That(yerler.Select("GOREVYER IS NULL OR GOREVYER=''"), [Is].Empty)
            Doldur(f, servis, "10.12.2026 08:00", "10.12.2026 17:30", "10000", "10250", yer, "Birinci")
            ' 10250 − 10000 = 250, computed by the form.
            Assert.That(f.txtToplamKm.Text, [Is].EqualTo("250"))
            f.btnKaydet.PerformClick()
            ' 08:00 to 17:30 is 9 hours 30 minutes.
            Assert.That(Liste(f, servis), [Is].EqualTo({servis & " 250 9 Saat 30 Dakika " & yer}))
            f.btnYeni.PerformClick()
            Assert.That(f.txtplaka.Text, [Is].EqualTo(servis))
            f.txtAciklama.Text = "İkinci"
            ' After this, Single finds exactly one row for servis, holding "İkinci". So this
            ' button updates the saved trip rather than adding a second one, and it clears the
            ' fields.
            f.BarButtonItem2.PerformClick()
            Assert.That(f.txtplaka.Text & f.txtCikisTar.Text & f.txtCikisKm.Text & f.txtToplamKm.Text & f.txtToplamSure.Text & f.txtGorevli.Text & f.txtAciklama.Text, [Is].Empty)
            Dim r = Seferler(servis).Rows.Cast(Of DataRow).Single()
            ' The dates are read as dd.MM.yyyy because the assembly sets the tr-TR culture.
            Assert.That({r("CIKISTAR"), r("DONUSTAR")}, [Is].EqualTo({New Date(2026, 12, 10, 8, 0, 0), New Date(2026, 12, 10, 17, 30, 0)}))
            Assert.That({r("CIKISKM"), r("DONUSKM"), r("TOPLAMKM"), r("TOPLAMSURE")}, [Is].EqualTo({10000, 10250, 250, "9 Saat 30 Dakika"}))
            Assert.That({r("GOREVYER"), r("GOREVLENDIREN"), r("GOREVLI"), r("ACIKLAMA")}, [Is].EqualTo({yer, Yonetici, Gorevli, "İkinci"}))
            ' The trip crosses midnight: 22:00 to 00:15 is 2 hours 15 minutes, and 520 − 500 = 20
            ' km.
            Doldur(f, plaka, "11.12.2026 22:00", "12.12.2026 00:15", "500", "520", yer2, "Üçüncü")
            f.btnKaydetYeni.PerformClick()
            Assert.That(f.txtplaka.Text & f.txtAciklama.Text, [Is].Empty)
            f.txtAciklama.Text = "Dördüncü"
            f.btnYeni.PerformClick()
            Assert.That(f.txtAciklama.Text, [Is].Empty)
            ' Distinct shows that only this one prompt text appeared; Count confirms it was shown
            ' twice.
            Assert.That(k.Mesajlar.Distinct(), [Is].EqualTo({"Ekrandaki Bilgi Kaydedilmemiş" & vbCrLf & "Yinede Yeni Kayıt Açmak İstediğinizden Emin Misiniz ?"}))
            Assert.That(k.Mesajlar.Count, [Is].EqualTo(2))
        End Using
        ' Liste açılışta dolar, en yeni çıkış önce; Dışa Ver listeyi dosyaya yazar.
        Dim g As New FrmSefer : g.Show()
        ' plaka's trip leaves on 11.12 and servis's on 10.12, so plaka comes first in the
        ' newest-first order.
        Dim beklenen = {plaka & " 20 2 Saat 15 Dakika " & yer2, servis & " 250 9 Saat 30 Dakika " & yer}
        Assert.That(Liste(g, plaka, servis), [Is].EqualTo(beklenen))
        g.Close()
        ' The export runs on the first form, which stays open after the Kullanici is disposed.
        Dim csv = AracSekmeTests.DisaVer(f.GroupControl1)
        Assert.That(csv.Count(Function(l) l.Contains(plaka) Or l.Contains(servis)), [Is].EqualTo(2))
        f.btn_kapat.PerformClick()
        ' Closing must also dispose the form.
        Assert.That(f.IsDisposed, [Is].True)
    End Sub

    <Test>
    Public Sub Kaydet_EksikVeTersBilgiReddedilir_AracinSeferleriKalir()
        Dim plaka = Arac("Aktif"), yer = "Bursa " & Ortak.Ek
        Ortak.Calistir("INSERT INTO TARC_SEFER(ARACPLAKA,GOREVYER) VALUES('-',@y)", "@y", yer)
        Using k As New Kullanici()
            Dim f As New FrmSefer : f.Show()
            ' With no answers queued, every message box gets OK. Each click fills one more field
            ' and should bring the next validation message, in the order listed below.
            f.btnKaydet.PerformClick()
            f.txtplaka.Text = plaka
            f.btnKaydet.PerformClick()
            f.txtCikisTar.Text = "07.01.2024"
            f.btnKaydet.PerformClick()
            ' The return date is set earlier than the departure date.
            f.txtDonusTar.Text = "06.01.2024"
            f.btnKaydet.PerformClick()
            f.txtDonusTar.Text = "07.01.2024"
            ' The kilometres are reversed: the return value is smaller than the departure value.
            f.txtCikisKm.Text = "300" : f.txtDonusKm.Text = "250"
            f.btnKaydet.PerformClick()
            Assert.That(Seferler(plaka).Rows, [Is].Empty)
            Assert.That(k.Mesajlar, [Is].EqualTo({"Lütfen Araç Plakası Belirtiniz ...", "Lütfen Seferin Çıkış Tarihini Belirtiniz ...",
                "Lütfen Seferin Dönüş Tarihini Belirtiniz ...", "Sefer Çıkış Tarihi Sefer Dönüş Tarihinden Küçük Olamaz ...",
                "Sefer Cıkış Km Sefer Dönüş Km'den Küçük Olamaz ..."}))
            k.Mesajlar.Clear()
            ' An empty departure km gets its own message instead of the comparison message.
            f.txtCikisKm.Text = "" : f.txtDonusKm.Text = "250"
            f.btnKaydet.PerformClick()
            Assert.That(k.Mesajlar, [Is].EqualTo({"Lütfen Çıkış Km Giriniz ..."}))
            Assert.That(Seferler(plaka).Rows, [Is].Empty)
            ' Aracın yeni bir seferi önceki seferlerini silmez.
            Doldur(f, plaka, "07.01.2024 08:00", "07.01.2024 12:00", "100", "250", yer, "Birinci")
            f.btnKaydet.PerformClick()
            Doldur(f, plaka, "08.01.2024 08:00", "08.01.2024 12:00", "250", "300", yer, "İkinci")
            f.btnKaydet.PerformClick()
            ' EquivalentTo ignores row order, which the query does not fix.
            Assert.That(Seferler(plaka).Rows.Cast(Of DataRow).Select(Function(r) r("ACIKLAMA")), [Is].EquivalentTo({"Birinci", "İkinci"}))
            f.Close()
        End Using
    End Sub

End Class
