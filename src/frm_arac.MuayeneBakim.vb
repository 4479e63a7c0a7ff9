' Lets the vehicle form record two kinds of records: vehicle inspections, kept in TARC_TUV, and
' maintenance slips, kept as a TARC_BAKFIS header with TARC_BAKHAR expense lines. Double-clicking
' a grid row loads that record into the editors. The save buttons validate the input, ask for
' confirmation, insert or update against the database named by Islemler.SirketName, and then
' reload the grids. The hidden id boxes txttuvid and txtbakimid decide whether a save inserts or
' updates, and txtid supplies the current vehicle id to every query. Each operation opens the
' shared connection Baglan and closes it again, both on success and on error.
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Windows
Imports ObredexCommon
Imports ObredexCommon.Obredex.Data

Partial Public Class frm_arac
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm


    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        Try
            ' Opens the driver card form as a modal dialog after calling its yeni_sofor method;
            ' any exception is swallowed, so a failure here shows no message.
            Dim sofor As New frm_sofor_karti : sofor.yeni_sofor() : sofor.ShowDialog()
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' txtid is the single switch for the buttons that need a saved vehicle; text made only of
    ''' whitespace counts as empty because of the Trim.
    ''' </summary>
    Private Sub txtid_TextChanged(sender As Object, e As EventArgs) Handles txtid.TextChanged
        Try
            If txtid.Text.Trim <> "" Then
                BarButtonItem20.Enabled = True : btnSil.Enabled = True : btnYazdir.Enabled = True
            Else
                BarButtonItem20.Enabled = False : btnSil.Enabled = False : btnYazdir.Enabled = False

            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem20_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem20.ItemClick
        Try
            ' The button is enabled only while txtid is not blank, but CInt still throws on
            ' non-numeric text, and Msg.Hata then reports it.
            Dim ilk As New frm_arac_kayitbil(CInt(txtid.Text.Trim)) : ilk.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnMuayeneKaydet_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMuayeneKaydet.ItemClick

        Try
            ' A blank display text and a null EditValue each count as a missing date.
            If txttuvtar.Text.Trim = "" Or txttuvtar.EditValue Is Nothing Then
                Msg.Mesaj("Lütfen Muayene Tarihi Giriniz ...", True) : txttuvtar.Focus() : Exit Sub
            End If


            If txttuvbitistar.Text.Trim = "" Or txttuvbitistar.EditValue Is Nothing Then
                Msg.Mesaj("Lütfen Muayene Bitiş Tarihini Giriniz ...", True) : txttuvbitistar.Focus() : Exit Sub
            End If

            ' The dates are compared as yyyyMMdd strings, whose ordering matches date ordering and
            ' ignores the time of day; an end date equal to the start passes, and an end date one
            ' day earlier compares lower and is rejected.
            If CDate(txttuvbitistar.EditValue).ToString("yyyyMMdd") < CDate(txttuvtar.EditValue).ToString("yyyyMMdd") Then
                Msg.Mesaj("Belirtilen Muayene Bitiş Tarihi Başlangıç Tarihinden Küçük Olmamaz...", True) : txttuvbitistar.Focus() : Exit Sub
            End If


            ' In VB, CDec of a null EditValue gives 0, so an empty amount is rejected here as
            ' well.
            If CDec(txttuvtutar.EditValue) <= 0 Then
                Msg.Mesaj("Lütfen Tutar Bilgisi Giriniz ...", True) : txttuvtutar.Focus() : Exit Sub
            End If

            Dim cvp As System.Windows.Forms.DialogResult = Msg.Sor(Msg.AskSave, False)
            If cvp <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' Baglan is closed first if an earlier operation left it open, so Open does not fail
            ' on an already open connection.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim komut As New SqlClient.SqlCommand
            komut.Connection = Baglan
            Dim MuayeneID As Integer = 0
            ' A blank txttuvid means the editors hold a new inspection, so the INSERT branch runs.
            If txttuvid.Text.Trim = "" Then
                MuayeneID = 0
            Else
                MuayeneID = CInt(txttuvid.Text.Trim)
            End If
            If MuayeneID = 0 Then
                ' The batch ends with SELECT SCOPE_IDENTITY(), so ExecuteScalar returns the TUVID
                ' just generated; it is written back to txttuvid, so saving again updates this row
                ' instead of inserting a second one.
                komut.CommandText = "INSERT INTO " & Islemler.SirketName & "..TARC_TUV(TUVARACID,TUVTAR,TUVBITTAR,TUVTUTAR,TUVKUSUR,TUVSONUC)" & vbNewLine & _
                    "VALUES(@TUVARACID,@TUVTAR,@TUVBITTAR,@TUVTUTAR," & vbNewLine & _
                    "@TUVKUSUR,@TUVSONUC)" & vbNewLine & _
                    "select scope_identity()"
                komut.Parameters.AddWithValue("@TUVARACID", txtid.Text.Trim)
                ' Dates are sent as yyyyMMdd strings, a format SQL Server reads the same way
                ' whatever its language setting.
                komut.Parameters.AddWithValue("@TUVTAR", CDate(txttuvtar.Text).ToString("yyyyMMdd"))
                komut.Parameters.AddWithValue("@TUVBITTAR", CDate(txttuvbitistar.Text).ToString("yyyyMMdd"))
                ' The decimal is formatted with the current culture, so a comma such as 1250,50 is
                ' replaced to give 1250.50 before it is sent as a string parameter.
                komut.Parameters.AddWithValue("@TUVTUTAR", Replace(CDec(txttuvtutar.Text.Trim).ToString().Trim(), ",", "."))
                komut.Parameters.AddWithValue("@TUVKUSUR", txttuvkusur.Text.Trim)
                komut.Parameters.AddWithValue("@TUVSONUC", txttuvsonuc.Text.Trim)
                MuayeneID = CInt(komut.ExecuteScalar())
            Else
                komut.CommandText = "UPDATE " & Islemler.SirketName & "..TARC_TUV" & vbNewLine & _
                     "SET TUVARACID=@TUVARACID," & vbNewLine & _
                     "TUVTAR=@TUVTAR,TUVBITTAR=@TUVBITTAR," & vbNewLine & _
                       "TUVTUTAR=@TUVTUTAR,TUVKUSUR=@TUVKUSUR,TUVSONUC=@TUVSONUC" & vbNewLine & _
                       "WHERE TUVID=@TUVID"
                komut.Parameters.AddWithValue("@TUVARACID", txtid.Text.Trim)
                komut.Parameters.AddWithValue("@TUVTAR", CDate(txttuvtar.EditValue).ToString("yyyyMMdd"))
                komut.Parameters.AddWithValue("@TUVBITTAR", CDate(txttuvbitistar.EditValue).ToString("yyyyMMdd"))
                komut.Parameters.AddWithValue("@TUVTUTAR", Replace(CDec(txttuvtutar.EditValue).ToString().Trim(), ",", "."))
                komut.Parameters.AddWithValue("@TUVKUSUR", txttuvkusur.Text.Trim)
                komut.Parameters.AddWithValue("@TUVSONUC", txttuvsonuc.Text.Trim)
                komut.Parameters.AddWithValue("@TUVID", MuayeneID)
                komut.ExecuteNonQuery()
            End If
            txttuvid.Text = MuayeneID.ToString.Trim
            ' The refresh has its own empty Catch, so a failed reload does not turn a successful
            ' save into an error message.
            Try
                komut.Parameters.Clear()
                ' Lists only the current vehicle's inspections, newest TUVTAR first.
                komut.CommandText = "SELECT * FROM " & Islemler.SirketName & "..TARC_TUV WHERE TUVARACID=@TUVARACID ORDER BY TUVTAR DESC"
                komut.Parameters.AddWithValue("@TUVARACID", txtid.Text.Trim)
                Dim da5 As New SqlDataAdapter(komut)
                Dim dt5 As New DataTable : da5.Fill(dt5) : GridControl5.DataSource = dt5
            Catch ex As Exception
            End Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Mesaj(Msg.Saved, False)
        Catch ex As Exception
            ' Closing the connection here as well means the next operation can open it again after
            ' any failure.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex) : Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Resets the inspection editors to a blank new record; clearing txttuvid makes the next save
    ''' an INSERT, and 0D keeps a Decimal in the amount editor.
    ''' </summary>
    Sub yenimuayene()
        Try
            txttuvid.Text = "" : txttuvbitistar.Text = "" : txttuvkusur.Text = "" : txttuvsonuc.Text = ""
            txttuvtar.Text = "" : txttuvtutar.EditValue = 0D
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnMuayeneYeni_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMuayeneYeni.ItemClick
        Try
            ' Confirmation is asked only when a stored inspection is loaded; an unsaved entry is
            ' cleared without asking.
            If txttuvid.Text <> "" Then
                If Msg.Sor(Msg.AskNew, False) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            End If
            yenimuayene()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the loaded inspection by TUVID, clears the editors and reloads the vehicle's
    ''' inspection list.
    ''' </summary>
    Private Sub btnMuayeneSil_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMuayeneSil.ItemClick
        Try
            If txttuvid.Text.Trim = "" Then
                Msg.Mesaj("Silinecek Kayıt Bulunamadı ...", True) : Exit Sub
            End If
            Dim cvp As System.Windows.Forms.DialogResult = Msg.Sor(Msg.AskDelete, True)
            If cvp <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Parameters.Clear()
            komut.CommandText = "delete from " & Islemler.SirketName & "..TARC_TUV WHERE TUVID=@TUVID"
            komut.Parameters.AddWithValue("@TUVID", txttuvid.Text.Trim) : komut.ExecuteNonQuery()

            ' Clearing txttuvid after the delete keeps a later save from trying to update a row
            ' that is gone.
            txttuvbitistar.Text = "" : txttuvid.Text = "" : txttuvkusur.Text = "" : txttuvsonuc.Text = ""
            txttuvtar.Text = "" : txttuvtutar.EditValue = 0D

            Try
                komut.Parameters.Clear()
                komut.CommandText = "select * from " & Islemler.SirketName & "..TARC_TUV WHERE TUVARACID=@TUVARACID ORDER BY TUVTAR DESC"
                komut.Parameters.AddWithValue("@TUVARACID", txtid.Text.Trim)
                Dim da5 As New SqlDataAdapter(komut)
                Dim dt5 As New DataTable : da5.Fill(dt5) : GridControl5.DataSource = dt5
            Catch ex As Exception
            End Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Mesaj(Msg.Deleted, False)
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex) : Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Numbers the row indicators of six grids from 1, so row handle 0 shows "1"; negative handles,
    ''' which DevExpress uses for rows that are not data rows, keep their default text.
    ''' </summary>
    Public Sub İndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator, GridView2.CustomDrawRowIndicator, GridView3.CustomDrawRowIndicator, GridView4.CustomDrawRowIndicator, GridView5.CustomDrawRowIndicator, GridView7.CustomDrawRowIndicator
        Try
            If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
                e.Info.DisplayText = (e.RowHandle + 1).ToString()
                e.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the focused inspection into the editors with the dates as dd.MM.yyyy text; filling
    ''' txttuvid marks the editors as holding that stored row, so the next save updates it.
    ''' </summary>
    Private Sub GridControl5_DoubleClick(sender As Object, e As EventArgs) Handles GridControl5.DoubleClick
        Try

            If GridView5.FocusedRowHandle >= 0 Then
                txttuvbitistar.Text = CDate(GridView5.GetFocusedRowCellValue("TUVBITTAR")).ToString("dd.MM.yyyy")
                txttuvtar.Text = CDate(GridView5.GetFocusedRowCellValue("TUVTAR")).ToString("dd.MM.yyyy")

                ' A DBNull cell converts to an empty string here.
                txttuvkusur.Text = GridView5.GetFocusedRowCellValue("TUVKUSUR").ToString.Trim

                txttuvsonuc.Text = GridView5.GetFocusedRowCellValue("TUVSONUC").ToString.Trim


                txttuvtutar.EditValue = CDec(GridView5.GetFocusedRowCellValue("TUVTUTAR"))
                txttuvid.Text = GridView5.GetFocusedRowCellValue("TUVID").ToString.Trim

            End If

        Catch ex As Exception
            Msg.Hata(ex) : Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Saves a maintenance slip, writing the header and its expense lines in one transaction; for
    ''' an existing slip, every old line is deleted and the grid's current lines are inserted again.
    ''' </summary>
    Private Sub btnBakimKaydet_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBakimKaydet.ItemClick

        Try
            If txtbakimtar.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Bakım Tarihi Giriniz ...", True) : txtbakimtar.Focus() : Exit Sub
            End If
            Dim detayadet As Integer = 0
            ' A row counts as a detail line when it has an expense type, a description or a
            ' positive amount; a row with blank text and amount 0 is skipped.
            For i As Integer = 0 To GridView6.DataRowCount - 1
                Dim arcbakimmasraf As String = GridView6.GetRowCellValue(i, "BAKHARMASRAF").ToString.Trim
                Dim arcbakimmasrafaciklama As String = GridView6.GetRowCellValue(i, "BAKHARACIKLAMA").ToString.Trim
                ' A blank amount becomes 0; text that is not numeric throws and reaches the outer
                ' Catch.
                Dim arcbakimmasraftutar As Decimal = If(GridView6.GetRowCellValue(i, "BAKHARTUTAR").ToString.Trim = "", 0, CDec(GridView6.GetRowCellValue(i, "BAKHARTUTAR").ToString.Trim))
                If arcbakimmasraf <> "" Or arcbakimmasrafaciklama <> "" Or arcbakimmasraftutar > 0 Then
                    detayadet += 1
                End If
            Next
            If detayadet = 0 Then
                Msg.Mesaj("Lütfen Bakım Detaylarını Giriniz ...", True) : GridView6.Focus() : Exit Sub
            End If
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim komut As New SqlClient.SqlCommand
            Dim dr As SqlDataReader
            komut.Connection = Baglan
            ' The supplier code is optional, but a code that is entered must exist in CARKART,
            ' otherwise the save stops before any write.
            If txtbakimcarkod.Text.Trim = "" Then
            Else
                komut.CommandText = "select TOP 1 CARKOD from " & Islemler.SirketName & "..CARKART WITH(NOLOCK)" & vbNewLine & _
                    "WHERE CARKOD=@CARKOD"
                komut.Parameters.AddWithValue("@CARKOD", txtbakimcarkod.Text.Trim)
                dr = komut.ExecuteReader
                If dr.Read Then
                    dr.Close()
                Else
                    dr.Close()
                    Msg.Mesaj("Seçmiş Olduğunuz Firma Tabloda Kayıtlı Değil ...", True)
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Exit Sub
                End If
            End If

            ' Confirmation comes after the lookup, so the connection is already open and has to be
            ' closed when the user cancels.
            Dim cvp As System.Windows.Forms.DialogResult = Msg.Sor(Msg.AskSave, False)
            If cvp <> System.Windows.Forms.DialogResult.OK Then
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Exit Sub
            End If

            Dim BakimFisID As Integer = 0
            ' Both a blank id and "0" are treated as a new slip.
            If txtbakimid.Text.Trim = "" Or txtbakimid.Text.Trim = "0" Then
                BakimFisID = 0
            Else
                BakimFisID = CInt(txtbakimid.Text.Trim)
            End If

            ' Every write from here on runs in one transaction, so the header and its lines are
            ' committed or rolled back together.
            Dim tr As SqlTransaction = Baglan.BeginTransaction()
            komut.Transaction = tr
            Try


                ' Old lines are deleted first and the loop below inserts the grid's lines again,
                ' so a line removed from the grid also disappears from the database.
                If BakimFisID > 0 Then
                    komut.Parameters.Clear()
                    komut.CommandText = "DELETE FROM " & Islemler.SirketName & "..TARC_BAKHAR WHERE BAKHARFISID=@BAKHARFISID"
                    komut.Parameters.AddWithValue("@BAKHARFISID", BakimFisID)
                    komut.ExecuteNonQuery()
                    komut.Parameters.Clear()
                    komut.CommandText = "update " & Islemler.SirketName & "..TARC_BAKFIS SET " & vbNewLine & _
                        "BAKFISARACID=@BAKFISARACID, BAKFISTAR=@BAKFISTAR," & vbNewLine & _
                        "BAKFISCARKOD=@BAKFISCARKOD, BAKFISCARUNVAN=@BAKFISCARUNVAN," & vbNewLine & _
                        "BAKFISKM=@BAKFISKM, BAKFISACIKLAMA=@BAKFISACIKLAMA,BAKFISEVRAKNO=@BAKFISEVRAKNO" & vbNewLine & _
                        "WHERE BAKFISID=@BAKFISID"
                    komut.Parameters.AddWithValue("@BAKFISARACID", txtid.Text.Trim)
                    komut.Parameters.AddWithValue("@BAKFISTAR", CDate(txtbakimtar.Text.Trim).ToString("yyyyMMdd"))
                    komut.Parameters.AddWithValue("@BAKFISCARKOD", txtbakimcarkod.Text.Trim)
                    komut.Parameters.AddWithValue("@BAKFISCARUNVAN", txtbakimcarunvan.Text.Trim)
                    ' Kilometres get the same comma-to-point conversion; a blank km box makes CDec
                    ' throw, and the transaction is rolled back.
                    komut.Parameters.AddWithValue("@BAKFISKM", Replace(CDec(txtbakimkm.Text.Trim).ToString().Trim(), ",", "."))
                    komut.Parameters.AddWithValue("@BAKFISACIKLAMA", txtbakimaciklama.Text.Trim)
                    komut.Parameters.AddWithValue("@BAKFISEVRAKNO", txtbakimevrakno.Text.Trim)
                    komut.Parameters.AddWithValue("@BAKFISID", BakimFisID) : komut.ExecuteNonQuery()


                Else
                    komut.Parameters.Clear()
                    komut.CommandText = "INSERT INTO " & Islemler.SirketName & "..TARC_BAKFIS(BAKFISARACID, BAKFISTAR, BAKFISCARKOD, " & vbNewLine & _
                        "BAKFISCARUNVAN, BAKFISKM, BAKFISACIKLAMA,BAKFISEVRAKNO) VALUES(@BAKFISARACID,@BAKFISTAR,@BAKFISCARKOD," & vbNewLine & _
                        "@BAKFISCARUNVAN,@BAKFISKM,@BAKFISACIKLAMA,@BAKFISEVRAKNO)" & vbNewLine & _
                        "SELECT SCOPE_IDENTITY()"
                    komut.Parameters.AddWithValue("@BAKFISARACID", txtid.Text.Trim)
                    komut.Parameters.AddWithValue("@BAKFISTAR", CDate(txtbakimtar.Text.Trim).ToString("yyyyMMdd"))
                    komut.Parameters.AddWithValue("@BAKFISCARKOD", txtbakimcarkod.Text.Trim)
                    komut.Parameters.AddWithValue("@BAKFISCARUNVAN", txtbakimcarunvan.Text.Trim)
                    komut.Parameters.AddWithValue("@BAKFISKM", Replace(CDec(txtbakimkm.Text.Trim).ToString().Trim(), ",", "."))
                    komut.Parameters.AddWithValue("@BAKFISACIKLAMA", txtbakimaciklama.Text.Trim)
                    komut.Parameters.AddWithValue("@BAKFISEVRAKNO", txtbakimevrakno.Text.Trim)
                    ' SCOPE_IDENTITY returns the new BAKFISID, which becomes BAKHARFISID on every
                    ' line inserted below.
                    BakimFisID = komut.ExecuteScalar()

                End If

                ' Uses the same filter as the validation loop, so the rows that were counted are
                ' exactly the rows inserted.
                For i As Integer = 0 To GridView6.DataRowCount - 1
                    Dim arcbakimmasraf As String = GridView6.GetRowCellValue(i, "BAKHARMASRAF").ToString.Trim
                    Dim arcbakimmasrafaciklama As String = GridView6.GetRowCellValue(i, "BAKHARACIKLAMA").ToString.Trim
                    Dim arcbakimmasraftutar As Decimal = If(GridView6.GetRowCellValue(i, "BAKHARTUTAR").ToString.Trim = "", 0, CDec(GridView6.GetRowCellValue(i, "BAKHARTUTAR").ToString.Trim))
                    If arcbakimmasraf <> "" Or arcbakimmasrafaciklama <> "" Or arcbakimmasraftutar > 0 Then


                        komut.Parameters.Clear()
                        komut.CommandText = "INSERT INTO " & Islemler.SirketName & "..TARC_BAKHAR(BAKHARFISID, BAKHARMASRAF, BAKHARACIKLAMA, BAKHARTUTAR)" & vbNewLine & _
                            "VALUES(@BAKHARFISID,@BAKHARMASRAF,@BAKHARACIKLAMA,@BAKHARTUTAR)"
                        komut.Parameters.AddWithValue("@BAKHARFISID", BakimFisID)
                        komut.Parameters.AddWithValue("@BAKHARMASRAF", arcbakimmasraf)
                        komut.Parameters.AddWithValue("@BAKHARACIKLAMA", arcbakimmasrafaciklama)
                        komut.Parameters.AddWithValue("@BAKHARTUTAR", Replace(arcbakimmasraftutar.ToString().Trim(), ",", "."))

                        komut.ExecuteNonQuery()


                    End If

                Next
                ' Everything after this line works on committed data; the Rollback below sits in
                ' its own Try, so a rollback that cannot run does not hide the first error.
                tr.Commit()
                Try

                    komut.Parameters.Clear()
                    ' Rebuilds the expense-type drop-down from the distinct BAKHARMASRAF values
                    ' across all slips, so a newly typed type becomes selectable.
                    komut.CommandText = "select BAKHARMASRAF from " & Islemler.SirketName & "..TARC_BAKHAR GROUP BY BAKHARMASRAF ORDER BY BAKHARMASRAF" : Dim da As New SqlDataAdapter(komut) : Dim dt As New DataTable : da.Fill(dt) : secbakimmastip.Items.Clear()
                    For i As Integer = 0 To dt.Rows.Count - 1 : secbakimmastip.Items.Add(dt.Rows(i).Item(0).ToString.Trim) : Next
                Catch ex As Exception
                End Try

                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                ' The saved id is shown only until the editors are reset below for the next slip.
                txtbakimid.Text = BakimFisID.ToString.Trim

                Msg.Mesaj(Msg.Saved, False)

                ' sonrasında yeni evrak hazırlanır
                txtbakimaciklama.Text = ""
                txtbakimcarkod.Text = ""
                txtbakimcarunvan.Text = ""
                txtbakimid.Text = ""
                txtbakimkm.Text = "0"
                txtbakimevrakno.Text = ""
                txtbakimtar.Text = ""


                komut.Parameters.Clear()
                ' WHERE 1=0 returns no rows but keeps TARC_BAKHAR's columns, giving GridControl6
                ' an empty table of the right shape.
                komut.CommandText = "SELECT * FROM " & Islemler.SirketName & "..TARC_BAKHAR WHERE 1=0"
                DataFill.View(komut, GridControl6)
                ' 0 To 100 is inclusive, so 101 blank rows are added as entry slots.
                For i As Integer = 0 To 100
                    GridView6.AddNewRow()
                Next
                GridView6.FocusedRowHandle = 0

                Try
                    ' Reloads the vehicle's slip list, computing each slip's TOPLAM as a
                    ' correlated SUM over its lines; a slip with no lines gets a NULL total.
                    komut.CommandText = "select DISTINCT BAKFISID,BAKFISTAR,BAKFISCARKOD,BAKFISCARUNVAN,BAKFISKM,BAKFISACIKLAMA," & vbNewLine & _
                        "(SELECT SUM(BAKHARTUTAR) FROM " & Islemler.SirketName & "..TARC_BAKHAR AA WHERE AA.BAKHARFISID=FF.BAKFISID) AS TOPLAM from " & Islemler.SirketName & "..TARC_BAKFIS FF WITH(NOLOCK)" & _
                        " WHERE FF.BAKFISARACID=@BAKFISARACID"
                    komut.Parameters.Clear()
                    komut.Parameters.AddWithValue("@BAKFISARACID", txtid.Text.Trim)

                    DataFill.View(komut, GridControl7)
                Catch ex As Exception
                End Try

            Catch ex As Exception
                Try
                    tr.Rollback()
                Catch innerEx As Exception
                End Try
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Hata(ex) : Exit Sub
            End Try
        Catch ex As Exception
            ' Catches errors raised before the transaction begins, such as a failed supplier
            ' lookup.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex) : Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' An error while loading a slip is shown and the editor is cleared for a new slip, so a
    ''' half-loaded slip is not saved over with the previous slip's lines.
    ''' </summary>
    Private Sub GridControl7_DoubleClick(sender As Object, e As EventArgs) Handles GridControl7.DoubleClick
        Try
            ' Reads the slip id from the focused row of the slip list.
            Dim BakimFisID As Integer = CInt(GridView7.GetFocusedRowCellValue("BAKFISID").ToString)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim komut As New SqlClient.SqlCommand
            Dim dr As SqlDataReader

            komut.Connection = Baglan
            ' The header is read first, and the reader is closed before the lines query runs on
            ' the same connection, which by default allows only one open reader.
            komut.CommandText = "select top 1 * from " & Islemler.SirketName & "..TARC_BAKFIS WITH(NOLOCK) WHERE BAKFISID=@BAKFISID"
            komut.Parameters.AddWithValue("@BAKFISID", BakimFisID)
            dr = komut.ExecuteReader
            If dr.Read Then

                txtbakimaciklama.Text = dr.Item("BAKFISACIKLAMA").ToString.Trim
                txtbakimcarkod.Text = dr.Item("BAKFISCARKOD").ToString.Trim

                txtbakimcarunvan.Text = dr.Item("BAKFISCARUNVAN").ToString.Trim
                txtbakimid.Text = dr.Item("BAKFISID").ToString.Trim
                txtbakimkm.Text = dr.Item("BAKFISKM").ToString.Trim
                txtbakimevrakno.Text = dr.Item("BAKFISEVRAKNO").ToString.Trim
                ' The stored date is shown as dd.MM.yyyy, the text that the save later parses back
                ' with CDate.
                txtbakimtar.Text = CDate(dr.Item("BAKFISTAR").ToString.Trim).ToString("dd.MM.yyyy")
                dr.Close()

                komut.Parameters.Clear()
                ' Lines come back in BAKHARID order, which is the order they were inserted; the
                ' connection is closed before binding because the filled DataTable no longer needs
                ' it.
                komut.CommandText = "select * from " & Islemler.SirketName & "..TARC_BAKHAR with(nolock) where BAKHARFISID=@BAKHARFISID order by BAKHARID asc"
                komut.Parameters.AddWithValue("@BAKHARFISID", BakimFisID)
                Dim da As New SqlDataAdapter(komut)
                Dim dt0 As New DataTable : da.Fill(dt0)
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                GridControl6.DataSource = dt0

                ' As after a save, 101 blank rows follow the loaded lines as entry slots.
                For i As Integer = 0 To 100
                    GridView6.AddNewRow()
                Next
                GridView6.FocusedRowHandle = 0
            Else
                ' When the slip no longer exists, the editors keep their current contents and only
                ' a message is shown.
                dr.Close()


                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Mesaj("Kayıt Bulunamadı ...", True)

                Exit Sub
            End If


        Catch ex As Exception
            Msg.Hata(ex)
            yenibakim()
        End Try
    End Sub
End Class
