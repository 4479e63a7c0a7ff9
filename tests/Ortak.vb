Imports System.Data.SqlClient
Imports ObredexCommon

<Assembly: Apartment(Threading.ApartmentState.STA)>
<Assembly: SetCulture("tr-TR")>

''' <summary>
''' Testlerin ortak hazırlığı: Islemler başlangıcın yaptığı gibi ayarlar dosyasından dolar; başka
''' modüllerin tuttuğu personel, cari ve ceza maddesi kayıtları ile aktif bir araç eklenir.
''' </summary>
<SetUpFixture>
Public Class Ortak

    ''' <summary>
    ''' Ek is the time of day as hours, minutes, seconds and hundredths, so rows from different runs
    ''' get different names; at 14:05:09.37 it is "14050937".
    ''' </summary>
    Friend Shared ReadOnly Ek As String = Date.Now.ToString("HHmmssff")

    <OneTimeSetUp>
    Public Sub Hazirla()
        ' This must run before any query, because Tablo takes its connection string from
        ' Islemler.Command.Connection.
        Giris.IslemlerDoldur()
        Calistir("INSERT INTO IK..TIK_PERSONEL(PERADI) VALUES(@ad)", "@ad", "Test Görevli " & Ek)
        Calistir("INSERT INTO IK..TIK_PERSONEL(PERADI) VALUES(@ad)", "@ad", "Test Yönetici " & Ek)
        Calistir("INSERT INTO CARKART(CARKOD,CARUNVAN) VALUES(@kod,'Test Servis')", "@kod", "T" & Ek)
        Calistir("INSERT INTO TARC_BILGILERI(ARACCINSI,DURUMU,PLAKA,YIL,SATALINMATAR,SATGARANTIBAS,SATGARANTIBIT,SATKMTAR,RUHILKMUAYENETAR," &
                 "RUHTESCILTAR,RUHTRAFIGECIKISTAR,RUHVERILDIGITAR,SATMASRAF,SATFIYAT,RUHAZAMIAGIRLIK,RUHNETAGIRLIK,RUHROMORKAGIRLIK)" &
                 "VALUES('Otomobil','Aktif',@plaka,2020,'','','','','','','','',0,0,0,0,0)", "@plaka", "06 TEST " & Ek)
        Calistir("INSERT INTO TARC_TAN_CEZAMAD(CEZA_MADDE,CEZA_ACIKLAMA) VALUES(@madde,'Hız sınırını aşmak')", "@madde", "51/" & Ek)
    End Sub

    ''' <summary>Bir sorgunun sonucunu, parametreleri ad, değer sırasıyla vererek okur.</summary>
    Friend Shared Function Tablo(sql As String, ParamArray p() As Object) As DataTable
        ' Each call opens a separate connection built from that string, so Islemler's own command
        ' and connection are left as they are.
        Using con As New SqlConnection(Islemler.Command.Connection.ConnectionString), cmd As New SqlCommand(sql, con)
            ' p is read in name, value pairs, so an odd count makes p(i + 1) fall outside the
            ' array.
            For i = 0 To p.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(p(i)), p(i + 1))
            Next
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(cmd)
                ' Fill opens and closes the connection itself; an INSERT leaves dt empty, which
                ' lets Calistir reuse this path.
                da.Fill(dt)
            End Using
            Return dt
        End Using
    End Function

    Friend Shared Function Deger(sql As String, ParamArray p() As Object) As Object
        Dim dt = Tablo(sql, p)
        ' Nothing is returned when the query yields no rows; otherwise it is the first column of
        ' the first row.
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    Friend Shared Sub Calistir(sql As String, ParamArray p() As Object)
        Tablo(sql, p)
    End Sub

End Class
