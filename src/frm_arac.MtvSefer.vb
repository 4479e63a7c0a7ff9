' Maintains two kinds of per-vehicle records for the vehicle whose id is in txtid: rows in
' TARC_MTV, and trips in TARC_SEFER. Each database action closes Baglan if it is open, reopens it,
' runs its SQL and closes it again. The MTV and trip-delete handlers also reuse the shared komut
' command and clear its parameters before setting new SQL. A trip is saved in two steps. The first
' save inserts the departure and writes the new SFRID into txtseferid, whose TextChanged handler
' then locks the departure editors and opens the return editors. The second save updates that same
' row with the return data and the computed totals.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors


Partial Public Class frm_arac
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private Sub BarButtonItem38_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem38.ItemClick
        Try
            Dim Tutar As Decimal
            ' An empty amount editor counts as 0, so the amount check below rejects it when the
            ' row is marked paid.
            Tutar = If(txtmtvtutar.EditValue = Nothing, 0, CDec(txtmtvtutar.EditValue))
            If txtmtvyil.SelectedIndex = -1 Then
                Msg.Mesaj("Lütfen Dönem Seçimi Yapınız ...", True) : txtmtvyil.Focus() : Exit Sub
            End If
            If txtmtvtipi.EditValue Is Nothing Then
                Msg.Mesaj("Lütfen Tip Seçiniz ...", True) : txtmtvtipi.Focus() : Exit Sub
            End If
            ' Payment type and a positive amount are required only for a paid row; an unpaid row
            ' may be saved without them.
            If chkmtvodendi.Checked = True Then
                If txtmtvodemetip.SelectedIndex = -1 Then
                    Msg.Mesaj("Lütfen Ödeme Tipini Seçiniz ...", True) : txtmtvodemetip.Focus() : Exit Sub
                End If
                If Tutar <= 0 Then
                    Msg.Mesaj("Lütfen Tutar Girişi Yapınız ... ", True) : txtmtvtutar.Focus() : Exit Sub
                End If
            End If
            Dim cevap As DialogResult
            cevap = Msg.Sor(Msg.AskSave, False)
            ' Only an OK answer falls through to the save; any other answer leaves the handler
            ' before the connection is touched.
            If cevap = DialogResult.OK Then

            Else
                Exit Sub
            End If

            ' SqlConnection.Open throws on a connection that is already open, so any open state is
            ' closed first; every database step in this file begins this way.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Connection = Baglan

            ' An empty or "0" id means the row has not been stored yet, so it is inserted; any
            ' other id updates the row with that MTVID.
            If txtmtvid.Text.Trim = "" Or txtmtvid.Text.Trim = "0" Then
                komut.Parameters.Clear()
                komut.CommandText = "INSERT INTO " & ObredexCommon.Islemler.SirketName & "..TARC_MTV(ARACID,DONEM,TIPI,ACIKLAMA,ODENDI,ODEMETURU,TUTAR)" & vbNewLine &
                                    "VALUES(@ARACID,@DONEM," & vbNewLine &
                                    "@TIPI,@ACIKLAMA,@ODENDI,@ODEMETURU," & vbNewLine &
                                    "@TUTAR)" & vbNewLine &
                                    "select SCOPE_IDENTITY()"
                komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
                komut.Parameters.AddWithValue("@DONEM", txtmtvyil.SelectedItem.ToString.Trim)
                komut.Parameters.AddWithValue("@TIPI", txtmtvtipi.EditValue.ToString.Trim)
                komut.Parameters.AddWithValue("@ACIKLAMA", txtmtvaciklama.Text.Trim)
                ' CStr of a Boolean sends the text "True" or "False".
                komut.Parameters.AddWithValue("@ODENDI", CStr(chkmtvodendi.Checked))
                komut.Parameters.AddWithValue("@ODEMETURU", If(chkmtvodendi.Checked = True, txtmtvodemetip.SelectedItem.ToString.Trim, ""))
                ' An unpaid row stores "0" whatever the editor holds. For a paid row, a decimal
                ' comma is turned into a dot, so an amount that prints as 1250,50 is sent as
                ' 1250.50.
                komut.Parameters.AddWithValue("@TUTAR", If(chkmtvodendi.Checked = True, Replace(Tutar.ToString.Trim, ",", "."), "0"))
                ' SCOPE_IDENTITY comes back as a decimal; it is converted to an Integer and shown
                ' in txtmtvid.
                txtmtvid.Text = CInt(komut.ExecuteScalar).ToString
            Else
                komut.Parameters.Clear()
                komut.CommandText = "update " & ObredexCommon.Islemler.SirketName & "..TARC_MTV set " & vbNewLine &
                                    "DONEM=@DONEM," & vbNewLine &
                                    "TIPI=@TIPI," & vbNewLine &
                                    "ACIKLAMA=@ACIKLAMA," & vbNewLine &
                                    "ODENDI=@ODENDI," & vbNewLine &
                                    "ODEMETURU=@ODEMETURU," & vbNewLine &
                                    "TUTAR=@TUTAR" & vbNewLine &
                                    "WHERE MTVID=@MTVID"
                komut.Parameters.AddWithValue("@DONEM", txtmtvyil.SelectedItem.ToString.Trim)
                komut.Parameters.AddWithValue("@TIPI", txtmtvtipi.EditValue.ToString.Trim)
                komut.Parameters.AddWithValue("@ACIKLAMA", txtmtvaciklama.Text.Trim)
                komut.Parameters.AddWithValue("@ODENDI", CStr(chkmtvodendi.Checked))
                komut.Parameters.AddWithValue("@ODEMETURU", If(chkmtvodendi.Checked = True, txtmtvodemetip.SelectedItem.ToString.Trim, ""))
                komut.Parameters.AddWithValue("@TUTAR", If(chkmtvodendi.Checked = True, Replace(Tutar.ToString.Trim, ",", "."), "0"))
                komut.Parameters.AddWithValue("@MTVID", txtmtvid.Text.Trim)
                komut.ExecuteNonQuery()
            End If
            YeniMtv()

            komut.Parameters.Clear()
            ' The grid is reloaded from the database rather than patched, newest period first and
            ' types in ascending order within a period.
            komut.CommandText = "SELECT * FROM " & ObredexCommon.Islemler.SirketName & "..TARC_MTV WHERE ARACID=@ARACID ORDER BY DONEM DESC,TIPI ASC"
            komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
            Dim tablo_mtv As New DataTable
            Dim dgrid As New SqlDataAdapter(komut)
            dgrid.Fill(tablo_mtv)
            GridControl1.DataSource = tablo_mtv
            If Baglan.State = ConnectionState.Open Then Baglan.Close()

            Msg.Mesaj(Msg.Saved, False)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub BarButtonItem40_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem40.ItemClick
        Try
            ' With no stored row selected there is nothing to delete, so the handler returns
            ' without asking.
            If txtmtvid.Text.Trim = "" Or txtmtvid.Text.Trim = "0" Then Exit Sub

            Dim cevap As DialogResult
            cevap = Msg.Sor(Msg.AskDelete, False)
            If cevap = DialogResult.OK Then

            Else
                Exit Sub
            End If

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Connection = Baglan
            komut.Parameters.Clear()
            komut.CommandText = "delete from " & ObredexCommon.Islemler.SirketName & "..TARC_MTV WHERE MTVID=@MTVID"
            komut.Parameters.AddWithValue("@MTVID", txtmtvid.Text.Trim)
            komut.ExecuteNonQuery()

            ' The delete and the list reload share one open connection, and the connection is
            ' closed before YeniMtv runs.
            komut.Parameters.Clear()
            komut.CommandText = "SELECT * FROM " & ObredexCommon.Islemler.SirketName & "..TARC_MTV WHERE ARACID=@ARACID ORDER BY DONEM DESC,TIPI ASC"
            komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
            Dim tablo_mtv As New DataTable
            Dim dgrid As New SqlDataAdapter(komut)
            dgrid.Fill(tablo_mtv)
            GridControl1.DataSource = tablo_mtv
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            YeniMtv()
            Msg.Mesaj(Msg.Deleted, False)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnYazdir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYazdir.ItemClick
        Try
            ' The print dialog receives the module value and the current vehicle id.
            Dim Frm As New ObredexForms.FrmListDizaynTip(ObredexCommon.Obredex.Enums.Design.Moduller.TaşıtKayıt, txtid.Text.Trim, "", "")
            Frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtdemirbasno_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtdemirbasno.ButtonClick
        Try

        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnmtv_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            XtraTabControl_arac.SelectedTabPage = sayfa_mtv
            ' After switching to the MTV tab, YeniMtv runs before focus goes to the period editor.
            ' Any exception here is ignored.
            YeniMtv()
            txtmtvyil.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the trip editors for a new departure. The return date, time and km editors are
    ''' disabled here, and the TextChanged handler's empty branch does not re-enable them.
    ''' </summary>
    Sub YeniSefer()
        Try

            txtDonusTar.Enabled = False
            txtDonusSaat.Enabled = False
            txtDonusKm.Enabled = False
            ' Blanking txtseferid fires its TextChanged handler when the text actually changes,
            ' and that handler unlocks the departure editors.
            txtseferid.Text = ""
            btnSeferSil.Enabled = False
            ' The plate defaults to the vehicle open on the form; CInt throws if txtid is not
            ' numeric, and Msg.Hata reports it.
            txtSeferPlaka.EditValue = CInt(txtid.Text)
            txtCikisTar.EditValue = Nothing
            txtDonusTar.EditValue = Nothing
            txtToplamKm.Text = ""
            txtToplamSure.Text = ""
            txtCikisKm.Text = ""
            txtDonusKm.Text = ""
            txtGorevYeri.EditValue = Nothing
            txtGorevlendiren.EditValue = Nothing
            txtGorevli.EditValue = Nothing
            txtAciklama.Text = ""
            txtCikisSaat.Text = ""
            txtDonusSaat.Text = ""
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    Private Sub btnSeferYeni_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeferYeni.ItemClick
        Try
            Dim sonuc As DialogResult
            ' Starting a new trip discards whatever is on screen, so the user must confirm first.
            sonuc = Msg.Sor("Ekrandaki Bilgi Kaydedilmemiş" & vbNewLine & "Yinede Yeni Kayıt Açmak İstediğinizden Emin Misiniz ?", True)

            If sonuc = DialogResult.OK Then
                YeniSefer()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Fills the assigner lookup with every personnel row, storing PERID and displaying PERADI. It
    ''' reads with NOLOCK, so it does not wait on locks held by other sessions.
    ''' </summary>
    Sub GorevlendirenGetir()
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlCommand
            Komut.Connection = Baglan
            Komut.CommandText = "Select PERID,PERADI From " & ObredexCommon.Islemler.IKName & "..TIK_PERSONEL WITH(NOLOCK)"
            Dim Adp As New SqlDataAdapter(Komut)
            Dim Dt As New DataTable
            Adp.Fill(Dt)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            txtGorevlendiren.Properties.DataSource = Dt
            txtGorevlendiren.Properties.ValueMember = "PERID"
            txtGorevlendiren.Properties.DisplayMember = "PERADI"
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same personnel list as GorevlendirenGetir, for the assignee lookup. This copy
    ''' also closes the connection when an exception occurs.
    ''' </summary>
    Sub GorevliGetir()
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlCommand
            Komut.Connection = Baglan
            Komut.CommandText = "Select PERID,PERADI From " & ObredexCommon.Islemler.IKName & "..TIK_PERSONEL WITH(NOLOCK)"
            Dim Adp As New SqlDataAdapter(Komut)
            Dim Dt As New DataTable
            Adp.Fill(Dt)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            txtGorevli.Properties.DataSource = Dt
            txtGorevli.Properties.ValueMember = "PERID"
            txtGorevli.Properties.DisplayMember = "PERADI"
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only vehicles whose DURUMU is 'Aktif' or 'Serviste' are offered, sorted by plate. The
    ''' task-place suggestions are refreshed right afterwards.
    ''' </summary>
    Sub PlakaGetir()
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlCommand
            Komut.Connection = Baglan
            Komut.CommandText = "SELECT ARACID,PLAKA FROM " & ObredexCommon.Islemler.SirketName & "..TARC_BILGILERI WITH(NOLOCK) WHERE DURUMU IN ('Aktif','Serviste') ORDER BY PLAKA"
            Dim Adp As New SqlDataAdapter(Komut)
            Dim Dt As New DataTable
            Adp.Fill(Dt)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            txtSeferPlaka.Properties.DataSource = Dt
            txtSeferPlaka.Properties.ValueMember = "ARACID"
            txtSeferPlaka.Properties.DisplayMember = "PLAKA"
            SeferGorevYeriGetir()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Sub SeferGorevYeriGetir()
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim komut As New SqlCommand
            komut.Connection = Baglan
            ' GROUP BY on the single column gives each task place already used in any trip exactly
            ' once.
            komut.CommandText = "select SFRGOREVYERI FROM " & ObredexCommon.Islemler.SirketName & "..TARC_SEFER group by SFRGOREVYERI"
            Dim adp As New SqlDataAdapter(komut)
            Dim dt As New DataTable
            adp.Fill(dt)
            Baglan.Close()
            ' The items are cleared first so that repeated loads do not stack duplicates; any
            ' error in this method is ignored.
            txtGorevYeri.Properties.Items.Clear()

            For i = 0 To dt.Rows.Count - 1 Step 1
                txtGorevYeri.Properties.Items.Add(dt.Rows(i)(0).ToString)
            Next
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Loads the double-clicked trip into the editors as an open trip: departure editors locked,
    ''' return editors open.
    ''' </summary>
    Private Sub GrdCntrlSfrBilgileri_DoubleClick(sender As Object, e As EventArgs) Handles GrdCntrlSfrBilgileri.DoubleClick
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlCommand
            Komut.Connection = Baglan
            ' Most values come from the grid's DataRow, and the database read confirms that the
            ' SFRID still exists. Only the return date is taken from the reader.
            Dim Row As DataRow = GridView8.GetDataRow(GridView8.FocusedRowHandle)

            Komut.CommandText = "select TOP 1 *  from " & ObredexCommon.Islemler.SirketName & "..TARC_SEFER where SFRID=@SFRID"
            Komut.Parameters.AddWithValue("@SFRID", GridView8.GetFocusedRowCellValue("SFRID").ToString.Trim)
            Dim myreader As SqlDataReader
            myreader = Komut.ExecuteReader
            If myreader.Read = True Then
                ' Setting txtseferid also fires its TextChanged handler, which applies the same
                ' locking as the explicit lines below.
                txtseferid.Text = Row("SFRID").ToString.Trim
                txtSeferPlaka.EditValue = CInt(Row("ARACID"))
                ' The date editors receive text formatted as dd.MM.yyyy, not DateTime values.
                txtCikisTar.EditValue = CDate(Row("SFRCIKISTAR")).ToString("dd.MM.yyyy").Trim
                txtCikisSaat.EditValue = Row("SFRCIKISSAAT").ToString.Trim
                txtCikisKm.Text = Row("SFRCIKISKM").ToString.Trim
                Dim donustar As String
                donustar = CDate(myreader("SFRDONUSTAR").ToString.Trim).ToString("dd.MM.yyyy").Trim
                ' A departure-only trip is inserted with '' as its return date, which a SQL Server
                ' date column stores as 1 January 1900. That value is shown here as an empty
                ' return date.
                txtDonusTar.EditValue = If(donustar = "01.01.1900", "", CDate(myreader("SFRDONUSTAR").ToString.Trim).ToString("dd.MM.yyyy"))
                txtDonusSaat.EditValue = Row("SFRDONUSSAAT").ToString.Trim
                txtDonusKm.Text = Row("SFRDONUSKM").ToString.Trim
                txtToplamKm.Text = Row("SFRTPLMKM").ToString.Trim
                txtToplamSure.Text = Row("SFRTPLMSURE").ToString.Trim
                txtGorevYeri.Text = Row("SFRGOREVYERI").ToString.Trim
                txtGorevlendiren.EditValue = CInt(Row("SFRGOREVLENDIREN"))
                txtGorevli.EditValue = CInt(Row("SFRGOREVLI"))
                txtAciklama.Text = Row("SFRACIKLAMA").ToString.Trim
                ' The reader is closed inside each branch before the connection is closed after
                ' the If.
                myreader.Close()
                txtDonusTar.Enabled = True
                txtDonusSaat.Enabled = True
                txtDonusKm.Enabled = True
                txtAciklama.Enabled = False
                txtSeferPlaka.Enabled = False
                txtGorevYeri.Enabled = False
                txtGorevlendiren.Enabled = False
                txtGorevli.Enabled = False
                txtCikisKm.Enabled = False
                txtCikisTar.Enabled = False
                txtCikisSaat.Enabled = False
            Else
                myreader.Close()
                Msg.Mesaj("Kayıt Bulunamadı ...", True)
            End If

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Keeps the editors in step with the trip stage. An empty id means a new departure: departure
    ''' editors are open, and delete and print are off. Any id means an open trip: departure editors
    ''' are locked, return editors are open, and delete and print are on.
    ''' </summary>
    Private Sub txtseferid_TextChanged(sender As Object, e As EventArgs) Handles txtseferid.TextChanged
        Try
            If txtseferid.Text.Trim = "" Then
                txtAciklama.Enabled = True
                txtGorevYeri.Enabled = True
                txtGorevlendiren.Enabled = True
                txtGorevli.Enabled = True
                txtSeferPlaka.Enabled = True
                txtCikisTar.Enabled = True
                txtCikisSaat.Enabled = True
                txtCikisKm.Enabled = True
                btnSeferSil.Enabled = False
                btnSeferYazdir.Enabled = False
            Else
                txtDonusTar.Enabled = True
                txtDonusSaat.Enabled = True
                txtDonusKm.Enabled = True
                btnSeferSil.Enabled = True
                btnSeferYazdir.Enabled = True
                txtAciklama.Enabled = False
                txtSeferPlaka.Enabled = False
                txtGorevYeri.Enabled = False
                txtGorevlendiren.Enabled = False
                txtGorevli.Enabled = False
                txtCikisKm.Enabled = False
                txtCikisTar.Enabled = False
                txtCikisSaat.Enabled = False
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSeferSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeferSil.ItemClick
        Try
            ' Without a stored trip id there is nothing to delete, so the handler returns without
            ' asking.
            If txtseferid.Text.Trim = "" Or txtseferid.Text.Trim = "0" Then Exit Sub

            Dim cevap As DialogResult
            cevap = Msg.Sor(Msg.AskDelete, False)
            If cevap = DialogResult.OK Then

            Else
                Exit Sub
            End If

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Connection = Baglan

            komut.Parameters.Clear()
            komut.CommandText = "Delete from " & ObredexCommon.Islemler.SirketName & "..TARC_SEFER WHERE SFRID=@SFRID"
            komut.Parameters.AddWithValue("@SFRID", txtseferid.Text.Trim)
            komut.ExecuteNonQuery()

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            ' After the delete the form goes back to the new-trip state, and the grid is reloaded
            ' so the removed row disappears.
            YeniSefer()
            SeferListele()
            Msg.Mesaj(Msg.Deleted, False)

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the trip grid with the loaded vehicle's trips, newest departure first.
    ''' </summary>
    Sub SeferListele()
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlCommand
            Komut.Connection = Baglan
            ' SFRID DESC breaks ties between trips that share a departure date, so the
            ' later-inserted trip is listed first.
            Komut.CommandText = "select * from " & ObredexCommon.Islemler.SirketName & "..TARC_SEFER WHERE ARACID=@ARACID ORDER BY SFRCIKISTAR DESC,SFRID DESC"
            Komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
            Dim Adp As New SqlDataAdapter(Komut)
            Dim Dt As New DataTable
            Adp.Fill(Dt)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            GrdCntrlSfrBilgileri.DataSource = Dt
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With no trip open the departure is saved and the new trip stays open for its return. With
    ''' a trip open the return is saved with the totals. The total time takes the date from the
    ''' date editor and only the time of day from the time editor, so a next-day return counts.
    ''' </summary>
    Private Sub btnSeferKaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeferKaydet.ItemClick
        Try
            ' What must be filled in depends on the stage: departure fields for a new trip, and
            ' only return fields for an open one.
            If txtseferid.Text.Trim = "" Then
                If txtSeferPlaka.EditValue Is Nothing Then
                    Msg.Mesaj("Lütfen Araç Plakası Belirtiniz ...", True) : txtSeferPlaka.Focus() : Exit Sub
                End If
                If txtCikisTar.Text.Trim = "" Or txtCikisSaat.Text.Trim = "" Then
                    Msg.Mesaj("Lütfen Seferin Çıkış Tarihini ve Saatini Belirtiniz ...", True) : txtCikisTar.Focus() : Exit Sub
                End If
                If txtCikisKm.Text.Trim = "" Then
                    Msg.Mesaj("Lütfen Çıkış Km Giriniz ...", True) : txtCikisKm.Focus() : Exit Sub
                End If
                If txtGorevYeri.Text.Trim = "" Then
                    Msg.Mesaj("Lütfen Görev Yerini Giriniz ...", True) : txtGorevYeri.Focus() : Exit Sub
                End If
                If txtGorevlendiren.EditValue Is Nothing Then
                    Msg.Mesaj("Lütfen Görevlendireni Belirtiniz ...", True) : txtGorevlendiren.Focus() : Exit Sub
                End If
                If txtGorevli.EditValue Is Nothing Then
                    Msg.Mesaj("Lütfen Görevliyi Belirtiniz ... ", True) : txtGorevli.Focus() : Exit Sub
                End If
            Else
                If txtDonusTar.Text.Trim = "" Or txtDonusSaat.Text.Trim = "" Then
                    Msg.Mesaj("Lütfen Seferin Dönüş Tarihini ve Saatini Belirtiniz ...", True) : txtDonusTar.Focus() : Exit Sub
                End If
                If txtDonusKm.Text.Trim = "" Then
                    Msg.Mesaj("Lütfen Dönüş Km Giriniz ...", True) : txtDonusKm.Focus() : Exit Sub
                End If
            End If
            If Msg.Sor(Msg.AskSave, False) <> DialogResult.OK Then Exit Sub

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Connection = Baglan
            komut.Parameters.Clear()
            If txtseferid.Text.Trim = "" Then
                komut.CommandText = "INSERT INTO " & ObredexCommon.Islemler.SirketName & "..TARC_SEFER(ARACID,SFRCIKISTAR,SFRCIKISSAAT,SFRCIKISKM," & vbNewLine &
                    "SFRGOREVYERI,SFRGOREVLENDIREN,SFRGOREVLI,SFRACIKLAMA,SFRDONUSTAR)" & vbNewLine &
                    "VALUES(@ARACID,@SFRCIKISTAR,@SFRCIKISSAAT,@SFRCIKISKM,@SFRGOREVYERI,@SFRGOREVLENDIREN,@SFRGOREVLI,@SFRACIKLAMA,'')" & vbNewLine &
                    "SELECT SCOPE_IDENTITY()"
                komut.Parameters.AddWithValue("@ARACID", txtSeferPlaka.EditValue.ToString)
                ' Dates are sent as yyyyMMdd text and times as HH:mm text. Only the date part of
                ' the date editor and the time part of the time editor are used.
                komut.Parameters.AddWithValue("@SFRCIKISTAR", CDate(txtCikisTar.EditValue).ToString("yyyyMMdd"))
                komut.Parameters.AddWithValue("@SFRCIKISSAAT", CDate(txtCikisSaat.EditValue).ToString("HH:mm"))
                komut.Parameters.AddWithValue("@SFRCIKISKM", txtCikisKm.Text.Trim)
                komut.Parameters.AddWithValue("@SFRGOREVYERI", txtGorevYeri.Text.Trim)
                komut.Parameters.AddWithValue("@SFRGOREVLENDIREN", txtGorevlendiren.EditValue.ToString)
                komut.Parameters.AddWithValue("@SFRGOREVLI", txtGorevli.EditValue.ToString)
                komut.Parameters.AddWithValue("@SFRACIKLAMA", txtAciklama.Text.Trim)
                ' Storing the new identity in txtseferid fires TextChanged, which switches the
                ' form to the return stage for this trip.
                txtseferid.Text = CInt(komut.ExecuteScalar).ToString
            Else
                ' For example, a departure at 22:30 and a return at 01:15 the next day give 2 h 45
                ' min. That is TotalHours 2.75, Fix gives 2, and Minutes is 45, so the text is "2
                ' Saat 45 Dakika". For 26.75 hours the text is "26 Saat 45 Dakika", because the
                ' hours are not wrapped at 24.
                Dim sure As TimeSpan = (CDate(txtDonusTar.EditValue).Date + CDate(txtDonusSaat.EditValue).TimeOfDay) -
                                       (CDate(txtCikisTar.EditValue).Date + CDate(txtCikisSaat.EditValue).TimeOfDay)
                txtToplamSure.Text = Fix(sure.TotalHours) & " Saat " & sure.Minutes & " Dakika"
                komut.CommandText = "UPDATE " & ObredexCommon.Islemler.SirketName & "..TARC_SEFER SET SFRDONUSTAR=@SFRDONUSTAR,SFRDONUSSAAT=@SFRDONUSSAAT," & vbNewLine &
                    "SFRDONUSKM=@SFRDONUSKM,SFRTPLMKM=@SFRTPLMKM,SFRTPLMSURE=@SFRTPLMSURE WHERE SFRID=@SFRID"
                komut.Parameters.AddWithValue("@SFRDONUSTAR", CDate(txtDonusTar.EditValue).ToString("yyyyMMdd"))
                komut.Parameters.AddWithValue("@SFRDONUSSAAT", CDate(txtDonusSaat.EditValue).ToString("HH:mm"))
                komut.Parameters.AddWithValue("@SFRDONUSKM", txtDonusKm.Text.Trim)
                ' The total km is whatever txtDonusKm_TextChanged last put in txtToplamKm.
                komut.Parameters.AddWithValue("@SFRTPLMKM", txtToplamKm.Text.Trim)
                komut.Parameters.AddWithValue("@SFRTPLMSURE", txtToplamSure.Text)
                komut.Parameters.AddWithValue("@SFRID", txtseferid.Text.Trim)
                komut.ExecuteNonQuery()
            End If
            ' Parameters are cleared on success and in the Catch, so the shared komut carries
            ' nothing into its next use.
            komut.Parameters.Clear()
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            SeferListele()
            Msg.Mesaj(Msg.Saved, False)
        Catch ex As Exception
            komut.Parameters.Clear()
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the total km on every change to the return km. For example, a departure km of
    ''' 12500 and a return km of 12830 give 330. While either text is empty or not a whole number,
    ''' CInt throws, the error is ignored, and the total keeps its previous value.
    ''' </summary>
    Private Sub txtDonusKm_TextChanged(sender As Object, e As EventArgs) Handles txtDonusKm.TextChanged
        Try
            Dim cikiskm, fark, donuskm As Integer
            cikiskm = CInt(txtCikisKm.Text)
            donuskm = CInt(txtDonusKm.Text)
            fark = donuskm - cikiskm
            txtToplamKm.Text = fark
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonEdit3_EditValueChanged(sender As Object, e As EventArgs)


    End Sub
End Class
