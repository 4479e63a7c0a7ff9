' Manages a vehicle form's maintenance slips, insurance records, photo list, record navigation and
' grid exports. Each database step closes the shared Baglan connection if it is open, opens it,
' runs SQL against tables prefixed with Islemler.SirketName, and closes it again. The catch blocks
' close it as well, so a later handler can open it again. The insurance handlers reuse a komut
' command that is not declared inside these methods, so they clear its parameters before and after
' each use. Saves and deletes reload the affected grid for the vehicle whose id is in txtid.
Imports System.Data.SqlClient
Imports ObredexCommon
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports ObredexResources.Resources
Imports DevExpress.XtraLayout
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Drawing
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Partial Public Class frm_arac
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Clears the maintenance header fields and rebinds GridControl6 to an empty table that has
    ''' TARC_BAKHAR's columns, ready for entering lines.
    ''' </summary>
    Sub yenibakim()
        Try
            txtbakimaciklama.Text = ""
            txtbakimcarkod.Text = ""
            txtbakimcarunvan.Text = ""
            txtbakimid.Text = ""
            txtbakimkm.Text = "0"
            txtbakimevrakno.Text = ""
            txtbakimtar.Text = ""
            ' Baglan is shared by the whole form, so closing it first keeps Open from failing when
            ' an earlier step left it open.
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            Baglan.Open()
            Dim komut As New SqlClient.SqlCommand
            komut.Connection = Baglan
            ' The 1=0 filter returns no rows, only the column layout, which gives the grid its
            ' schema without loading data.
            komut.CommandText = "select * from " & Islemler.SirketName & "..TARC_BAKHAR with(nolock) where 1=0"
            Dim adapte As New SqlClient.SqlDataAdapter(komut)
            Dim data As New DataTable
            adapte.Fill(data)
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            GridControl6.DataSource = data
            ' uu goes from 1 to 101 before the Until test passes, so AddNewRow is called 101
            ' times, and focus then moves to the first row handle.
            Dim uu As Integer = 0
            Do
                GridView6.AddNewRow()
                uu = uu + 1
            Loop Until uu > 100
            GridView6.FocusedRowHandle = 0
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A non-empty txtbakimid means a saved slip is on screen, so the user confirms before it is
    ''' cleared. A blank form is reset with no prompt.
    ''' </summary>
    Private Sub btnBakimYeni_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBakimYeni.ItemClick
        Try
            If txtbakimid.Text <> "" Then
                If Msg.Sor(Msg.AskNew, False) <> DialogResult.OK Then Exit Sub
            End If
            yenibakim()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves a typed account code or name to a single CARKART row when Enter is pressed.
    ''' </summary>
    Private Sub txtbakimcarkod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbakimcarkod.KeyDown
        Try
            ' Emptying the code also empties the title, so the two fields never show a title
            ' without a code.
            If txtbakimcarkod.Text = "" Then txtbakimcarunvan.Text = ""
            If e.KeyCode = Keys.Enter And txtbakimcarkod.Text.Trim <> "" Then
                If Baglan.State = ConnectionState.Open Then
                    Baglan.Close()
                End If
                Baglan.Open()
                Dim komut As New SqlClient.SqlCommand
                komut.Connection = Baglan
                ' The code and the title are joined, so the term can match either one. For
                ' example, "AB" finds an account whose code or title contains AB.
                komut.CommandText = "SELECT count(*) as say FROM CARKART WITH(NOLOCK) WHERE CARKOD + '' + CARUNVAN LIKE '%' + @ARA + '%'"
                ' A user's * becomes a SQL % wildcard. With the surrounding percent signs, "AB*12"
                ' becomes the pattern %AB%12%.
                komut.Parameters.AddWithValue("@ARA", Replace(txtbakimcarkod.Text.Trim, "*", "%"))
                Dim saysonuc As Integer = komut.ExecuteScalar
                ' The fields are filled only when exactly one account matches. With zero or
                ' several matches the typed text stays as it is and the connection is closed.
                If saysonuc > 1 Or saysonuc = 0 Then
                    If Baglan.State = ConnectionState.Open Then
                        Baglan.Close()
                    End If
                Else
                    ' The same command and @ARA parameter are reused. Because the count was 1, top
                    ' 1 returns that single match.
                    komut.CommandText = "SELECT top 1 CARKOD,CARUNVAN FROM CARKART WITH(NOLOCK) WHERE CARKOD + '' + CARUNVAN LIKE '%' + @ARA + '%'"
                    Dim dr As SqlDataReader
                    dr = komut.ExecuteReader
                    If dr.Read Then
                        txtbakimcarkod.Text = dr("CARKOD").ToString.Trim
                        txtbakimcarunvan.Text = dr("CARUNVAN").ToString.Trim
                        dr.Close()
                        If Baglan.State = ConnectionState.Open Then
                            Baglan.Close()
                        End If
                    Else
                        dr.Close()
                        If Baglan.State = ConnectionState.Open Then
                            Baglan.Close()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub txtbakimcarkod_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtbakimcarkod.ButtonClick
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the driver list as a modal dialog and passes this form to its constructor. Any
    ''' exception is dropped without a message.
    ''' </summary>
    Private Sub txtcezasurucu_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtcezasurucu.ButtonClick
        Try
            Dim frm As New frm_sofor_list(Me)
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the maintenance slip shown in txtbakimid together with its lines, then resets the
    ''' entry grid and reloads the vehicle's slip list.
    ''' </summary>
    Private Sub btnBakimSil_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBakimSil.ItemClick
        Try
            ' An empty id or "0" means no saved slip is loaded, so there is nothing to delete.
            If txtbakimid.Text.Trim = "" Or txtbakimid.Text.Trim = "0" Then Exit Sub

            If Msg.Sor(Msg.AskDelete, True) = Windows.Forms.DialogResult.OK Then
            Else
                Exit Sub
            End If
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            Baglan.Open()
            Dim komut As New SqlClient.SqlCommand
            komut.Connection = Baglan
            ' One batch deletes the header from TARC_BAKFIS and its lines from TARC_BAKHAR. Both
            ' statements use the same @ID.
            komut.CommandText = "delete from " & Islemler.SirketName & "..TARC_BAKFIS WHERE BAKFISID=@ID DELETE FROM " & Islemler.SirketName & "..TARC_BAKHAR WHERE BAKHARFISID=@ID"
            komut.Parameters.AddWithValue("@ID", txtbakimid.Text.Trim)
            komut.ExecuteNonQuery()
            ' The form is refreshed in its own Try, so a failure while reloading is ignored, and
            ' the delete still ends with the deleted message.
            Try
                txtbakimid.Text = ""
                txtbakimkm.Text = "0"
                txtbakimtar.Text = ""
                txtbakimevrakno.Text = ""
                txtbakimcarunvan.Text = ""
                txtbakimcarkod.Text = ""
                txtbakimaciklama.Text = ""
                ' The command still carries @ID from the delete. A parameter the query does not
                ' reference is harmless here.
                komut.CommandText = "select * from " & Islemler.SirketName & "..TARC_BAKHAR WHERE 1=0"
                Dim adapte As New SqlClient.SqlDataAdapter(komut)
                Dim data As New DataTable
                adapte.Fill(data)
                GridControl6.DataSource = data
                ' This matches yenibakim: AddNewRow runs 101 times on the empty table before focus
                ' goes to row handle 0.
                Dim uu As Integer = 0
                Do
                    GridView6.AddNewRow()
                    uu = uu + 1
                Loop Until uu > 100
                GridView6.FocusedRowHandle = 0
                ' Each slip row gets TOPLAM, the sum of its TARC_BAKHAR line amounts. A slip with
                ' no lines gets a NULL total.
                komut.CommandText = "select DISTINCT BAKFISID,BAKFISTAR,BAKFISCARKOD,BAKFISCARUNVAN,BAKFISKM,BAKFISACIKLAMA,
(SELECT SUM(BAKHARTUTAR) FROM " & Islemler.SirketName & "..TARC_BAKHAR AA WHERE AA.BAKHARFISID=FF.BAKFISID) AS TOPLAM from " & Islemler.SirketName & "..TARC_BAKFIS FF WITH(NOLOCK) WHERE FF.BAKFISARACID=@ARACID"
                komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
                Dim adapte1 As New SqlClient.SqlDataAdapter(komut)
                Dim data1 As New DataTable
                adapte1.Fill(data1)
                GridControl7.DataSource = data1
            Catch ex As Exception

            End Try
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            Msg.Mesaj(Msg.Deleted, False)
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves four navigation buttons. It finds a neighbouring ARACID in TARC_BILGILERI
    ''' and loads it through eski_arac.
    ''' </summary>
    Private Sub BarLargeButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick, BarLargeButtonItem2.ItemClick, BarLargeButtonItem3.ItemClick, BarLargeButtonItem4.ItemClick
        Try
            ' Nothing happens unless a vehicle is loaded, because every query compares against the
            ' current id.
            If txtid.Text.Trim <> "" Then
                ' A txtbekle value of "1" marks unsaved changes, so leaving the record needs
                ' confirmation.
                If txtbekle.Text.Trim = "1" Then
                    If Msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş." & vbNewLine & "Yinede Devam Etmek İstediğinizden Emin misiniz ...", True) = Windows.Forms.DialogResult.OK Then
                    Else
                        Exit Sub
                    End If
                End If
                If Baglan.State = ConnectionState.Open Then
                    Baglan.Close()
                End If
                Baglan.Open()
                Dim komut As New SqlClient.SqlCommand
                komut.Connection = Baglan
                komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
                ' With ids 3, 5 and 9 and current id 5: item 3 finds 9 (the next id), item 4 finds
                ' 9 (the highest above), item 2 finds 3 (the previous id), and item 1 finds 3 (the
                ' lowest below).
                If e.Item.Name = "BarLargeButtonItem3" Then
                    komut.CommandText = "select TOP 1 ARACID from " & Islemler.SirketName & "..TARC_BILGILERI WHERE ARACID>@ARACID ORDER BY ARACID ASC"
                ElseIf e.Item.Name = "BarLargeButtonItem4" Then
                    komut.CommandText = "select TOP 1 ARACID from " & Islemler.SirketName & "..TARC_BILGILERI WHERE ARACID>@ARACID ORDER BY ARACID desc"
                ElseIf e.Item.Name = "BarLargeButtonItem2" Then
                    komut.CommandText = "select TOP 1 ARACID from " & Islemler.SirketName & "..TARC_BILGILERI WHERE ARACID<@ARACID ORDER BY ARACID desc"
                ElseIf e.Item.Name = "BarLargeButtonItem1" Then
                    komut.CommandText = "select TOP 1 ARACID from " & Islemler.SirketName & "..TARC_BILGILERI WHERE ARACID<@ARACID ORDER BY ARACID asc"
                End If
                Dim dr As SqlDataReader
                dr = komut.ExecuteReader
                Dim aracid As Integer = 0
                If dr.Read Then
                    ' The reader is closed and the connection released before eski_arac runs, so
                    ' that load starts with Baglan free.
                    aracid = dr("ARACID")
                    dr.Close()
                    If Baglan.State = ConnectionState.Open Then
                        Baglan.Close()
                    End If
                    eski_arac(aracid)
                Else
                    dr.Close()
                    If Baglan.State = ConnectionState.Open Then
                        Baglan.Close()
                    End If
                    ' This is reached when no id exists in the chosen direction, for example when
                    ' previous is pressed on the lowest id.
                    Msg.Mesaj("Kayıt Bulunamadı ...", True)
                End If
            End If
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnFotoEkle_Click(sender As Object, e As EventArgs) Handles btnFotoEkle.Click
        Try
            Dim OpenDlg As OpenFileDialog = New OpenFileDialog()
            ' Several files can be picked, and each one is appended to the txtresim image list in
            ' the order returned.
            OpenDlg.Multiselect = True
            If OpenDlg.ShowDialog() = DialogResult.OK Then
                For Each sFileName As String In OpenDlg.FileNames
                    ' Image.FromFile keeps each file open while the image lives. A file that fails
                    ' to load ends the loop with an error message, and the images added before it
                    ' stay.
                    txtresim.Images.Add(System.Drawing.Image.FromFile(sFileName))
                Next
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnFotoSil_Click(sender As Object, e As EventArgs) Handles btnFotoSil.Click
        Try
            ' Removes the image at the current index. When the list becomes empty, the ResimYok
            ' resource is added, so the control still shows a picture.
            txtresim.Images.RemoveAt(txtresim.CurrentImageIndex)
            If txtresim.Images.Count = 0 Then txtresim.Images.Add(My.Resources.Resources.ResimYok)
        Catch ex As Exception
            txtresim.Images.Add(My.Resources.Resources.ResimYok)
        End Try
    End Sub


    Private Sub txtresim_ImageChanged(sender As Object, e As ImageChangedEventArgs) Handles txtresim.ImageChanged
        Try
            ' The delete button is enabled only while the image list has at least one entry.
            If txtresim.Images.Count = 0 Then
                btnFotoSil.Enabled = False
            Else
                btnFotoSil.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each GroupControl's custom button opens FrmExport for one grid view and passes the group
    ''' caption as the title. The handlers for groups 12 to 14 drop errors without a message.
    ''' </summary>
    Private Sub GroupControl10_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl10.CustomButtonClick
        Try
            Dim frm As New ObredexForms.FrmExport(GridView2, GroupControl10.Text)
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GroupControl11_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl11.CustomButtonClick
        Try
            Dim frm As New ObredexForms.FrmExport(GridView1, GroupControl11.Text)
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GroupControl12_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl12.CustomButtonClick
        Try
            Dim frm As New ObredexForms.FrmExport(GridView3, GroupControl12.Text)
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GroupControl13_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl13.CustomButtonClick
        Try
            Dim frm As New ObredexForms.FrmExport(GridView5, GroupControl13.Text)
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GroupControl14_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl14.CustomButtonClick
        Try
            Dim frm As New ObredexForms.FrmExport(GridView7, GroupControl14.Text)
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Validates the insurance entry, then inserts or updates a TARC_SIGORTA row for the current
    ''' vehicle, reloads GridControl2 and resets the entry fields.
    ''' </summary>
    Private Sub btnSigortaKaydet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSigortaKaydet.ItemClick
        Try
            If txtsigortabaslangic.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Başlangıç Tarihi Giriniz ...", True)
                txtsigortabaslangic.Focus()
                Exit Sub
            End If
            If txtsigortabitis.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Bitiş Tarihi Giriniz ...", True)
                txtsigortabitis.Focus()
                Exit Sub
            End If
            ' CDate parses the editor text with the current culture. A start date later than the
            ' end date is rejected, but equal dates are allowed.
            If CDate(txtsigortabaslangic.Text.Trim).Date > CDate(txtsigortabitis.Text.Trim).Date Then
                Msg.Mesaj("Bitiş Tarihi Başlangıç Tarihinden Küçük Olamaz ...", True)
                txtsigortabitis.Focus()
                Exit Sub
            End If
            Dim tutar As Decimal = Nothing
            ' An empty EditValue counts as 0. Zero or a negative amount is rejected before any
            ' database work.
            tutar = If(txtsigortatutar.EditValue.ToString = "", 0, txtsigortatutar.EditValue)
            If Not tutar > 0 Then
                Msg.Mesaj("Lütfen Tutar Girişi Yapınız ...", True)
                txtsigortatutar.Focus()
                Exit Sub
            End If


            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            Baglan.Open()
            komut.Connection = Baglan
            ' komut is reused across handlers, so old parameters are cleared first. Otherwise
            ' AddWithValue would fail on a duplicate name.
            komut.Parameters.Clear()
            komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
            ' The item text "Sigorta" is stored as type 1, and any other item is stored as type 2.
            komut.Parameters.AddWithValue("@TIP", CStr(If(txtsigortatip.SelectedItem.ToString.Trim = "Sigorta", 1, 2)))
            ' Both dates are sent as eight-digit year-month-day strings, so the stored value does
            ' not depend on the UI culture.
            komut.Parameters.AddWithValue("@BASTAR", CDate(txtsigortabaslangic.Text.Trim).ToString("yyyyMMdd"))
            komut.Parameters.AddWithValue("@BITTAR", CDate(txtsigortabitis.Text.Trim).ToString("yyyyMMdd"))
            komut.Parameters.AddWithValue("@POLICENO", txtsigortapoliceno.Text.Trim)
            komut.Parameters.AddWithValue("@FIRMA", txtsigortafirma.Text.Trim)
            komut.Parameters.AddWithValue("@ACIKLAMA", txtsigortaaciklama.Text.Trim)
            ' The amount stays a Decimal and then any comma becomes a dot. So 1234,5 under a
            ' comma-decimal culture is sent as "1234.5".
            komut.Parameters.AddWithValue("@TUTAR", Replace(tutar.ToString.Trim, ",", "."))
            ' An empty id or "0" means a new record is inserted. Any other id updates that row,
            ' and only if it belongs to the same ARACID.
            If txtsigortaid.Text.Trim = "" Or txtsigortaid.Text.Trim = "0" Then
                komut.CommandText = "INSERT INTO " & Islemler.SirketName & "..TARC_SIGORTA(ARACID,TIP,BASTAR,BITTAR," & vbNewLine &
                    "POLICENO,FIRMA,ACIKLAMA,TUTAR) VALUES(@ARACID,@TIP," & vbNewLine &
                    "@BASTAR,@BITTAR," & vbNewLine &
                    "@POLICENO,@FIRMA,@ACIKLAMA," & vbNewLine &
                    "@TUTAR)"
                komut.ExecuteNonQuery()
            Else
                komut.CommandText = "UPDATE " & Islemler.SirketName & "..TARC_SIGORTA SET " & vbNewLine &
                    "TIP=@TIP,BASTAR=@BASTAR,BITTAR=@BITTAR," & vbNewLine &
                    "POLICENO=@POLICENO,FIRMA=@FIRMA,ACIKLAMA=@ACIKLAMA,TUTAR=@TUTAR" & vbNewLine &
                    "WHERE ARACID=@ARACID AND ID=@ID"
                ' @ID is needed only by the UPDATE, so it is added in this branch only.
                komut.Parameters.AddWithValue("@ID", txtsigortaid.Text.Trim)
                komut.ExecuteNonQuery()
            End If
            ' The reload uses the @ARACID already on the command. Rows are ordered by end date.
            komut.CommandText = "select * from " & Islemler.SirketName & "..TARC_SIGORTA WHERE ARACID=@ARACID order by BITTAR"
            Dim adapte As New SqlClient.SqlDataAdapter(komut)
            Dim data As New DataTable
            adapte.Fill(data)
            ' The parameters are cleared after the fill, so the next user of komut starts with
            ' none.
            komut.Parameters.Clear()
            GridControl2.DataSource = data
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            ' Resetting after the save clears txtsigortaid, so the next save inserts a new row
            ' instead of overwriting this one.
            YeniSigorta()
            Msg.Mesaj(Msg.Saved, False)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSigortaYeni_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSigortaYeni.ItemClick

        Try
            ' A saved record is on screen when txtsigortaid is set, so the user must confirm
            ' before it is cleared. Errors are dropped without a message.
            If txtsigortaid.Text <> "" Then
                If Msg.Sor(Msg.AskNew, False) <> DialogResult.OK Then Exit Sub
            End If
            YeniSigorta()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Restores the insurance entry fields to their blank state. The type is reset to the first
    ''' item, the amount to a Decimal zero, and focus moves to the type selector.
    ''' </summary>
    Public Sub YeniSigorta()
        Try
            txtsigortaaciklama.Text = ""
            txtsigortabaslangic.Text = ""
            txtsigortabitis.Text = ""
            txtsigortafirma.Text = ""
            txtsigortaid.Text = ""
            txtsigortapoliceno.Text = ""
            txtsigortatip.SelectedIndex = 0
            txtsigortatutar.EditValue = 0D
            txtsigortatip.Focus()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the MTV entry fields. The payment type selection is cleared, the year is set to the
    ''' current year, the paid box is unticked, and focus moves to the payment type.
    ''' </summary>
    Public Sub YeniMtv()
        Try
            txtmtvid.Text = ""
            txtmtvodemetip.SelectedIndex = -1
            txtmtvtipi.EditValue = -1
            txtmtvtutar.EditValue = 0D
            txtmtvyil.SelectedItem = Now.Year
            txtmtvaciklama.Text = ""
            chkmtvodendi.Checked = False
            txtmtvodemetip.Focus()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected insurance row after confirmation, reloads the vehicle's insurance grid
    ''' and clears the entry fields.
    ''' </summary>
    Private Sub btnSigortaSil_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSigortaSil.ItemClick
        Try
            If txtsigortaid.Text.Trim = "" Or txtsigortaid.Text.Trim = "0" Then Exit Sub
            If Msg.Sor(Msg.AskDelete, False) = Windows.Forms.DialogResult.OK Then
                If Baglan.State = ConnectionState.Open Then
                    Baglan.Close()
                End If
                Baglan.Open()
                komut.Connection = Baglan
                komut.Parameters.Clear()
                komut.Parameters.AddWithValue("@ID", txtsigortaid.Text.Trim)
                ' The DELETE uses only @ID. @ARACID is added now because the reload query on the
                ' same command needs it.
                komut.Parameters.AddWithValue("@ARACID", txtid.Text.Trim)
                komut.CommandText = "delete from " & Islemler.SirketName & "..TARC_SIGORTA where ID=@ID"
                komut.ExecuteNonQuery()
                komut.CommandText = "select * from " & Islemler.SirketName & "..TARC_SIGORTA
WHERE ARACID=@ARACID order by BITTAR"
                Dim adapte As New SqlClient.SqlDataAdapter(komut)
                Dim data As New DataTable
                adapte.Fill(data)
                komut.Parameters.Clear()
                GridControl2.DataSource = data
                If Baglan.State = ConnectionState.Open Then
                    Baglan.Close()
                End If
                ' These are the same field resets as in YeniSigorta, done inline and without
                ' moving focus.
                txtsigortaaciklama.Text = ""
                txtsigortabaslangic.Text = ""
                txtsigortabitis.Text = ""
                txtsigortafirma.Text = ""
                txtsigortaid.Text = ""
                txtsigortapoliceno.Text = ""
                txtsigortatip.SelectedIndex = 0
                txtsigortatutar.EditValue = 0D
                Msg.Mesaj(Msg.Deleted, False)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the MTV entry fields through YeniMtv.
    ''' </summary>
    Private Sub BarButtonItem39_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem39.ItemClick
        Try
            YeniMtv()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

End Class
