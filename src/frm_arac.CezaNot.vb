' Handles the insurance, vehicle tax, traffic fine, note and vehicle-delete parts of the vehicle
' form. Most database handlers reuse the shared connection Baglan and command komut in the same
' way: close the connection if it is open, reopen it, clear komut's parameters, run the query,
' then close again. Fine records move from GridView3 into the editors on double-click, and back to
' TARC_CEZA on save, after which the fine grid is refilled and the editors are reset. Dates are
' shown as dd.MM.yyyy, with 01.01.1900 shown blank, and are stored as yyyyMMdd text. Table names
' are prefixed with Islemler.SirketName, which selects the database.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text
Imports ObredexCommon
Partial Public Class frm_arac
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Loads the double-clicked insurance policy into the editors. If no row matches, a message is
    ''' shown. Any exception is shown; the editors set before it keep what was read.
    ''' </summary>
    Private Sub GridControl2_DoubleClick(sender As Object, e As EventArgs) Handles GridControl2.DoubleClick
        Try
            ' The ID cell's text is converted to Integer implicitly, so a non-numeric ID throws
            ' and is shown by the Catch.
            Dim sigortaid As Integer = GridView2.GetFocusedRowCellValue("ID").ToString.Trim

            ' Closing before opening lets the handler start from a known state whatever the last
            ' handler left open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Connection = Baglan
            ' Here the ID goes into the SQL text as a quoted literal, and komut's parameter list
            ' is not cleared.
            komut.CommandText = "SELECT * FROM " & Islemler.SirketName & "..TARC_SIGORTA WHERE ID='" & sigortaid & "'"
            Dim sigortaoku As SqlDataReader = komut.ExecuteReader
            If sigortaoku.Read Then
                ' A stored 01.01.1900 is shown as blank. An empty BASTAR makes CDate throw, and
                ' the Catch then shows the error.
                txtsigortabaslangic.Text = If(CDate(sigortaoku.Item("BASTAR").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(sigortaoku.Item("BASTAR").ToString.Trim).ToString("dd.MM.yyyy"))
                ' BITTAR is set after BASTAR on purpose. Setting the start date fires
                ' txtsigortabaslangic_EditValueChanged, which computes an end date, and this line
                ' then replaces it with the stored one.
                txtsigortabitis.Text = If(CDate(sigortaoku.Item("BITTAR").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(sigortaoku.Item("BITTAR").ToString.Trim).ToString("dd.MM.yyyy"))
                txtsigortafirma.Text = sigortaoku.Item("FIRMA").ToString.Trim
                ' TIP 1 is "Sigorta", anything else "Kasko", as the save stores it.
                txtsigortatip.SelectedItem = If(sigortaoku.Item("TIP").ToString.Trim = "1", "Sigorta", "Kasko")
                txtsigortaid.Text = sigortaoku.Item("ID").ToString.Trim
                txtsigortapoliceno.Text = sigortaoku.Item("POLICENO").ToString.Trim
                txtsigortaaciklama.Text = sigortaoku.Item("ACIKLAMA").ToString.Trim
                ' An empty or non-numeric TUTAR makes CDec throw after the other editors are
                ' already filled.
                txtsigortatutar.EditValue = CDec(sigortaoku.Item("TUTAR").ToString.Trim)
                ' The reader is closed before the connection because the connection can't be
                ' reused while a reader is open on it.
                sigortaoku.Close()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Else
                sigortaoku.Close()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Mesaj("Kayıt Bulunamadı ...", True)
            End If
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the double-clicked vehicle tax row into the editors. Exceptions are shown.
    ''' </summary>
    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Connection = Baglan
            ' Clearing first stops parameters left by another handler from being sent with, or
            ' clashing with, @MTVID.
            komut.Parameters.Clear()
            komut.Parameters.AddWithValue("@MTVID", GridView1.GetFocusedRowCellValue("MTVID").ToString.Trim)
            komut.CommandText = "select * from " & Islemler.SirketName & "..TARC_MTV where MTVID=@MTVID"
            Dim MTVoku As SqlDataReader = komut.ExecuteReader
            ' The parameters are no longer needed once ExecuteReader has sent the query.
            komut.Parameters.Clear()
            If MTVoku.Read Then
                txtmtvid.Text = MTVoku.Item("MTVID").ToString
                ' An empty payment type clears the selection instead of selecting an item that
                ' doesn't exist.
                If MTVoku.Item("ODEMETURU").ToString.Trim = "" Then
                    txtmtvodemetip.SelectedIndex = -1
                Else
                    txtmtvodemetip.SelectedItem = MTVoku.Item("ODEMETURU").ToString
                End If
                ' TIPI, TUTAR and DONEM go through CInt and CDec, so an empty or non-numeric
                ' column throws. Editors before that point keep the values already read.
                txtmtvtipi.EditValue = CInt(MTVoku.Item("TIPI").ToString)
                txtmtvtutar.EditValue = CDec(MTVoku.Item("TUTAR").ToString)
                txtmtvyil.SelectedItem = CInt(MTVoku.Item("DONEM").ToString)
                txtmtvaciklama.Text = MTVoku.Item("ACIKLAMA").ToString
                ' ODENDI text is converted to Boolean. Any value other than "True"/"False" throws
                ' and is shown by the Catch.
                chkmtvodendi.Checked = MTVoku.Item("ODENDI").ToString
                MTVoku.Close()
            Else
                MTVoku.Close()
                Msg.Mesaj("Kayıt Bulunamadı ...", True)
            End If
            ' This runs on both the found and not-found paths, so the connection is closed either
            ' way.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new vehicle entry. When txtbekle holds "1", the user must confirm with OK before
    ''' yeni_arac runs. Exceptions are swallowed silently.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            If txtbekle.Text.Trim = "1" Then
                If Msg.Sor(Msg.AskCloseSave, True) = DialogResult.OK Then

                Else
                    Exit Sub
                End If
            End If
            yeni_arac()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the fine-article editor's display text into the description box and both tooltips.
    ''' Setting EditValue elsewhere also fires this handler.
    ''' </summary>
    Private Sub txtcezamaddeleri_EditValueChanged(sender As Object, e As EventArgs) Handles txtcezamaddeleri.EditValueChanged
        Try
            txtcezamaddeaciklama.Text = txtcezamaddeleri.Text.Trim
            txtcezamaddeleri.ToolTip = txtcezamaddeleri.Text.Trim
            txtcezamaddeaciklama.ToolTip = txtcezamaddeleri.Text.Trim
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Empties the fine editors so the next save inserts a new row, because txtcezaid is cleared.
    ''' Amounts use the comma-decimal text "0,00", and -1 leaves no fine article selected. Keep this
    ''' list the same as the reset in btnCezaKaydet.
    ''' </summary>
    Private Sub btnCezaYeni_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCezaYeni.ItemClick
        Try
            txtcezamaddeleri.EditValue = -1
            txtcezano.Text = ""
            txtcezaodemeno.Text = ""
            txtcezaodemetar.Text = ""
            txtcezaodemeturu.SelectedIndex = -1
            txtcezaodenentutar.Text = "0,00"
            txtcezasurucu.Text = ""
            txtcezatar.Text = ""
            txtcezatebligtar.Text = ""
            txtcezatutar.Text = "0,00"
            txtcezaaciklama.Text = ""
            txtcezaid.Text = ""
            txtcezamaddeaciklama.Text = ""
            chkcezaodendi.Checked = False
        Catch ex As Exception
            Msg.Mesaj(ex.Message, True)
        End Try
    End Sub

    Private Sub btnCezaSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCezaSil.ItemClick
        Try

            ' An empty or "0" ID means no saved fine is loaded, so there is nothing to delete.
            If txtcezaid.Text.Trim = "" Or txtcezaid.Text.Trim = "0" Then

                Exit Sub
            End If

            If Msg.Sor(Msg.AskDelete, True) = DialogResult.OK Then

            Else
                Exit Sub
            End If

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Connection = Baglan
            komut.Parameters.Clear()
            ' The delete runs by CEZA_ID alone. eski_arac is then called with the current vehicle
            ' ID to reload the vehicle.
            komut.Parameters.AddWithValue("@CEZA_ID", txtcezaid.Text.Trim)
            komut.CommandText = "delete from " & Islemler.SirketName & "..TARC_CEZA WHERE CEZA_ID=@CEZA_ID"
            komut.ExecuteNonQuery()
            komut.Parameters.Clear()
            Msg.Mesaj(Msg.Deleted)
            eski_arac(txtid.Text.Trim)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnCezaKaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCezaKaydet.ItemClick
        Try
            ' The fine date and record number are required. Focus moves to the first missing one,
            ' and nothing is saved.
            If txtcezatar.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Ceza Tarihi Belirtiniz ...", True)
                txtcezatar.Focus()
                Exit Sub
            End If

            If txtcezano.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Tutanak No Belirtiniz ...", True)
                txtcezano.Focus()
                Exit Sub
            End If

            ' An empty amount counts as zero. Non-numeric text makes CDec throw, and the Catch
            ' shows ex.Message.
            Dim tutar As Decimal = If(txtcezatutar.Text.Trim = "", 0D, CDec(txtcezatutar.Text.Trim))
            Dim odentutar As Decimal = If(txtcezaodenentutar.Text.Trim = "", 0D, CDec(txtcezaodenentutar.Text.Trim))
            If tutar > 0 Then

            End If

            If Msg.Sor(Msg.AskSave) = DialogResult.OK Then

            Else
                Exit Sub
            End If

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Connection = Baglan
            komut.Parameters.Clear()
            komut.Parameters.AddWithValue("@ARAC_ID", txtid.Text.Trim)
            ' Dates are stored as yyyyMMdd text, and an empty editor stores an empty string.
            komut.Parameters.AddWithValue("@CEZA_TAR", If(txtcezatar.Text.Trim = "", "", CDate(txtcezatar.Text.Trim).ToString("yyyyMMdd")))
            komut.Parameters.AddWithValue("@CEZA_NO", txtcezano.Text.Trim)
            komut.Parameters.AddWithValue("@CEZA_TEBLIGTAR", If(txtcezatebligtar.Text.Trim = "", "", CDate(txtcezatebligtar.Text.Trim).ToString("yyyyMMdd")))
            ' The amount stays a Decimal and has its comma swapped for a dot, so the stored
            ' text uses a dot separator. For example, 1.250,50 becomes "1250,50" under a comma
            ' culture, then "1250.50".
            komut.Parameters.AddWithValue("@CEZA_TUTAR", Replace(tutar.ToString, ",", "."))
            komut.Parameters.AddWithValue("@CEZA_SURUCU", txtcezasurucu.Text.Trim)
            komut.Parameters.AddWithValue("@CEZA_ACIKLAMA", txtcezaaciklama.Text.Trim)
            ' The article's EditValue is stored as text. After a reset it is -1, so "-1" is saved
            ' when no article was picked.
            komut.Parameters.AddWithValue("@CEZA_MADDESI", txtcezamaddeleri.EditValue.ToString.Trim)
            ' CStr of a Boolean gives "True" or "False". GridControl3_DoubleClick converts that
            ' text back into the checkbox.
            komut.Parameters.AddWithValue("@CEZA_ODENDI", CStr(chkcezaodendi.Checked))
            komut.Parameters.AddWithValue("@CEZA_ODEMETAR", If(txtcezaodemetar.Text.Trim = "", "", CDate(txtcezaodemetar.Text.Trim).ToString("yyyyMMdd")))
            komut.Parameters.AddWithValue("@CEZA_ODEMENO", txtcezaodemeno.Text.Trim)
            ' With no payment type selected, an empty string is stored instead of reading
            ' SelectedItem.
            komut.Parameters.AddWithValue("@CEZA_ODEMETURU", If(txtcezaodemeturu.SelectedIndex = -1, "", txtcezaodemeturu.SelectedItem.ToString.Trim))
            komut.Parameters.AddWithValue("@CEZA_ODEMETUTAR", Replace(odentutar.ToString, ",", "."))
            ' @CEZA_ID is always added, and only the UPDATE text refers to it.
            komut.Parameters.AddWithValue("@CEZA_ID", txtcezaid.Text.Trim)
            ' An empty or "0" fine ID inserts a new row. Any other value updates the row with that
            ' CEZA_ID.
            If txtcezaid.Text.Trim = "" Or txtcezaid.Text.Trim = "0" Then
                komut.CommandText = "INSERT INTO " & Islemler.SirketName & "..TARC_CEZA(ARAC_ID,
CEZA_TAR,
CEZA_NO,
CEZA_TEBLIGTAR,
CEZA_TUTAR,
CEZA_SURUCU,
CEZA_ACIKLAMA,
CEZA_MADDESI,
CEZA_ODENDI,
CEZA_ODEMETAR,
CEZA_ODEMENO,
CEZA_ODEMETURU,
CEZA_ODEMETUTAR)
VALUES(@ARAC_ID,@CEZA_TAR,
@CEZA_NO,@CEZA_TEBLIGTAR,
@CEZA_TUTAR,@CEZA_SURUCU,@CEZA_ACIKLAMA,@CEZA_MADDESI,
@CEZA_ODENDI,@CEZA_ODEMETAR,
@CEZA_ODEMENO,@CEZA_ODEMETURU,@CEZA_ODEMETUTAR)"
                komut.ExecuteNonQuery()
            Else
                komut.CommandText = "update " & Islemler.SirketName & "..TARC_CEZA SET
CEZA_TAR=@CEZA_TAR,
CEZA_NO=@CEZA_NO,
CEZA_TEBLIGTAR=@CEZA_TEBLIGTAR,
CEZA_TUTAR=@CEZA_TUTAR,
CEZA_SURUCU=@CEZA_SURUCU,
CEZA_ACIKLAMA=@CEZA_ACIKLAMA,
CEZA_MADDESI=@CEZA_MADDESI,
CEZA_ODENDI=@CEZA_ODENDI,
CEZA_ODEMETAR=@CEZA_ODEMETAR,
CEZA_ODEMENO=@CEZA_ODEMENO,
CEZA_ODEMETURU=@CEZA_ODEMETURU,
CEZA_ODEMETUTAR=@CEZA_ODEMETUTAR where CEZA_ID=@CEZA_ID"
                komut.ExecuteNonQuery()
            End If
            ' The same command is reused, and the @ARAC_ID parameter is still attached, to reload
            ' every fine for this vehicle. That is why parameters are cleared only after Fill.
            komut.CommandText = "SELECT * FROM " & Islemler.SirketName & "..TARC_CEZA WHERE ARAC_ID=@ARAC_ID"
            Dim adCezalar As SqlDataAdapter = New SqlDataAdapter(komut)
            Dim dsCezalar As New DataTable
            adCezalar.Fill(dsCezalar)
            komut.Parameters.Clear()
            GridControl3.DataSource = dsCezalar
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            ' After a successful save the editors are reset the same way btnCezaYeni does, so a
            ' second save creates a new row instead of overwriting this one.
            txtcezamaddeleri.EditValue = -1
            txtcezano.Text = ""
            txtcezaodemeno.Text = ""
            txtcezaodemetar.Text = ""
            txtcezaodemeturu.SelectedIndex = -1
            txtcezaodenentutar.Text = "0,00"
            txtcezasurucu.Text = ""
            txtcezatar.Text = ""
            txtcezatebligtar.Text = ""
            txtcezatutar.Text = "0,00"
            txtcezaaciklama.Text = ""
            txtcezaid.Text = ""
            txtcezamaddeaciklama.Text = ""
            chkcezaodendi.Checked = False
            Msg.Mesaj(Msg.Saved)
        Catch ex As Exception
            Msg.Mesaj(ex.Message, True)
            Exit Sub
        End Try
    End Sub

    Private Sub chkcezaodendi_CheckedChanged(sender As Object, e As EventArgs) Handles chkcezaodendi.CheckedChanged
        Try
            ' Checking the box enables the payment panel. If no paid amount is entered yet, it is
            ' filled with 75% of the fine. For example, 400,00 gives 300,00. The "0,75" literal is
            ' parsed with the current culture, so it is 0.75 only where the comma is the decimal
            ' separator.
            If chkcezaodendi.Checked Then
                cezapanel.Enabled = True
                If txtcezaodenentutar.Text.Trim = "" Or txtcezaodenentutar.Text.Trim = "0,00" Then
                    txtcezaodenentutar.Text = (If(txtcezatutar.Text.Trim = "", 0D, CDec(txtcezatutar.Text.Trim)) * CDec("0,75")).ToString("n2")
                End If
            Else
                ' Unchecking only disables the panel. The payment values stay and are still saved.
                cezapanel.Enabled = False

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridControl3_DoubleClick(sender As Object, e As EventArgs) Handles GridControl3.DoubleClick
        Try
            ' A negative handle means no data row is focused, for example a group row, so nothing
            ' is loaded.
            If GridView3.FocusedRowHandle < 0 Then
                Exit Sub
            End If

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Connection = Baglan
            komut.Parameters.Clear()
            komut.Parameters.AddWithValue("@CEZA_ID", GridView3.GetFocusedRowCellValue("CEZA_ID").ToString.Trim)
            komut.CommandText = "select TOP 1 * FROM " & Islemler.SirketName & "..TARC_CEZA WHERE CEZA_ID=@CEZA_ID"
            Dim CEZAoku As SqlDataReader = komut.ExecuteReader
            komut.Parameters.Clear()
            If CEZAoku.Read Then
                txtcezamaddeleri.EditValue = CEZAoku.Item("CEZA_MADDESI").ToString.Trim
                txtcezano.Text = CEZAoku.Item("CEZA_NO").ToString.Trim
                txtcezaodemeno.Text = CEZAoku.Item("CEZA_ODEMENO").ToString.Trim
                txtcezaodemetar.Text = If(CDate(CEZAoku.Item("CEZA_ODEMETAR").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(CEZAoku.Item("CEZA_ODEMETAR").ToString.Trim).ToString("dd.MM.yyyy"))
                txtcezaodemeturu.SelectedItem = CEZAoku.Item("CEZA_ODEMETURU").ToString.Trim
                ' The paid amount is loaded before the paid flag at the end. When that flag fires
                ' chkcezaodendi_CheckedChanged, the stored amount is kept unless it is "0,00".
                txtcezaodenentutar.Text = CDec(CEZAoku.Item("CEZA_ODEMETUTAR").ToString.Trim).ToString("n2")
                txtcezasurucu.Text = CEZAoku.Item("CEZA_SURUCU").ToString.Trim
                txtcezatar.Text = If(CDate(CEZAoku.Item("CEZA_TAR").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(CEZAoku.Item("CEZA_TAR").ToString.Trim).ToString("dd.MM.yyyy"))
                txtcezatebligtar.Text = If(CDate(CEZAoku.Item("CEZA_TEBLIGTAR").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(CEZAoku.Item("CEZA_TEBLIGTAR").ToString.Trim).ToString("dd.MM.yyyy"))
                txtcezatutar.Text = CDec(CEZAoku.Item("CEZA_TUTAR").ToString.Trim).ToString("n2")
                txtcezaaciklama.Text = CEZAoku.Item("CEZA_ACIKLAMA").ToString.Trim
                txtcezaid.Text = CEZAoku.Item("CEZA_ID").ToString.Trim
                ' The description is cleared and then the article is set as an Integer. That
                ' assignment fires txtcezamaddeleri_EditValueChanged, which fills the description
                ' again, so clearing it after this point would leave it empty.
                txtcezamaddeaciklama.Text = ""
                txtcezamaddeleri.EditValue = CInt(CEZAoku.Item("CEZA_MADDESI").ToString.Trim)
                ' The stored "True"/"False" text is converted implicitly to Boolean. Any other
                ' text throws and is shown by the Catch.
                chkcezaodendi.Checked = CEZAoku.Item("CEZA_ODENDI").ToString.Trim
                CEZAoku.Close()
            Else
                CEZAoku.Close()
                Msg.Mesaj("Kayıt Bulunamadı ...", True)
            End If
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Mesaj(ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Selects all text in the note editor. This handler and the three clipboard handlers below
    ''' ignore any exception.
    ''' </summary>
    Private Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Try
            txtnot.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Try
            txtnot.Copy()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem22_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem22.ItemClick
        Try
            txtnot.Cut()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem23_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem23.ItemClick
        Try
            txtnot.Paste()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Replaces the note with the chosen text file, read with the system's default ANSI code page.
    ''' Cancelling leaves the note unchanged.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            Dim OpenDlg As New OpenFileDialog()
            OpenDlg.Filter = "Metin Dosyaları (*.txt)|*.txt"
            OpenDlg.DefaultExt = "txt"
            If OpenDlg.ShowDialog() = DialogResult.OK Then
                Dim sr As System.IO.StreamReader
                sr = New IO.StreamReader(OpenDlg.FileName, System.Text.Encoding.Default)
                txtnot.Text = sr.ReadToEnd()
                sr.Close()
            Else
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            ' An empty note (whitespace only) is not saved.
            If txtnot.Text.Trim = "" Then
                Exit Sub
            End If

            Dim Kaydet As New SaveFileDialog()


            Kaydet.Filter = "Metin Dosyaları (*.txt)|*.txt"
            Kaydet.DefaultExt = "txt"

            If Kaydet.ShowDialog() = DialogResult.OK Then
                ' The append flag is True, so choosing an existing file adds the trimmed note to
                ' its end. The file is then opened with its associated program.
                My.Computer.FileSystem.WriteAllText(Kaydet.FileName, txtnot.Text.Trim, True, Encoding.Default)
                Process.Start(Kaydet.FileName)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the note editor's text only. Nothing is written to the database here.
    ''' </summary>
    Private Sub BarButtonItem24_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem24.ItemClick
        Try
            txtnot.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtsigortabaslangic_EditValueChanged(sender As Object, e As EventArgs) Handles txtsigortabaslangic.EditValueChanged
        Try
            If txtsigortabaslangic.Text.Trim <> "" Then
                ' The end date is the start date plus 365 days. If that span crosses 29 February,
                ' it lands one day before the same calendar date. Unparsable start text throws and
                ' is ignored.
                txtsigortabitis.EditValue = CDate(txtsigortabaslangic.Text).AddDays(365).ToString("dd.MM.yyyy")
                txtsigortabitis.Text = CDate(txtsigortabaslangic.Text).AddDays(365).ToString("dd.MM.yyyy")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSil.ItemClick
        Try

            ' The delete is confirmed before the vehicle ID is checked, so the prompt also appears
            ' when no vehicle is loaded.
            If Msg.Sor(Msg.AskDelete) = DialogResult.OK Then

            Else
                Exit Sub
            End If

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            ' A separate SqlCommand is used here, so komut's parameters and text are not touched.
            Dim Cmd = New SqlCommand
            Cmd.Connection = Baglan
            ' With no vehicle loaded, the list form is shown modally and nothing is deleted.
            If txtid.Text = "" Then

                Msg.Mesaj("Lütfen Listeden Bir Kayıt Seçiniz ...", True)
                Dim frm As New frm_arac_listesi
                frm.ShowDialog()


            Else
                Cmd.Parameters.AddWithValue("@ARACID", txtid.Text)
                ' Only the TARC_BILGILERI row is deleted here. yeni_arac then resets the form.
                Cmd.CommandText = "DELETE FROM " & Islemler.SirketName & "..TARC_BILGILERI WHERE ARACID= @ARACID"
                Cmd.ExecuteNonQuery()
                yeni_arac()
                Msg.Mesaj(Msg.Deleted)
            End If
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
            Exit Sub
        End Try
    End Sub

    Private Sub chkmtvodendi_CheckedChanged(sender As Object, e As EventArgs) Handles chkmtvodendi.CheckedChanged
        Try
            ' The payment type and its label are enabled only while the tax is marked as paid.
            ' Loading a row fires this through chkmtvodendi.Checked.
            If chkmtvodendi.Checked Then
                LabelControl45.Enabled = True
                txtmtvodemetip.Enabled = True
            Else
                LabelControl45.Enabled = False
                txtmtvodemetip.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
