' Handles the vehicle card's save flow and its form events. The save handler checks the required
' fields, asks for confirmation, rejects a plate that another vehicle already has, and then
' inserts or updates TARC_BILGILERI through the shared command komut on connection Baglan.
' arac_parametreleri_ekle fills the field parameters that both statements use. After the row is
' written, the handler logs the action and rewrites the photo rows in RESIMLER, then reloads the
' card. A text-change handler sets txtbekle to "1" after any edit, and FormClosing reads that flag
' to decide whether to ask before the form closes.
Imports System.Data.SqlClient
Imports DevExpress.LookAndFeel
Imports ObredexCommon
Imports DevExpress.XtraEditors
Imports System.Drawing.Imaging

Partial Public Class frm_arac
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm


    ''' <summary>
    ''' Both save buttons run this handler; after a save "Kaydet & Yeni" (btnKaydetYeni) clears the
    ''' card for a new vehicle, and "Kaydet" keeps the saved vehicle loaded.
    ''' </summary>
    Private Sub btnKaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick, btnKaydetYeni.ItemClick
        Try


            ' The checks run in this order, and the first one that fails shows its message,
            ' focuses that field and leaves before anything is written to the database.
            If txtaraccinsi.SelectedIndex = -1 Then
                Msg.Mesaj("Lütfen Araç Cinsini Belirtiniz ...", True)
                txtaraccinsi.Focus()
                Exit Sub
            End If
            If txtdurum.SelectedIndex = -1 Then
                Msg.Mesaj("Lütfen Araç Durumunu Belirtiniz ...", True)
                txtdurum.Focus()
                Exit Sub
            End If
            ' This tests the untrimmed text, so a plate of only spaces passes here and is rejected
            ' by the length check below.
            If txtplaka.Text = "" Then
                Msg.Mesaj("Lütfen Araç Plakasını Giriniz ...", True)
                txtplaka.Focus()
                Exit Sub
            End If
            ' After trimming, a plate must be at least four characters long: "34AB" passes and
            ' "34A" is rejected.
            If Not txtplaka.Text.Trim.Length > 3 Then
                Msg.Mesaj("Geçersiz Araç Plakası ...", True)
                txtplaka.Focus()
                Exit Sub
            End If
            If txtmodel.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Model Yılını Giriniz ...", True)
                txtmodel.Focus()
                Exit Sub
            End If
            ' The blank case already returned above, so only the year limit matters here: with
            ' current year Y, Y+1 is accepted and Y+2 is rejected. CInt throws on non-numeric
            ' text, and the outer Catch reports it.
            If Not txtmodel.Text.Trim = "" And CInt(txtmodel.Text.Trim) > (Year(Now) + 1) Then
                Msg.Mesaj("Geçersiz Araç Model Yılı ...", True)
                txtmodel.Focus()
                Exit Sub
            End If
            If txtyakitturu.SelectedIndex = -1 Then
                Msg.Mesaj("Lütfen Yakıt Türü Seçimi Yapınız ...", True)
                txtyakitturu.Focus()
                Exit Sub
            End If
            ' Only the date parts are compared, so equal start and end dates pass. The dates are
            ' compared only when both are filled, since blank warranty dates are saved as ''.
            If txtsatgarantibaslangic.Text.Trim <> "" AndAlso txtsatgarantibitis.Text.Trim <> "" AndAlso CDate(txtsatgarantibaslangic.Text.Trim).Date > CDate(txtsatgarantibitis.Text.Trim).Date Then
                Msg.Mesaj("Garanti Bitiş Tarihi Başlangıç Tarihinden Küçük Olamaz ...", True)
                txtsatgarantibaslangic.Focus()
                Exit Sub
            End If
            ' The save continues only when the confirmation dialog returns OK.
            If Not Msg.Sor(Msg.AskSave, False) = DialogResult.OK Then Exit Sub

            ' Closing first means a connection left open elsewhere is reopened fresh, and komut
            ' then runs every following statement on it.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Connection = Baglan

            ' Blank numeric boxes become 0. Text that CDec cannot parse throws, and the outer
            ' Catch reports it before any row is written.
            Dim vRUHNETAGIRLIK As Decimal = If(txtruhnetagirlik.Text.Trim = "", 0, CDec(txtruhnetagirlik.Text.Trim))
            Dim vRUHAZAMIAGIRLIK As Decimal = If(txtruhazamiyuk.Text.Trim = "", 0, CDec(txtruhazamiyuk.Text.Trim))
            Dim vRUHROMORKAGIRLIK As Decimal = If(txtruhromorkagirlik.Text.Trim = "", 0, CDec(txtruhromorkagirlik.Text.Trim))
            Dim vSATEKMASRAF As Decimal = If(txtsatekmasraf.Text.Trim = "", 0, CDec(txtsatekmasraf.Text.Trim))
            Dim vSATFIYAT As Decimal = If(txtsatfiyat.Text.Trim = "", 0, CDec(txtsatfiyat.Text.Trim))
            Dim vSATKM As Decimal = If(txtsatbaslangickm.Text.Trim = "", 0, CDec(txtsatbaslangickm.Text.Trim))

            komut.Parameters.Clear()
            ' Spaces are stripped on both sides, so "34 ABC 123" matches a stored "34ABC123". When
            ' editing, the vehicle's own row is excluded by ARACID. For a new card the ARACID
            ' filter is not added, so any match counts.
            komut.CommandText = "select TOP 1 * FROM " & Islemler.SirketName & "..TARC_BILGILERI " & _
                                "WHERE 1=1 " & _
                                "AND replace(PLAKA,' ','')=@PLAKAKONTROL" & If(txtid.Text.Trim = "" Or txtid.Text.Trim = "0", "", " AND ARACID<>@ARACID")
            komut.Parameters.AddWithValue("@PLAKAKONTROL", Replace(txtplaka.Text.Trim, " ", ""))
            komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
            Dim oku As SqlDataReader = komut.ExecuteReader
            ' On a duplicate, the reader, the parameters and the connection are all released
            ' before returning, because this path skips the outer cleanup.
            If oku.Read Then
                oku.Close()
                komut.Parameters.Clear()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Mesaj("Plaka Daha Önce Tanımlanmış ...", True)
                txtplaka.Focus()
                Exit Sub
            End If
            ' The reader must be closed before komut runs another command on the same connection.
            oku.Close()

            If txtid.Text.Trim = "" Or txtid.Text.Trim = "0" Then
                ' This helper clears komut's parameters first, so it has to run before the INSERT
                ' text is set and executed.
                arac_parametreleri_ekle(vRUHNETAGIRLIK, vRUHAZAMIAGIRLIK, vRUHROMORKAGIRLIK, vSATEKMASRAF, vSATFIYAT, vSATKM)
                komut.CommandText = "INSERT INTO " & Islemler.SirketName & "..TARC_BILGILERI(" &
                                 "ARACCINSI,DURUMU,PLAKA,MARKA,MODEL,YIL,YAKITTURU,HGSNO," &
                               "DEMIRBASHESNO,RUHVERILDIGITAR,RUHVERILDIGIYER,RUHTESCILNO," &
                               "RUHTESCILTAR,RUHMOTORNO,RUHARACTIPI,RUHILKMUAYENETAR," &
                               "RUHURETIM,RUHKULLANIMTURU,RUHKULLANIMARACI," &
                               "RUHSERINO,RUHDAIRE,RUHTRAFIGECIKISTAR," &
                               "RUHNETAGIRLIK,RUHAZAMIAGIRLIK,RUHROMORKAGIRLIK," &
                               "SATCARUNVAN,SATCARYETKILI,SATCARCEPNO,SATCARADRES," &
                               "SATCARTEL,SATCARFAX,SATALINMATAR," &
                               "SATEVRAKNO,SATFIYAT,SATMASRAF," &
                               "SATGARANTIBAS,SATGARANTIBIT,SATKM," &
                               "SATKMTAR,SATNOT,ARACNOT,VITES,OZKOD1,OZKOD2,OZKOD3,SASINO)" & vbCrLf &
                                 "VALUES(" & vbCrLf &
                                 "@ARACCINSI,@DURUMU,@PLAKA,@MARKA,@MODEL,@YIL,@YAKITTURU,@HGSNO," & vbCrLf &
                                 "@DEMIRBASHESNO,@RUHVERILDIGITAR,@RUHVERILDIGIYER,@RUHTESCILNO," & vbCrLf &
                                 "@RUHTESCILTAR,@RUHMOTORNO,@RUHARACTIPI,@RUHILKMUAYENETAR," & vbCrLf &
                                 "@RUHURETIM,@RUHKULLANIMTURU,@RUHKULLANIMARACI," & vbCrLf &
                                 "@RUHSERINO,@RUHDAIRE,@RUHTRAFIGECIKISTAR," & vbCrLf &
                                 "@RUHNETAGIRLIK,@RUHAZAMIAGIRLIK,@RUHROMORKAGIRLIK," & vbCrLf &
                                 "@SATCARUNVAN,@SATCARYETKILI,@SATCARCEPNO,@SATCARADRES," & vbCrLf &
                                 "@SATCARTEL,@SATCARFAX,@SATALINMATAR," & vbCrLf &
                                 "@SATEVRAKNO,@SATFIYAT,@SATMASRAF," & vbCrLf &
                                 "@SATGARANTIBAS,@SATGARANTIBIT,@SATKM," & vbCrLf &
                                 "@SATKMTAR,@SATNOT,@ARACNOT,@VITES,@OZKOD1,@OZKOD2,@OZKOD3,@SASINO)" & vbCrLf &
                            "SELECT SCOPE_IDENTITY()"
                ' The INSERT and SELECT SCOPE_IDENTITY() run as one batch, so ExecuteScalar
                ' returns the identity of the row just inserted. CInt turns that numeric value
                ' into the new vehicle id.
                Dim vArac As Integer = CInt(komut.ExecuteScalar)
                ' The log row uses subject 1 for a new vehicle and 2 for an update, with the time
                ' stored as "yyyyMMdd HH:mm:ss" text. Any failure here is swallowed, so the save
                ' still goes on.
                Try
                    komut.Parameters.Clear()
                    komut.CommandText = "INSERT INTO " & Islemler.SirketName & "..TARC_ARACLOG(ARACLOGARACID, ARACLOGKONU, ARACLOGKULKOD, ARACLOGKULADI, ARACLOGTAR) " &
                   "VALUES(@ARACID,1,@KULKOD,@KULADI,@TARIH)"
                    komut.Parameters.AddWithValue("@ARACID", vArac.ToString)
                    komut.Parameters.AddWithValue("@KULKOD", Islemler.KulKod)
                    komut.Parameters.AddWithValue("@KULADI", Islemler.KulAdi)
                    komut.Parameters.AddWithValue("@TARIH", Now.ToString("yyyyMMdd HH:mm:ss"))
                    komut.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ' The photos added to the new vehicle are written as on the update path, numbered
                ' from 1. The placeholder a new card shows is not a photo and is left out.
                Dim sira As Integer = 0
                ' Each image is compared byte for byte with the placeholder's encoded bytes, so
                ' only images that differ from the placeholder are written. sira numbers only the
                ' photos that are kept, so skipped images leave no gaps.
                Dim yerTutucu As Byte() = Con.ImageToData(My.Resources.ResimYok)
                For I As Integer = 0 To txtresim.Images.Count - 1
                    Dim RESIMLER As Byte() = Con.ImageToData(txtresim.Images.Item(I))
                    If RESIMLER.SequenceEqual(yerTutucu) Then Continue For
                    sira += 1
                    komut.Parameters.Clear()
                    komut.CommandText = "INSERT INTO " & Islemler.SirketName & "..RESIMLER(RESIMMODUL,RESIMKONU,RESIMTIP,RESIMREFNO,RESIMITEMNO," &
                                    "RESIMDETAY,RESIMACIKLAMA,RESIMKOD) VALUES('" & 120 & "','" & 1 & "',1,@ARACID,@ITEMNO,@img,'',@ARACID)"
                    komut.Parameters.AddWithValue("@ARACID", vArac.ToString)
                    komut.Parameters.AddWithValue("@ITEMNO", sira)
                    komut.Parameters.AddWithValue("@img", RESIMLER)
                    komut.ExecuteNonQuery()
                Next
                ' The parameters are cleared and the connection closed before eski_arac runs, so
                ' it starts with nothing left over from the save.
                komut.Parameters.Clear()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()

                eski_arac(vArac)
                If e.Item.Name = btnKaydetYeni.Name Then yeni_arac()
                ' The insert path returns here, so the saved message at the end is shown only
                ' after an update.
                Exit Sub

            Else

                ' All photo rows for this vehicle are deleted first, and the loop below writes the
                ' control's current images back. No transaction wraps these statements, so a
                ' failure later on leaves this delete in effect.
                komut.Parameters.Clear()
                komut.CommandText = "delete from  " & Islemler.SirketName & "..RESIMLER WHERE RESIMREFNO=@ARACID AND RESIMMODUL='" & 120 & "' AND RESIMKONU='" & 1 & "' AND RESIMTIP=1"
                komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
                komut.ExecuteNonQuery()

                ' The helper clears the parameter list, so @ARACID is added only after it runs.
                ' Adding it earlier would drop it and leave the WHERE clause without a value.
                arac_parametreleri_ekle(vRUHNETAGIRLIK, vRUHAZAMIAGIRLIK, vRUHROMORKAGIRLIK, vSATEKMASRAF, vSATFIYAT, vSATKM)
                komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
                komut.CommandText = "UPDATE  " & Islemler.SirketName & "..TARC_BILGILERI SET" & vbCrLf &
                              "ARACCINSI=@ARACCINSI,DURUMU=@DURUMU,PLAKA=@PLAKA,MARKA=@MARKA,MODEL=@MODEL,YIL=@YIL,YAKITTURU=@YAKITTURU,HGSNO=@HGSNO," & vbCrLf &
                              "DEMIRBASHESNO=@DEMIRBASHESNO,RUHVERILDIGITAR=@RUHVERILDIGITAR,RUHVERILDIGIYER=@RUHVERILDIGIYER,RUHTESCILNO=@RUHTESCILNO," & vbCrLf &
                              "RUHTESCILTAR=@RUHTESCILTAR,RUHMOTORNO=@RUHMOTORNO,RUHARACTIPI=@RUHARACTIPI,RUHILKMUAYENETAR=@RUHILKMUAYENETAR," & vbCrLf &
                              "RUHURETIM=@RUHURETIM,RUHKULLANIMTURU=@RUHKULLANIMTURU,RUHKULLANIMARACI=@RUHKULLANIMARACI," & vbCrLf &
                              "RUHSERINO=@RUHSERINO,RUHDAIRE=@RUHDAIRE,RUHTRAFIGECIKISTAR=@RUHTRAFIGECIKISTAR," & vbCrLf &
                              "RUHNETAGIRLIK=@RUHNETAGIRLIK,RUHAZAMIAGIRLIK=@RUHAZAMIAGIRLIK,RUHROMORKAGIRLIK=@RUHROMORKAGIRLIK," & vbCrLf &
                              "SATCARUNVAN=@SATCARUNVAN,SATCARYETKILI=@SATCARYETKILI,SATCARCEPNO=@SATCARCEPNO,SATCARADRES=@SATCARADRES," & vbCrLf &
                              "SATCARTEL=@SATCARTEL,SATCARFAX=@SATCARFAX,SATALINMATAR=@SATALINMATAR," & vbCrLf &
                              "SATEVRAKNO=@SATEVRAKNO,SATFIYAT=@SATFIYAT,SATMASRAF=@SATMASRAF," & vbCrLf &
                              "SATGARANTIBAS=@SATGARANTIBAS,SATGARANTIBIT=@SATGARANTIBIT,SATKM=@SATKM," & vbCrLf &
                              "SATKMTAR=@SATKMTAR,SATNOT=@SATNOT,ARACNOT=@ARACNOT, " & vbCrLf &
                              "VITES=@VITES,OZKOD1=@OZKOD1,OZKOD2=@OZKOD2,OZKOD3=@OZKOD3,SASINO=@SASINO" & vbCrLf &
                              " WHERE ARACID=@ARACID"
                ' The UPDATE's WHERE clause matches ARACID against the trimmed text of txtid.
                komut.ExecuteNonQuery()

                Try
                    komut.Parameters.Clear()
                    komut.CommandText = "INSERT INTO " & Islemler.SirketName & "..TARC_ARACLOG(ARACLOGARACID, ARACLOGKONU, ARACLOGKULKOD, ARACLOGKULADI, ARACLOGTAR)" & vbCrLf &
                         "VALUES(@ARACID,2,@KULKOD,@KULADI,@TARIH)"
                    komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
                    komut.Parameters.AddWithValue("@KULKOD", Islemler.KulKod)
                    komut.Parameters.AddWithValue("@KULADI", Islemler.KulAdi)
                    komut.Parameters.AddWithValue("@TARIH", Now.ToString("yyyyMMdd HH:mm:ss"))
                    komut.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ' With no images the loop runs from 0 to -1 and inserts nothing, so the vehicle is
                ' left without photos after the delete above. Item numbers start at 1 and follow
                ' the control's order.
                For I As Integer = 0 To txtresim.Images.Count - 1
                    Dim RESIMLER As Byte() = Con.ImageToData(txtresim.Images.Item(I))
                    komut.Parameters.Clear()

                    ' Unlike the insert path, every image is written here with no placeholder
                    ' check. The item number comes from the loop index, I + 1.
                    komut.CommandText = "INSERT INTO " & Islemler.SirketName & "..RESIMLER(RESIMMODUL,RESIMKONU,RESIMTIP,RESIMREFNO,RESIMITEMNO," &
                                    "RESIMDETAY,RESIMACIKLAMA,RESIMKOD) VALUES('" & 120 & "','" & 1 & "',1,@ARACID,'" & I + 1 & "',@img,'',@ARACID)"
                    komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
                    komut.Parameters.AddWithValue("@img", RESIMLER)
                    komut.ExecuteNonQuery()
                Next

                komut.Parameters.Clear()
                ' The connection is closed before the reload, as on the insert path.
                If Baglan.State = ConnectionState.Open Then Baglan.Close()

                ' The vehicle is reloaded by the id that is still in txtid.
                eski_arac(CInt(txtid.Text.Trim))
                If e.Item.Name = btnKaydetYeni.Name Then yeni_arac()
            End If

            ' Only the update path reaches this message.
            Msg.Mesaj(Msg.Saved, False)

        Catch ex As Exception
            ' Clearing the parameters and closing the connection leave komut and Baglan ready for
            ' the next use. Statements that already ran are not undone.
            komut.Parameters.Clear()
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills komut with every field parameter that the INSERT and the UPDATE share, after clearing
    ''' the list first. Required combos read SelectedItem directly, since validation has already
    ''' checked them. Optional combos send "" when nothing is selected. Dates go as "" when blank,
    ''' otherwise as eight-digit yyyyMMdd text parsed with CDate. Numbers go as text with a comma
    ''' replaced by a dot, so a comma culture's 1250,5 becomes "1250.5".
    ''' </summary>
    Private Sub arac_parametreleri_ekle(vRUHNETAGIRLIK As Decimal, vRUHAZAMIAGIRLIK As Decimal, vRUHROMORKAGIRLIK As Decimal, vSATEKMASRAF As Decimal, vSATFIYAT As Decimal, vSATKM As Decimal)
        komut.Parameters.Clear()
        komut.Parameters.AddWithValue("@ARACCINSI", txtaraccinsi.SelectedItem.ToString.Trim)
        komut.Parameters.AddWithValue("@DURUMU", txtdurum.SelectedItem.ToString.Trim)
        komut.Parameters.AddWithValue("@PLAKA", txtplaka.Text.Trim)
        komut.Parameters.AddWithValue("@MARKA", txtmarka.Text.Trim)
        ' @MODEL takes txttip, and @YIL takes txtmodel, the box that the save handler checks as
        ' the model year.
        komut.Parameters.AddWithValue("@MODEL", txttip.Text.Trim)
        komut.Parameters.AddWithValue("@YIL", txtmodel.Text.Trim)
        komut.Parameters.AddWithValue("@YAKITTURU", If(txtyakitturu.SelectedItem Is Nothing, "", txtyakitturu.SelectedItem.ToString.Trim))
        komut.Parameters.AddWithValue("@HGSNO", txthgsno.Text.Trim)
        komut.Parameters.AddWithValue("@DEMIRBASHESNO", txtdemirbasno.Text.Trim)
        ' A non-empty date that CDate cannot parse throws here, and the save handler's Catch
        ' reports it before the statement runs.
        komut.Parameters.AddWithValue("@RUHVERILDIGITAR", If(txtruhveridigitar.Text.Trim = "", "", CDate(txtruhveridigitar.Text.Trim).ToString("yyyyMMdd")))
        komut.Parameters.AddWithValue("@RUHVERILDIGIYER", txtruhverildigiyer.Text.Trim)
        komut.Parameters.AddWithValue("@RUHTESCILNO", txtruhtescilno.Text.Trim)
        komut.Parameters.AddWithValue("@RUHTESCILTAR", If(txtruhtesciltar.Text.Trim = "", "", CDate(txtruhtesciltar.Text.Trim).ToString("yyyyMMdd")))
        komut.Parameters.AddWithValue("@RUHMOTORNO", txtruhmotorno.Text.Trim)
        komut.Parameters.AddWithValue("@RUHARACTIPI", If(txtruharactipi.SelectedIndex = -1, "", txtruharactipi.SelectedItem.ToString.Trim))
        komut.Parameters.AddWithValue("@RUHILKMUAYENETAR", If(txtruhilkmuayenetar.Text.Trim = "", "", CDate(txtruhilkmuayenetar.Text.Trim).ToString("yyyyMMdd")))
        komut.Parameters.AddWithValue("@RUHURETIM", If(txtruhuretim.SelectedItem Is Nothing, "", txtruhuretim.SelectedItem.ToString.Trim))
        komut.Parameters.AddWithValue("@RUHKULLANIMTURU", If(txtruhkullanimturu.SelectedItem Is Nothing, "", txtruhkullanimturu.SelectedItem.ToString.Trim))
        ' The RUHKULLANIMARACI column is filled from txtruhkullanimamaci.
        komut.Parameters.AddWithValue("@RUHKULLANIMARACI", If(txtruhkullanimamaci.SelectedItem Is Nothing, "", txtruhkullanimamaci.SelectedItem.ToString.Trim))
        komut.Parameters.AddWithValue("@RUHSERINO", txtruhserino.Text.Trim)
        komut.Parameters.AddWithValue("@RUHDAIRE", txtruhdaire.Text.Trim)
        komut.Parameters.AddWithValue("@RUHTRAFIGECIKISTAR", If(txtruhtrafikcikis.Text.Trim = "", "", CDate(txtruhtrafikcikis.Text.Trim).ToString("yyyyMMdd")))
        ' The weights pass through Single before formatting, while the price, expense and km below
        ' are formatted straight from Decimal.
        komut.Parameters.AddWithValue("@RUHNETAGIRLIK", Replace(Convert.ToSingle(vRUHNETAGIRLIK).ToString, ",", "."))
        komut.Parameters.AddWithValue("@RUHAZAMIAGIRLIK", Replace(Convert.ToSingle(vRUHAZAMIAGIRLIK).ToString, ",", "."))
        komut.Parameters.AddWithValue("@RUHROMORKAGIRLIK", Replace(Convert.ToSingle(vRUHROMORKAGIRLIK).ToString, ",", "."))
        komut.Parameters.AddWithValue("@SATCARUNVAN", txtsatcarunvan.Text.Trim)
        komut.Parameters.AddWithValue("@SATCARYETKILI", txtsatyetkili.Text.Trim)
        komut.Parameters.AddWithValue("@SATCARCEPNO", txtsatcepno.Text.Trim)
        komut.Parameters.AddWithValue("@SATCARADRES", txtsatadres.Text.Trim)
        komut.Parameters.AddWithValue("@SATCARTEL", txtsattelefon.Text.Trim)
        komut.Parameters.AddWithValue("@SATCARFAX", txtsatfax.Text.Trim)
        komut.Parameters.AddWithValue("@SATALINMATAR", If(txtsatalinmatar.Text.Trim = "", "", CDate(txtsatalinmatar.Text.Trim).ToString("yyyyMMdd")))
        komut.Parameters.AddWithValue("@SATEVRAKNO", txtsatevrakno.Text.Trim)
        ' Decimal.ToString keeps the scale, so 1500,50 is sent as "1500.50".
        komut.Parameters.AddWithValue("@SATFIYAT", Replace(vSATFIYAT.ToString, ",", "."))
        komut.Parameters.AddWithValue("@SATMASRAF", Replace(vSATEKMASRAF.ToString, ",", "."))
        komut.Parameters.AddWithValue("@SATGARANTIBAS", If(txtsatgarantibaslangic.Text.Trim = "", "", CDate(txtsatgarantibaslangic.Text.Trim).ToString("yyyyMMdd")))
        komut.Parameters.AddWithValue("@SATGARANTIBIT", If(txtsatgarantibitis.Text.Trim = "", "", CDate(txtsatgarantibitis.Text.Trim).ToString("yyyyMMdd")))
        komut.Parameters.AddWithValue("@SATKM", Replace(vSATKM.ToString, ",", "."))
        komut.Parameters.AddWithValue("@SATKMTAR", If(txtsatkmbaslangictar.Text.Trim = "", "", CDate(txtsatkmbaslangictar.Text.Trim).ToString("yyyyMMdd")))
        komut.Parameters.AddWithValue("@SATNOT", txtsatnot.Text.Trim)
        komut.Parameters.AddWithValue("@ARACNOT", txtnot.Text.Trim)
        komut.Parameters.AddWithValue("@VITES", If(txtvites.SelectedItem Is Nothing, "", txtvites.SelectedItem.ToString.Trim))
        komut.Parameters.AddWithValue("@OZKOD1", txtOzkod1.Text.Trim)
        komut.Parameters.AddWithValue("@OZKOD2", txtOzkod2.Text.Trim)
        komut.Parameters.AddWithValue("@OZKOD3", txtOzkod3.Text.Trim)
        komut.Parameters.AddWithValue("@SASINO", txtruhsasino.Text.Trim)
    End Sub

    ''' <summary>
    ''' Pages that depend on a stored vehicle are hidden while the id is blank or "0", as it is for
    ''' an unsaved card, and all six become visible once an id is set.
    ''' </summary>
    Private Sub txtid_EditValueChanged(sender As Object, e As EventArgs) Handles txtid.EditValueChanged
        Try
            If txtid.Text.Trim = "" Or txtid.Text.Trim = "0" Then
                sayfa_sigorta.PageVisible = False
                sayfa_mtv.PageVisible = False
                sayfa_ceza.PageVisible = False
                sayfa_tuv.PageVisible = False
                sayfa_bakim.PageVisible = False
                sayfa_sefer.PageVisible = False
            Else
                sayfa_sigorta.PageVisible = True
                sayfa_mtv.PageVisible = True
                sayfa_ceza.PageVisible = True
                sayfa_tuv.PageVisible = True
                sayfa_bakim.PageVisible = True
                sayfa_sefer.PageVisible = True
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Any edit in the listed fields sets txtbekle to "1", the unsaved-changes flag that
    ''' FormClosing reads. The same handler recolors the status combo.
    ''' </summary>
    Private Sub txtaraccinsi_TextChanged(sender As Object, e As EventArgs) Handles txtaraccinsi.TextChanged, txtplaka.TextChanged, txttip.TextChanged,
        txtmodel.TextChanged, txtyakitturu.TextChanged, txthgsno.TextChanged, txtdemirbasno.TextChanged, txtdurum.TextChanged,
        txtsatalinmatar.TextChanged, txtsatgarantibaslangic.TextChanged, txtsatevrakno.TextChanged, txtsatfax.TextChanged, txtsatcepno.TextChanged,
        txtsatyetkili.TextChanged, txtsatcarunvan.TextChanged, txtsatgarantibitis.TextChanged, txtsatkmbaslangictar.TextChanged,
        txtsatekmasraf.TextChanged, txtsatbaslangickm.TextChanged, txtsatfiyat.TextChanged,
        txtruhtesciltar.TextChanged, txtruhtrafikcikis.TextChanged, txtruhilkmuayenetar.TextChanged, txtruhveridigitar.TextChanged,
        txtruhromorkagirlik.TextChanged, txtruhazamiyuk.TextChanged, txtruhnetagirlik.TextChanged, txtruhsasino.TextChanged,
        txtruhdaire.TextChanged, txtruhserino.TextChanged, txtruhverildigiyer.TextChanged, txtruhmotorno.TextChanged, txtruhtescilno.TextChanged,
        txtruhkullanimamaci.TextChanged, txtruhkullanimturu.TextChanged, txtruhuretim.TextChanged, txtruharactipi.TextChanged,
        txtvites.TextChanged, txtmarka.TextChanged,
        txtOzkod1.TextChanged, txtOzkod2.TextChanged, txtOzkod3.TextChanged
        Try
            txtbekle.Text = "1"

            ' Only these four status values set a back color. Any other value keeps the previous
            ' color, and the text color is set to white in every case.
            Select Case txtdurum.SelectedItem
                Case "Aktif"
                    Me.txtdurum.Properties.Appearance.BackColor = DXSkinColors.ForeColors.Information
                Case "Satıldı"
                    Me.txtdurum.Properties.Appearance.BackColor = DXSkinColors.FillColors.Danger
                Case "Serviste"
                    Me.txtdurum.Properties.Appearance.BackColor = DXSkinColors.FillColors.Warning
                Case "Hurda"
                    Me.txtdurum.Properties.Appearance.BackColor = DXSkinColors.FillColors.Danger
            End Select
            Me.txtdurum.Properties.Appearance.ForeColor = System.Drawing.Color.White

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' When txtbekle is blank or "0", the form closes without a prompt. Otherwise it closes only if
    ''' the user answers OK to the close question. An exception leaves Cancel unchanged, so the form
    ''' closes.
    ''' </summary>
    Private Sub frm_arac_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            If txtbekle.Text.Trim = "" Or txtbekle.Text.Trim = "0" Then
                e.Cancel = False
            Else
                If Msg.Sor(Msg.AskCloseSave, True) = DialogResult.OK Then
                    e.Cancel = False
                Else
                    e.Cancel = True : Exit Sub
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens frm_arac_listesi modally and passes this form to its constructor. Errors are ignored.
    ''' </summary>
    Private Sub BarButtonItem19_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem19.ItemClick
        Try
            Dim FRM As New frm_arac_listesi(Me)
            FRM.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

End Class
