' A vehicle trip form: the constructor loads lookup lists of vehicles, staff and earlier
' destinations, and a save handler checks every input, computes the total time, and replaces any
' stored trip with the same plate text and departure before inserting the new one. After saving,
' the trip grid is reloaded. The kilometre total is recomputed whenever either odometer reading is
' typed. The constructor, the save handler and the list routine all share one SqlConnection; each
' of the first two closes it if it is open, reopens it, and closes it when done.
Imports ObredexCommon
Imports ObredexCommon.Islemler
Imports System.Data.SqlClient
Imports ObredexResources.Resources
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraSplashScreen
Public Class FrmSefer
    ''' <summary>
    ''' One connection for the whole form; the list routine hands it over as it stands, without
    ''' opening it first.
    ''' </summary>
    Dim Baglan As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    ''' <summary>
    ''' Every prompt, notice and error dialog on this form goes through this helper.
    ''' </summary>
    Dim Msg As ObredexCommon.Obredex.Editors.Messages = New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
    Public Sub New()
        InitializeComponent()
        ' If a query fails, the connection is closed and the error is shown.
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Cmd As New SqlClient.SqlCommand
            Cmd.Connection = Baglan

            ' Only vehicles whose DURUMU is Aktif or Serviste are offered, sorted by plate; the
            ' company database name from SirketName is joined into the SQL text.
            Cmd.CommandText = "SELECT ARACID,PLAKA FROM  " & SirketName & "..TARC_BILGILERI WITH(NOLOCK) WHERE DURUMU IN ('Aktif','Serviste') ORDER BY PLAKA"
            Dim adp As New SqlDataAdapter(Cmd)
            Dim plakalar As New DataTable
            adp.Fill(plakalar)
            ' Both staff lookups list the HR database's staff; the destination lookup lists the
            ' destinations of earlier trips, from this form (GOREVYER) and from the vehicle card's
            ' trip tab (SFRGOREVYERI), each once.
            Dim personel As New DataTable
            ' The same command and adapter are reused; changing CommandText before each Fill runs
            ' the new query into the next table.
            Cmd.CommandText = "Select PERID,PERADI From " & IKName & "..TIK_PERSONEL WITH(NOLOCK)"
            adp.Fill(personel)
            Dim yerler As New DataTable
            ' A UNION takes its column name from the first SELECT, so both sources come back under
            ' GOREVYER, which is the member bound below.
            Cmd.CommandText = "select GOREVYER FROM " & SirketName & "..TARC_SEFER WHERE GOREVYER<>''" & vbCrLf &
                "UNION select SFRGOREVYERI FROM " & SirketName & "..TARC_SEFER WHERE SFRGOREVYERI<>''"
            adp.Fill(yerler)
            ' The lookups bind to the filled in-memory tables, so the connection is no longer
            ' needed.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            ' Both staff lookups share the one personel table.
            For Each secim As DevExpress.XtraEditors.LookUpEdit In {txtGorevlendiren, txtGorevli}
                secim.Properties.DataSource = personel
                secim.Properties.ValueMember = "PERID"
                secim.Properties.DisplayMember = "PERADI"
            Next
            txtGorevYeri.Properties.DataSource = yerler
            txtGorevYeri.Properties.ValueMember = "GOREVYER"
            txtGorevYeri.Properties.DisplayMember = "GOREVYER"
            txtplaka.Properties.DataSource = plakalar
            ' The value member is ARACID, but saving and the delete match both use the displayed
            ' plate text.
            txtplaka.Properties.ValueMember = "ARACID"
            txtplaka.Properties.DisplayMember = "PLAKA"
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every input to empty and disables the delete button; any error while clearing is
    ''' swallowed.
    ''' </summary>
    Sub YeniSefer()
        Try
            btnSil.Enabled = False
            txtplaka.EditValue = Nothing
            Me.txtCikisTar.EditValue = Nothing
            Me.txtDonusTar.EditValue = Nothing
            Me.txtToplamKm.Text = ""
            Me.txtToplamSure.Text = ""
            Me.txtCikisKm.Text = ""
            Me.txtDonusKm.Text = ""
            Me.txtGorevYeri.EditValue = Nothing
            Me.txtGorevlendiren.EditValue = Nothing
            Me.txtGorevli.EditValue = Nothing
            Me.txtAciklama.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnYeni_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeni.ItemClick
        Try
            ' The question is asked every time, whether or not anything was changed; only OK
            ' clears the form.
            If Msg.Sor("Ekrandaki Bilgi Kaydedilmemiş" & vbCrLf & "Yinede Yeni Kayıt Açmak İstediğinizden Emin Misiniz ?", True) = DialogResult.OK Then
                YeniSefer()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btn_kapat_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_kapat.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' "Kaydet Yeni" and "Kaydet & Yeni" save as "Kaydet" does, then clear the form for a new trip.
    ''' </summary>
    Private Sub btnKaydet_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick, BarButtonItem2.ItemClick, btnKaydetYeni.ItemClick
        Try
            ' Checks run in this order, and the first failure shows its message, focuses that
            ' field where one is named, and leaves before the connection is opened.
            If txtplaka.EditValue Is Nothing Then
                Msg.Mesaj("Lütfen Araç Plakası Belirtiniz ...", True)
                txtplaka.Focus()
                Exit Sub
            End If
            If txtCikisTar.Text = "" Then
                Msg.Mesaj("Lütfen Seferin Çıkış Tarihini Belirtiniz ...", True)
                txtCikisTar.Focus()
                Exit Sub
            End If
            If txtDonusTar.Text = "" Then
                Msg.Mesaj("Lütfen Seferin Dönüş Tarihini Belirtiniz ...", True)
                txtDonusTar.Focus()
                Exit Sub
            End If
            ' Both dates are formatted as fixed-width yyyyMMdd strings, so string order matches
            ' date order; only the day is compared, so times on the same day are not checked here.
            If CDate(txtCikisTar.EditValue).ToString("yyyyMMdd") > CDate(txtDonusTar.EditValue).ToString("yyyyMMdd") Then
                Msg.Mesaj("Sefer Çıkış Tarihi Sefer Dönüş Tarihinden Küçük Olamaz ...", True)
                txtDonusTar.Focus()
                Exit Sub
            End If
            If txtCikisKm.Text = "" Then
                Msg.Mesaj("Lütfen Çıkış Km Giriniz ...", True)
                txtCikisKm.Focus()
                Exit Sub
            End If
            If txtDonusKm.Text = "" Then
                Msg.Mesaj("Lütfen Dönüş Km Giriniz ...", True)
                txtDonusKm.Focus()
                Exit Sub
            End If
            ' Val reads the leading number, e.g. 1500 out against 1200 back is rejected, while
            ' 1200 out and 1500 back passes.
            If Val(txtCikisKm.Text) > Val(txtDonusKm.Text) Then
                Msg.Mesaj("Sefer Cıkış Km Sefer Dönüş Km'den Küçük Olamaz ...", True)
                txtDonusKm.Focus()
                Exit Sub
            End If
            If txtGorevYeri.Text = "" Then
                Msg.Mesaj("Lütfen Görev Yerini Giriniz ...", True)
                txtGorevYeri.Focus()
                Exit Sub
            End If
            If txtGorevlendiren.Text = "" Then
                Msg.Mesaj("Lütfen Görevlendireni Belirtiniz ...", True)
                txtGorevlendiren.Focus()
                Exit Sub
            End If
            If txtGorevli.Text = "" Then
                Msg.Mesaj("Lütfen Görevliyi Belirtiniz ... ", True)
                txtGorevli.Focus()
                Exit Sub
            End If
            If txtAciklama.Text = "" Then
                Msg.Mesaj("Lütfen Açıklama Giriniz ...", True)
                Exit Sub
            End If
            ' The total time runs from the departure to the return date and time, e.g. 08:00 to 17:30
            ' on the same day is "9 Saat 30 Dakika".
            Dim sure As TimeSpan = CDate(txtDonusTar.EditValue) - CDate(txtCikisTar.EditValue)
            ' Fix truncates the total hours and Minutes is only the minute part, e.g. one day, 2
            ' hours and 15 minutes gives TotalHours 26.25 and "26 Saat 15 Dakika".
            txtToplamSure.Text = Fix(sure.TotalHours) & " Saat " & sure.Minutes & " Dakika"
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Cmd As New SqlClient.SqlCommand
            Cmd.Connection = Baglan
            ' If the plate lookup shows no text, nothing is saved and no message appears; Finally
            ' still closes the connection.
            If Not txtplaka.Text = "" Then
                ' A trip already stored under this plate text with the same departure is deleted
                ' first, so saving the same trip again replaces it; the plate's other trips stay.
                Cmd.CommandText = "DELETE FROM " & Islemler.SirketName & "..TARC_SEFER WHERE ARACPLAKA=@ARACPLAKA AND CIKISTAR=@CIKISTAR"
                Cmd.Parameters.AddWithValue("@ARACPLAKA", txtplaka.Text.Trim)
                ' Departure is stored to the minute in this same string format, so re-saving the
                ' same trip matches the earlier row exactly.
                Cmd.Parameters.AddWithValue("@CIKISTAR", CDate(Me.txtCikisTar.EditValue).ToString("yyyyMMdd HH:mm"))
                Cmd.ExecuteNonQuery()
                ' The same command object keeps @ARACPLAKA and @CIKISTAR from the delete, so only
                ' the remaining parameters are added below.
                Cmd.CommandText = "INSERT INTO " & Islemler.SirketName & "..TARC_SEFER(" & vbCrLf & vbCrLf &
                    "      ARACPLAKA,CIKISTAR,DONUSTAR,TOPLAMSURE,CIKISKM,DONUSKM,TOPLAMKM,GOREVYER,GOREVLENDIREN,GOREVLI,ACIKLAMA)" & vbCrLf &
                "VALUES(@ARACPLAKA,@CIKISTAR," & vbCrLf & "@DONUSTAR,@TOPLAMSURE," & vbCrLf &
                "@CIKISKM,@DONUSKM,@TOPLAMKM,@GOREVYER," & vbCrLf &
                "@GOREVLENDIREN,@GOREVLI,@ACIKLAMA)"
                Cmd.Parameters.AddWithValue("@DONUSTAR", CDate(Me.txtDonusTar.EditValue).ToString("yyyyMMdd HH:mm"))
                Cmd.Parameters.AddWithValue("@TOPLAMSURE", Me.txtToplamSure.Text.Trim)
                Cmd.Parameters.AddWithValue("@CIKISKM", Me.txtCikisKm.Text.Trim)
                Cmd.Parameters.AddWithValue("@DONUSKM", Me.txtDonusKm.Text.Trim)
                ' Total km is whatever the TextChanged handler last wrote into the box.
                Cmd.Parameters.AddWithValue("@TOPLAMKM", Me.txtToplamKm.Text.Trim)
                Cmd.Parameters.AddWithValue("@GOREVYER", Me.txtGorevYeri.Text.Trim)
                ' Staff columns store the displayed names, not PERID values.
                Cmd.Parameters.AddWithValue("@GOREVLENDIREN", Me.txtGorevlendiren.Text.Trim)
                Cmd.Parameters.AddWithValue("@GOREVLI", Me.txtGorevli.Text.Trim)
                Cmd.Parameters.AddWithValue("@ACIKLAMA", Me.txtAciklama.Text.Trim)
                Cmd.ExecuteNonQuery()
                ' The grid is reloaded before any clearing, so the saved trip shows in the list.
                SeferListele()
                ' Only the plain Kaydet button keeps the entries on screen; the other two buttons
                ' share this handler and have a different item name.
                If e.Item.Name <> btnKaydet.Name Then YeniSefer()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        Finally
            ' Runs on every path, including the early exits from the checks above.
            Baglan.Close()
        End Try
    End Sub

    Private Sub FrmSefer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Lookups were bound in the constructor; the trip grid is filled here once the form loads.
        SeferListele()
    End Sub

    ''' <summary>
    ''' Fills the trip list with the trips saved on this form (those with a plate), newest
    ''' departure first.
    ''' </summary>
    Sub SeferListele()
        Try
            ' NOLOCK lets the list read without waiting on locks held by other sessions.
            Dim Cmd As New SqlClient.SqlCommand("SELECT * FROM " & SirketName & "..TARC_SEFER WITH(NOLOCK) WHERE ARACPLAKA<>'' ORDER BY CIKISTAR DESC", Baglan)
            ObredexCommon.Obredex.Data.DataFill.View(Cmd, GrdCntrlSeferBilgileri)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Total km is the return reading minus the departure reading, as either is typed. Blank or
    ''' non-numeric text makes CInt throw, and the previous total stays.
    ''' </summary>
    Private Sub txtDonusKm_TextChanged(sender As Object, e As EventArgs) Handles txtCikisKm.TextChanged, txtDonusKm.TextChanged
        Try
            ' The value updates as each digit is typed, e.g. 1200 and 1500 give 300, and it can be
            ' negative until the return reading is complete.
            txtToplamKm.Text = CInt(txtDonusKm.Text) - CInt(txtCikisKm.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GroupControl1_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl1.CustomButtonClick
        Try
            ' Opens FrmExport modally with the trip grid's view and the group's caption.
            Dim frm As New ObredexForms.FrmExport(GrdViewSeferBilgileri, GroupControl1.Text)
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

End Class
