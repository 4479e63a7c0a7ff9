Imports System.Data.SqlClient
Imports ObredexCommon

''' <summary>
''' Başlangıç. Büyük programın menüsü gibi üç ana ekrandan birini açar: ilk komut satırı argümanı
''' frm_arac (varsayılan), frm_sofor_karti veya FrmSefer. Hiçbir form oluşturulmadan önce
''' Islemler ayarlar dosyasından doldurulur; oturum açma büyük programa aittir.
''' </summary>
Module Giris

    Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        IslemlerDoldur()
        Application.Run(AnaEkran(If(args.Length > 0, args(0), "")))
    End Sub

    Friend Sub IslemlerDoldur()
        Islemler.Command = New SqlCommand With {.Connection = New SqlConnection(My.Settings.Baglanti)}
        Islemler.SirketName = My.Settings.SirketName
        Islemler.IKName = My.Settings.IKName
        Islemler.KulKod = My.Settings.KulKod
        Islemler.KulAdi = My.Settings.KulAdi
        Islemler.ApplicationName = My.Settings.ApplicationName
        Islemler.LayoutPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, My.Settings.LayoutPath)
    End Sub

    Friend Function AnaEkran(ByVal ekran As String) As Form
        Select Case ekran
            Case "frm_sofor_karti"
                Dim sofor As New frm_sofor_karti : sofor.yeni_sofor()
                Return sofor
            Case "FrmSefer"
                Return New FrmSefer
            Case Else
                Return New frm_arac
        End Select
    End Function

End Module
