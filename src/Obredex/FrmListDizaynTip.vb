Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

Namespace Global.ObredexForms

    ''' <summary>
    ''' Print dialog of one record: a preview of a page listing the record's fields with Turkish
    ''' captions, printed to the default printer by Yazdır.
    ''' </summary>
    Public Class FrmListDizaynTip
        ''' <summary>
        ''' Loads one vehicle or driver record, turns its columns into caption and value pairs, and
        ''' lays them out on printed pages. The constructor calls KayitOku to fill Satirlar and
        ''' Baslik. The preview then drives PrintPage, which keeps its place in SiradakiSatir so a
        ''' long record continues on further pages, and BeginPrint resets that place for each run.
        ''' btnYazdir prints the same document to the default printer, switching Olcek for that run
        ''' and restoring it afterwards. Baglan is opened only inside KayitOku.
        ''' </summary>
        Dim Baglan As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
        Dim Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
        Dim Baslik As String = ""
        ''' <summary>Caption and value of each printed field.</summary>
        Dim Satirlar As New List(Of String())
        ''' <summary>
        ''' Index of the next Satirlar entry to draw. It carries over between the PrintPage calls of
        ''' one run.
        ''' </summary>
        Dim SiradakiSatir As Integer = 0
        ''' <summary>1, or 0.72 while printing under Mono, whose printer graphics counts the page's
        ''' coordinates in points instead of hundredths of an inch.</summary>
        Dim Olcek As Single = 1

        ''' <summary>Captions of the columns the cards use; other columns print under their own name.</summary>
        Shared ReadOnly Basliklar As Dictionary(Of String, String) =
            ("PLAKA=Plaka|ARACCINSI=Araç Cinsi|DURUMU=Durumu|MARKA=Marka|MODEL=Model|YIL=Model Yılı|YAKITTURU=Yakıt Türü|" &
             "VITES=Vites|HGSNO=HGS No|DEMIRBASHESNO=Demirbaş Hesap No|SASINO=Şasi No|ARACNOT=Not|OZKOD1=Özel Kod 1|" &
             "OZKOD2=Özel Kod 2|OZKOD3=Özel Kod 3|RUHVERILDIGITAR=Ruhsat Veriliş Tarihi|RUHVERILDIGIYER=Ruhsat Verildiği Yer|" &
             "RUHTESCILNO=Tescil No|RUHTESCILTAR=Tescil Tarihi|RUHMOTORNO=Motor No|RUHARACTIPI=Araç Tipi|" &
             "RUHILKMUAYENETAR=İlk Muayene Tarihi|RUHURETIM=Üretim|RUHKULLANIMTURU=Kullanım Türü|" &
             "RUHKULLANIMARACI=Kullanım Amacı|RUHSERINO=Ruhsat Seri No|RUHDAIRE=Daire|RUHTRAFIGECIKISTAR=Trafiğe Çıkış Tarihi|" &
             "RUHNETAGIRLIK=Net Ağırlık|RUHAZAMIAGIRLIK=Azami Yüklü Ağırlık|RUHROMORKAGIRLIK=Römork Azami Ağırlık|" &
             "SATCARUNVAN=Satıcı Ünvanı|SATCARYETKILI=Satıcı Yetkilisi|SATCARCEPNO=Satıcı Cep No|SATCARADRES=Satıcı Adresi|" &
             "SATCARTEL=Satıcı Telefon|SATCARFAX=Satıcı Faks|SATALINMATAR=Alınma Tarihi|SATEVRAKNO=Evrak No|" &
             "SATFIYAT=Alış Fiyatı|SATMASRAF=Ek Masraf|SATGARANTIBAS=Garanti Başlangıç|SATGARANTIBIT=Garanti Bitiş|" &
             "SATKM=Başlangıç Km|SATKMTAR=Km Başlangıç Tarihi|SATNOT=Satın Alma Notu|" &
             "PERADISOYADI=Adı Soyadı|PERTCNO=T.C. Kimlik No|PERDOGUMYERI=Doğum Yeri|PERDOGUMTAR=Doğum Tarihi|" &
             "PERBABAADI=Baba Adı|PERANNEADI=Anne Adı|PERCINSIYET=Cinsiyet|PERMEDENIHAL=Medeni Hali|PERADRES1=Adres 1|" &
             "PERADRES2=Adres 2|PERADRESIL=İl|PERADRESILCE=İlçe|PERTEL1=Telefon 1|PERTEL2=Telefon 2|" &
             "PEREHLSINIFI=Ehliyet Sınıfı|PEREHLNO=Ehliyet No|PERVERILDIGIYER=Ehliyet Verildiği Yer|" &
             "PERVERILISTAR=Ehliyet Veriliş Tarihi|PERKANGRUBU=Kan Grubu|PERSRC=SRC Belgesi|PERSRC2=SRC Belgesi 2|" &
             "PERSRCNO=SRC No|PERSRCNO2=SRC No 2|PERPSIKOTEKNIK=Psikoteknik|PERPSIKOGECERLILIKTAR=Psikoteknik Geçerlilik|" &
             "PERSERTIFIKANO=Sertifika No|PERISEGIRISTAR=İşe Giriş Tarihi|PERAYRILISTAR=Ayrılış Tarihi|PERNETMAAS=Net Maaş|" &
             "PERRAPORTAR=Sağlık Raporu Tarihi|PERILKKULKOD=Oluşturan|PERILKTAR=Oluşturma Tarihi|" &
             "PERSONKULKOD=Son Güncelleyen|PERSONTAR=Son Güncelleme Tarihi").Split("|"c).
            ToDictionary(Function(s) s.Split("="c)(0), Function(s) s.Split("="c)(1))

        Public Sub New(ByVal modul As ObredexCommon.Obredex.Enums.Design.Moduller, ByVal kayitId As String, ByVal parametre1 As String, ByVal parametre2 As String)
            InitializeComponent()
            Try
                ' A failed read is shown and the form still opens. The preview then prints the
                ' no-record text, or whatever rows were added before the error.
                KayitOku(modul, kayitId)
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
            ' Redraws the preview now that Satirlar and Baslik hold the record.
            PrintPreviewControl1.InvalidatePreview()
        End Sub

        Private Sub KayitOku(ByVal modul As ObredexCommon.Obredex.Enums.Design.Moduller, ByVal kayitId As String)
            Dim tablo As String, anahtar As String
            ' Only SOFOR_KARTI selects the driver table. Every other module prints a vehicle card.
            Select Case modul
                Case Design.Moduller.SOFOR_KARTI
                    tablo = "TARC_SOFOR" : anahtar = "PERID" : Baslik = "Şoför Kartı"
                    PrintDocument1.DocumentName = "Sofor_Karti_" & kayitId
                Case Else
                    tablo = "TARC_BILGILERI" : anahtar = "ARACID" : Baslik = "Araç Kartı"
                    PrintDocument1.DocumentName = "Arac_Karti_" & kayitId
            End Select
            Me.Text = Baslik & " - Yazdır"

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Cmd As New SqlCommand
            Cmd.Connection = Baglan
            ' The table and database names are joined into the text, while the record id goes in
            ' as @id.
            Cmd.CommandText = "SELECT TOP 1 * FROM " & Islemler.SirketName & ".." & tablo & " WITH(NOLOCK) WHERE " & anahtar & "=@id"
            Cmd.Parameters.AddWithValue("@id", kayitId)
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(Cmd)
            da.Fill(dt)
            ' The connection is closed before the row check, so an empty result also leaves it
            ' closed.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            If dt.Rows.Count = 0 Then Exit Sub

            ' Pictures and the record id are not printed.
            For Each kolon As DataColumn In dt.Columns
                ' Names are compared in upper case, so a column named "aracid" is still skipped as
                ' the key, and "Plaka" finds its caption under "PLAKA".
                If kolon.DataType Is GetType(Byte()) OrElse kolon.ColumnName.ToUpperInvariant = anahtar Then Continue For
                Dim ad As String = kolon.ColumnName.ToUpperInvariant
                ' A column without a caption prints under its name as the database returns it, not
                ' the upper-cased form.
                Satirlar.Add({If(Basliklar.ContainsKey(ad), Basliklar(ad), kolon.ColumnName), Deger(dt.Rows(0)(kolon))})
            Next
        End Sub

        ''' <summary>Dates as dd.MM.yyyy (01.01.1900 means none), amounts with two decimals.</summary>
        Private Shared Function Deger(ByVal v As Object) As String
            ' DBNull from the table prints as an empty value, so missing fields still show their
            ' caption.
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If TypeOf v Is DateTime Then
                Dim t As DateTime = CDate(v)
                Return If(t.Date = New DateTime(1900, 1, 1), "", t.ToString("dd.MM.yyyy"))
            End If
            If TypeOf v Is Boolean Then Return If(CBool(v), "Evet", "Hayır")
            ' N2 uses the current culture's separators, so 1234.5 prints as "1.234,50" under
            ' Turkish settings.
            If TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Single Then Return CDec(v).ToString("N2")
            Return v.ToString.Trim
        End Function

        Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.BeginPrint
            ' Without this reset, a second preview or print would start after the last row already
            ' drawn and produce an empty page.
            SiradakiSatir = 0
        End Sub

        Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
            Dim g As Graphics = e.Graphics
            Dim alan As Rectangle = e.MarginBounds
            ' Under Mono, 0.72 turns the hundredths-of-an-inch margins into points: 100 units, one
            ' inch, become 72.
            g.ScaleTransform(Olcek, Olcek)
            ' Font sizes are divided by Olcek so that the scale transform brings them back: 14 /
            ' 0.72 ≈ 19.44, drawn at 0.72, is 14 again.
            Using fBaslik As New Font(FontFamily.GenericSansSerif, 14 / Olcek, FontStyle.Bold),
                  fYazi As New Font(FontFamily.GenericSansSerif, 10 / Olcek),
                  fKalin As New Font(FontFamily.GenericSansSerif, 10 / Olcek, FontStyle.Bold)
                Dim y As Single = alan.Top
                g.DrawString(Baslik, fBaslik, Brushes.Black, alan.Left, y)
                ' The print time sits 120 units left of the right margin and slightly below the
                ' title's top line.
                g.DrawString(Now.ToString("dd.MM.yyyy HH:mm"), fYazi, Brushes.Black, alan.Right - 120, y + 4)
                y += fBaslik.GetHeight(g) + 16
                ' With no rows the loop below does nothing and HasMorePages ends False, so a
                ' single page is printed.
                If Satirlar.Count = 0 Then g.DrawString("Kayıt Bulunamadı ...", fYazi, Brushes.Black, alan.Left, y)

                Dim yukseklik As Single = fYazi.GetHeight(g) + 4
                ' Values start in a fixed column 260 units right of the margin. Captions are drawn
                ' from the margin at the same y.
                Dim degerX As Single = alan.Left + 260
                ' Mono's printer graphics clips away text drawn in a layout rectangle, so the value
                ' is laid out in its box unclipped; LineLimit still keeps it to the lines that fit.
                Dim kutu As New StringFormat(StringFormatFlags.NoClip Or StringFormatFlags.LineLimit)
                ' A row is drawn only if its full height fits above the bottom margin. For
                ' example, room for 30 rows and 45 fields gives 30 on page one and 15 on page two.
                While SiradakiSatir < Satirlar.Count AndAlso y + yukseklik <= alan.Bottom
                    g.DrawString(Satirlar(SiradakiSatir)(0), fKalin, Brushes.Black, alan.Left, y)
                    ' Each value box is one row high, so a value wider than its box keeps only the
                    ' whole lines that fit in that height.
                    g.DrawString(": " & Satirlar(SiradakiSatir)(1), fYazi, Brushes.Black, New RectangleF(degerX, y, alan.Right - degerX, yukseklik), kutu)
                    y += yukseklik
                    SiradakiSatir += 1
                End While
            End Using
            ' True while fields remain, which makes the printing system call PrintPage again for
            ' the next page.
            e.HasMorePages = SiradakiSatir < Satirlar.Count
        End Sub

        Private Sub btnYazdir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnYazdir.Click
            ' Mono's preview control keeps its own controller on the document, so printing goes
            ' through a standard controller to the default printer and the preview's is put back.
            Dim onizleme As PrintController = PrintDocument1.PrintController
            Try
                PrintDocument1.PrintController = New StandardPrintController
                ' Olcek is changed only for this run, so the preview keeps drawing at scale 1.
                If Type.GetType("Mono.Runtime") IsNot Nothing Then Olcek = 0.72F
                PrintDocument1.Print()
            Catch ex As Exception
                Msg.Hata(ex)
            Finally
                ' Restored in Finally, so a failed print still leaves the preview with its own
                ' controller and scale.
                PrintDocument1.PrintController = onizleme
                Olcek = 1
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
