Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.IO
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Data.OleDb
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors

Partial Public Class frm_arac
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm


    ''' <summary>
    ''' Runs once when the form opens. It fills the lookup sources for insurance type, MTV
    ''' installment and penalty article, adds the MTV year choices, and then hands all seven grid
    ''' views to the layout helper. The layout step comes last, after every data source and item
    ''' list is in place.
    ''' </summary>
    Private Sub frm_arac_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try


            ' This inner Try keeps a lookup failure, such as a failing penalty-article query, from
            ' stopping the rest of Load. The error is reported through Msg.Hata, and the year list
            ' and grid layout registration still run.
            Try
            'SİGORTA TURU DOLDURMA
            Dim dtTypes As New DataTable()
            ' The in-memory table has two columns: id is the value stored in the grid cell and
            ' name is the text shown. A cell holding 2 shows "Kasko" in every grid column that
            ' uses RepositoryItemLookUpEdit1.
            dtTypes.Columns.Add("id", GetType(Integer))
            dtTypes.Columns.Add("name", GetType(String))

            dtTypes.Rows.Add(1, "Sigorta")
            dtTypes.Rows.Add(2, "Kasko")

            RepositoryItemLookUpEdit1.DataSource = dtTypes
            RepositoryItemLookUpEdit1.DisplayMember = "name"
            RepositoryItemLookUpEdit1.ValueMember = "id"

            'MTV TAKSİT TURU DOLDURMA

            Dim dttaksittipi As New DataTable()
            ' This is the same id/name pattern as the insurance types. It gives the MTV
            ' installment editor the stored values 1 and 2, shown as "1.Taksit" and "2.Taksit".
            dttaksittipi.Columns.Add("id", GetType(Integer))
            dttaksittipi.Columns.Add("name", GetType(String))

            dttaksittipi.Rows.Add(1, "1.Taksit")
            dttaksittipi.Rows.Add(2, "2.Taksit")

            txtmtvtipi.Properties.DataSource = dttaksittipi
            txtmtvtipi.Properties.DisplayMember = "name"
            txtmtvtipi.Properties.ValueMember = "id"

            'ÇEZALAR
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            ' Baglan is a connection shared across this form's methods. It is closed first if
            ' already open, because calling Open on a SqlConnection that is already open throws.
            Baglan.Open()
            Dim komutx As New SqlClient.SqlCommand
            komutx.Connection = Baglan
            ' The table is named as database..table, with Islemler.SirketName as the database, so
            ' the company setting decides which database is read. Rows are ordered by CEZA_MADDE
            ' even though only the id and description columns are returned.
            komutx.CommandText = "select CEZA_ID,CEZA_ACIKLAMA FROM " & Islemler.SirketName & "..TARC_TAN_CEZAMAD ORDER BY CEZA_MADDE asc"
            Dim da As New SqlClient.SqlDataAdapter(komutx)
            Dim dtx As New DataTable
            da.Fill(dtx)
            txtcezamaddeleri.Properties.DataSource = dtx
            txtcezamaddeleri.Properties.DisplayMember = "CEZA_ACIKLAMA"
            ' CEZA_ID is the edit value, so the reset code elsewhere clears this lookup by
            ' assigning -1. -1 shows no article unless a CEZA_ID of -1 exists.
            txtcezamaddeleri.Properties.ValueMember = "CEZA_ID"

            Catch ex As Exception
                Msg.Hata(ex)
            End Try

            ' Both loop bounds are inclusive, so 101 years are added: x=0 gives 2010 and x=100
            ' gives 2110.
            For x As Integer = 0 To 100
                txtmtvyil.Properties.Items.Add(2010 + x)
            Next

            ' The helper is built from the layout path and the user code. Each of the seven grid
            ' views is then passed to it together with this form's Name.
            Dim SaveRestore As New Obredex.Editors.SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
            SaveRestore.EventObject(GridView1, Me.Name)
            SaveRestore.EventObject(GridView2, Me.Name)
            SaveRestore.EventObject(GridView3, Me.Name)
            SaveRestore.EventObject(GridView4, Me.Name)
            SaveRestore.EventObject(GridView5, Me.Name)
            SaveRestore.EventObject(GridView6, Me.Name)
            SaveRestore.EventObject(GridView7, Me.Name)

        Catch ex As Exception
            ' Any error outside the inner Try, such as in the year list or the layout
            ' registration, is passed on to whatever raised Load.
            Throw ex
        End Try
    End Sub

    'YENİ ARAÇ
    Sub yeni_arac()
        ' Resets every tab to a blank vehicle. It clears the general, purchase and registration
        ' fields, shows a placeholder picture, and gives the insurance grid an empty table. It
        ' also detaches the other grids, resets the insurance and MTV entry areas, and clears the
        ' penalty, TUV and maintenance fields. The empty Catch means an error stops the reset
        ' partway with no message.
        Try
            txtaraccinsi.Text = ""
            txtplaka.Text = ""
            txtmarka.Text = ""
            txttip.Text = ""
            txtmodel.Text = ""
            txtyakitturu.Text = ""
            txthgsno.Text = ""
            txtdemirbasno.Text = ""
            txtdurum.SelectedItem = 0
            txtid.Text = ""
            txtnot.Text = ""
            ' A SelectedIndex of -1 leaves the combo box with no item selected.
            txtvites.SelectedIndex = -1
            ' After clearing, the ResimYok resource is added so a new vehicle shows one
            ' placeholder image instead of an empty slider.
            txtresim.Images.Clear()
            txtresim.Images.Add(My.Resources.ResimYok)

            txtsatadres.Text = ""
            txtsatalinmatar.Text = ""
            txtsatbaslangickm.Text = ""
            txtsatcarunvan.Text = ""
            txtsatcepno.Text = ""
            txtsatekmasraf.Text = ""
            txtsatevrakno.Text = ""
            txtsatfax.Text = ""
            txtsatfiyat.Text = ""
            txtsatgarantibaslangic.Text = ""
            txtsatgarantibitis.Text = ""
            txtsatkmbaslangictar.Text = ""
            txtsatnot.Text = ""
            txtsattelefon.Text = ""
            txtsatyetkili.Text = ""

            txtruharactipi.SelectedIndex = -1
            txtruhazamiyuk.Text = ""
            txtruhdaire.Text = ""
            txtruhilkmuayenetar.Text = ""
            txtruhkullanimamaci.Text = ""
            txtruhkullanimturu.Text = ""
            txtruhmotorno.Text = ""
            txtruhnetagirlik.Text = ""
            txtruhromorkagirlik.Text = ""
            txtruhsasino.Text = ""
            txtruhserino.Text = ""
            txtruhtescilno.Text = ""
            txtruhtesciltar.Text = ""
            txtruhtrafikcikis.Text = ""
            txtruhuretim.SelectedIndex = -1
            txtruhveridigitar.Text = ""
            txtruhverildigiyer.Text = ""


            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim komutx As New SqlClient.SqlCommand
            komutx.Connection = Baglan
            'SİGORTA

            Try
                ' WHERE 1=0 returns no rows, but the adapter still builds TARC_SIGORTA's columns.
                ' GridControl2 therefore gets an empty table with the real schema, ready for new
                ' insurance rows. If the query fails, the empty Catch leaves the grid's previous
                ' source in place.
                komutx.CommandText = "select * from " & Islemler.SirketName & "..TARC_SIGORTA WHERE 1=0"
                Dim da As New SqlClient.SqlDataAdapter(komutx)
                Dim dtx As New DataTable
                da.Fill(dtx)
                Me.GridControl2.DataSource = dtx
            Catch ex As Exception

            End Try

            ' Assigning an empty string replaces the previous vehicle's MTV, penalty and TUV
            ' tables, so those grids stop showing its rows.
            Me.GridControl1.DataSource = ""
            Me.GridControl3.DataSource = ""
            Me.GridControl5.DataSource = ""
            If Baglan.State = ConnectionState.Open Then Baglan.Close()

            ' YeniSigorta and YeniMtv run after GridControl2 has been rebound and Baglan closed.
            ' eski_arac likewise calls YeniMtv only after the MTV grid is filled.
            YeniSigorta()
            YeniMtv()

            txtcezamaddeleri.EditValue = -1
            txtcezano.Text = ""
            txtcezaodemeno.Text = ""
            txtcezaodemetar.Text = ""
            txtcezaodemeturu.SelectedIndex = -1
            ' "0,00" uses a comma decimal separator, matching how amounts are formatted elsewhere
            ' in this form.
            txtcezaodenentutar.Text = "0,00"
            txtcezasurucu.Text = ""
            txtcezatar.Text = ""
            txtcezatebligtar.Text = ""
            txtcezatutar.Text = "0,00"
            txtcezaaciklama.Text = ""
            txtcezaid.Text = ""
            txtcezamaddeaciklama.Text = ""
            chkcezaodendi.Checked = False

            txttuvbitistar.Text = ""
            txttuvkusur.Text = ""
            txttuvsonuc.Text = ""
            txttuvtar.Text = ""
            ' 0D is a Decimal literal, so the editor's value becomes a Decimal zero rather than an
            ' Integer.
            txttuvtutar.EditValue = 0D
            txttuvid.Text = ""

            txtbakimaciklama.Text = ""
            txtbakimcarkod.Text = ""
            txtbakimcarunvan.Text = ""
            txtbakimid.Text = ""
            txtbakimkm.Text = "0"
            txtbakimevrakno.Text = ""
            txtbakimtar.Text = ""

            Me.GridControl6.DataSource = ""
            Me.GridControl7.DataSource = ""

            ' Switches to the general information tab and puts focus on the vehicle type field, so
            ' entry of a new vehicle starts there.
            XtraTabControl_arac.SelectedTabPage = sayfa_info

            txtaraccinsi.Focus()
            txtbekle.Text = "0"


        Catch ex As Exception
        End Try
    End Sub

    'ESKİ ARAÇ
    Sub eski_arac(ByVal id As Integer)
        ' Loads vehicle id. It reads one TARC_BILGILERI row into the general, purchase and
        ' registration fields, then fills the insurance, MTV, penalty, TUV, maintenance, trip and
        ' picture areas. If no row matches, only the reader and connection are closed, so every
        ' field keeps its previous values. Any error closes the connection and is shown through
        ' Msg.Hata.
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            ' komut is one command object reused for every query below. Each new CommandText
            ' replaces the previous one, so the queries must run strictly one after another.
            komut.Connection = Baglan
            ' TOP 1 limits the read to a single row, and WITH(NOLOCK) lets the read go ahead
            ' without waiting on other transactions' locks.
            komut.CommandText = "SELECT top 1 * FROM " & Islemler.SirketName & "..TARC_BILGILERI WITH(NOLOCK) WHERE ARACID='" & id & "'"
            Dim dr As SqlClient.SqlDataReader
            dr = komut.ExecuteReader()
            If dr.Read Then
                'Genel
                txtaraccinsi.SelectedItem = dr("ARACCINSI").ToString.Trim
                txtdurum.Text = dr("DURUMU").ToString.Trim
                txtplaka.Text = dr("PLAKA").ToString.Trim
                txtmarka.Text = dr("MARKA").ToString.Trim
                txttip.Text = dr("MODEL").ToString.Trim
                ' A stored year of 0 counts as no year: "0" shows an empty box, while any other
                ' value is shown as read.
                txtmodel.Text = If(dr("YIL").ToString.Trim = "0", "", dr("YIL").ToString.Trim)
                txtyakitturu.SelectedItem = dr("YAKITTURU").ToString.Trim
                txthgsno.Text = dr("HGSNO").ToString.Trim
                txtdemirbasno.Text = dr("DEMIRBASHESNO").ToString.Trim
                txtid.Text = dr("ARACID").ToString.Trim
                txtnot.Text = dr("ARACNOT").ToString.Trim
                txtvites.SelectedItem = dr("VITES").ToString.Trim


                txtsatadres.Text = dr("SATCARADRES").ToString.Trim
                ' 01.01.1900 is treated as "no date" and shown as an empty box; any other date is
                ' shown as dd.MM.yyyy. Each CDate call expects the column to hold a value that
                ' converts to a date, or the load jumps to the Catch.
                txtsatalinmatar.Text = If(CDate(dr("SATALINMATAR").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(dr("SATALINMATAR").ToString.Trim).ToString("dd.MM.yyyy"))
                txtsatbaslangickm.Text = dr("SATKM").ToString.Trim
                txtsatcarunvan.Text = dr("SATCARUNVAN").ToString.Trim
                txtsatcepno.Text = dr("SATCARCEPNO").ToString.Trim
                ' The "n2" format gives two decimals with group separators in the current culture.
                ' For example, 1234.5 becomes "1.234,50" under a Turkish culture.
                txtsatekmasraf.Text = CDec(dr("SATMASRAF").ToString.Trim).ToString("n2")
                txtsatevrakno.Text = dr("SATEVRAKNO").ToString.Trim
                txtsatfax.Text = dr("SATCARFAX").ToString.Trim
                txtsatfiyat.Text = CDec(dr("SATFIYAT").ToString.Trim).ToString("n2")
                txtsatgarantibaslangic.Text = If(CDate(dr("SATGARANTIBAS").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(dr("SATGARANTIBAS").ToString.Trim).ToString("dd.MM.yyyy"))
                txtsatgarantibitis.Text = If(CDate(dr("SATGARANTIBIT").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(dr("SATGARANTIBIT").ToString.Trim).ToString("dd.MM.yyyy"))
                txtsatkmbaslangictar.Text = If(CDate(dr("SATKMTAR").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(dr("SATKMTAR").ToString.Trim).ToString("dd.MM.yyyy"))
                txtsatnot.Text = dr("SATNOT").ToString.Trim
                txtsattelefon.Text = dr("SATCARTEL").ToString.Trim
                txtsatyetkili.Text = dr("SATCARYETKILI").ToString.Trim

                txtruharactipi.SelectedItem = dr("RUHARACTIPI").ToString.Trim
                ' ToString with no format keeps the decimal's stored scale, unlike the "n2"
                ' amounts above.
                txtruhazamiyuk.Text = CDec(dr("RUHAZAMIAGIRLIK").ToString.Trim).ToString
                txtruhdaire.Text = dr("RUHDAIRE").ToString.Trim
                txtruhilkmuayenetar.Text = If(CDate(dr("RUHILKMUAYENETAR").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(dr("RUHILKMUAYENETAR").ToString.Trim).ToString("dd.MM.yyyy"))
                txtruhkullanimamaci.Text = dr("RUHKULLANIMARACI").ToString.Trim
                txtruhkullanimturu.Text = dr("RUHKULLANIMTURU").ToString.Trim
                txtruhmotorno.Text = dr("RUHMOTORNO").ToString.Trim
                txtruhnetagirlik.Text = CDec(dr("RUHNETAGIRLIK").ToString.Trim).ToString
                txtruhromorkagirlik.Text = CDec(dr("RUHROMORKAGIRLIK").ToString.Trim).ToString
                txtruhsasino.Text = ""
                txtruhserino.Text = dr("RUHSERINO").ToString.Trim
                txtruhtescilno.Text = dr("RUHTESCILNO").ToString.Trim
                txtruhtesciltar.Text = If(CDate(dr("RUHTESCILTAR").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(dr("RUHTESCILTAR").ToString.Trim).ToString("dd.MM.yyyy"))
                txtruhtrafikcikis.Text = If(CDate(dr("RUHTRAFIGECIKISTAR").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(dr("RUHTRAFIGECIKISTAR").ToString.Trim).ToString("dd.MM.yyyy"))
                txtruhuretim.SelectedItem = dr("RUHURETIM").ToString.Trim
                txtruhveridigitar.Text = If(CDate(dr("RUHVERILDIGITAR").ToString.Trim).ToString("dd.MM.yyyy") = "01.01.1900", "", CDate(dr("RUHVERILDIGITAR").ToString.Trim).ToString("dd.MM.yyyy"))
                txtruhverildigiyer.Text = dr("RUHVERILDIGIYER").ToString.Trim
                ' txtruhsasino was blanked a few lines earlier; this final assignment is the one
                ' that sticks, taking the SASINO column.
                txtruhsasino.Text = dr("SASINO").ToString.Trim
                ' The reader must be closed before the adapters below run on the same connection.
                ' An open SqlDataReader blocks further commands on it unless multiple active
                ' result sets are enabled.
                dr.Close()

                'SİGORTA
                Try
                    ' Insurance rows are listed by end date BITTAR, earliest first. If this query
                    ' fails, the empty Catch leaves the grid's previous rows shown.
                    komut.CommandText = "select * from " & Islemler.SirketName & "..TARC_SIGORTA WHERE ARACID='" & id & "' order by BITTAR"
                    Dim da As New SqlClient.SqlDataAdapter(komut)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    Me.GridControl2.DataSource = dt
                Catch ex As Exception

                End Try

                ' The insurance entry fields are cleared so the user starts a fresh record, with
                ' the type set to the first item.
                txtsigortaaciklama.Text = ""
                txtsigortabaslangic.Text = ""
                txtsigortabitis.Text = ""
                txtsigortafirma.Text = ""
                txtsigortaid.Text = ""
                txtsigortapoliceno.Text = ""
                txtsigortatip.SelectedIndex = 0
                txtsigortatutar.EditValue = 0D

                'MTV GRİDCONTROL
                komut.CommandText = "SELECT * FROM " & Islemler.SirketName & "..TARC_MTV WHERE ARACID='" & txtid.Text.Trim & "' ORDER BY DONEM DESC,TIPI ASC"
                ' The MTV query above uses txtid.Text, which was just filled from ARACID. Rows are
                ' ordered newest DONEM first and, within a period, by TIPI, so installment 1 comes
                ' before installment 2.
                Dim dtm As New DataTable
                Dim damtv As New SqlClient.SqlDataAdapter(komut)
                damtv.Fill(dtm)
                Me.GridControl1.DataSource = dtm
                ' YeniMtv runs only after GridControl1 holds the new vehicle's MTV rows.
                YeniMtv()

                'CEZALAR GRİDCONTROL
                komut.CommandText = "SELECT * FROM " & Islemler.SirketName & "..TARC_CEZA WHERE ARAC_ID='" & txtid.Text.Trim & "' ORDER BY CEZA_TAR DESC"
                ' The penalty query above filters on ARAC_ID, not ARACID, and lists the newest
                ' CEZA_TAR first.
                Dim dtc As New DataTable
                Dim dac As New SqlClient.SqlDataAdapter(komut)
                dac.Fill(dtc)
                Me.GridControl3.DataSource = dtc

                ' This is the same penalty-field reset as in yeni_arac, so no entry values from a
                ' previous vehicle remain.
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

                'TUV GRİDCONTROL
                komut.CommandText = "SELECT * FROM " & Islemler.SirketName & "..TARC_TUV WHERE TUVARACID='" & txtid.Text.Trim & "' ORDER BY TUVTAR DESC"
                ' The TUV query above filters on TUVARACID and lists the newest TUVTAR first. The
                ' entry fields are then cleared.
                Dim dtt As New DataTable
                Dim datt As New SqlClient.SqlDataAdapter(komut)
                datt.Fill(dtt)
                Me.GridControl5.DataSource = dtt

                txttuvid.Text = ""
                txttuvkusur.Text = ""
                txttuvbitistar.Text = ""
                txttuvsonuc.Text = ""
                txttuvtar.Text = ""
                txttuvtutar.EditValue = 0D

                'BAKIM GRİDCONTROL
                txtbakimaciklama.Text = ""
                txtbakimcarkod.Text = ""
                txtbakimcarunvan.Text = ""
                txtbakimid.Text = ""
                txtbakimkm.Text = "0"
                txtbakimevrakno.Text = ""
                txtbakimtar.Text = ""
                ' Everything in this Try shares one empty Catch. If the blank detail grid setup
                ' fails, the maintenance slip summary for GridControl7 is skipped as well, with no
                ' message.
                Try
                    komut.CommandText = "select * from " & Islemler.SirketName & "..TARC_BAKHAR WHERE 1=0"
                    Dim dax As New SqlClient.SqlDataAdapter(komut)
                    Dim dtx As New DataTable
                    dax.Fill(dtx)
                    Me.GridControl6.DataSource = dtx
                    ' The loop bounds are inclusive, so 101 blank rows are added to the empty
                    ' TARC_BAKHAR table. Focus then moves to the first of them.
                    For x As Integer = 0 To 100
                        GridView6.AddNewRow()
                    Next
                    Me.GridView6.FocusedRowHandle = 0


                    ' A correlated subquery totals BAKHARTUTAR for each slip. A slip with detail
                    ' lines of 100 and 50 gets TOPLAM 150, while a slip with no detail lines gets
                    ' NULL, because SUM over no rows returns NULL.
                    komut.CommandText = "select DISTINCT BAKFISID,BAKFISTAR,BAKFISCARKOD,BAKFISCARUNVAN,BAKFISKM,BAKFISACIKLAMA," & vbCrLf &
"(SELECT SUM(BAKHARTUTAR) FROM " & Islemler.SirketName & "..TARC_BAKHAR AA WHERE AA.BAKHARFISID=FF.BAKFISID) AS TOPLAM " &
"from " & Islemler.SirketName & "..TARC_BAKFIS FF WITH(NOLOCK) WHERE FF.BAKFISARACID='" & txtid.Text.Trim & "'"
                    Dim dah As New SqlClient.SqlDataAdapter(komut)
                    Dim dth As New DataTable
                    dah.Fill(dth)
                    Me.GridControl7.DataSource = dth


                Catch ex As Exception

                End Try


                Try
                    ' GROUP BY returns each BAKHARMASRAF value once, taken from all vehicles'
                    ' maintenance lines and sorted. The list is cleared and rebuilt on every load.
                    komut.CommandText = "select BAKHARMASRAF from " & Islemler.SirketName & "..TARC_BAKHAR " & vbCrLf &
"GROUP BY BAKHARMASRAF ORDER BY BAKHARMASRAF"
                    Dim dawx As New SqlClient.SqlDataAdapter(komut)
                    Dim dtwx As New DataTable
                    dawx.Fill(dtwx)
                    secbakimmastip.Items.Clear()
                    For x As Integer = 0 To dtwx.Rows.Count - 1
                        secbakimmastip.Items.Add(dtwx.Rows(x).Item(0).ToString.Trim)
                    Next
                Catch ex As Exception

                End Try

                ' YeniSefer runs before SeferListele, so the trip entry area is reset before the
                ' trip list is filled.
                YeniSefer()
                SeferListele()

                'RESİMLER
                txtresim.Images.Clear()
                ' Pictures are matched on this vehicle's id plus fixed module and subject values.
                ' They are ordered by RESIMITEMNO, so the slider keeps the stored item order.
                komut.CommandText = "select RESIMDETAY from " & Islemler.SirketName & "..RESIMLER WHERE RESIMREFNO='" & id & "' AND RESIMMODUL='" & 120 & "' AND RESIMKONU = '" & 1 & "' ORDER BY RESIMITEMNO ASC"
                Dim danzn As New SqlClient.SqlDataAdapter(komut)
                Dim dtnzn As New DataTable
                danzn.Fill(dtnzn)
                ' With no stored pictures the slider is left empty. This differs from yeni_arac,
                ' which adds the placeholder image.
                If dtnzn.Rows.Count = 0 Then
                    txtresim.Images.Clear()
                Else
                    Dim arr As Byte()
                    For i As Integer = 0 To dtnzn.Rows.Count - 1
                        arr = dtnzn.Rows(i)("RESIMDETAY")
                        ' Each picture's bytes are wrapped in a MemoryStream that is left open.
                        ' Image.FromStream needs its stream to stay open for as long as the image
                        ' is used.
                        Dim sm As New IO.MemoryStream(arr)
                        txtresim.Images.Add(Image.FromStream(sm))
                    Next
                End If

                txtbekle.Text = "0"
            Else
                ' With no matching row, only the reader is closed. The fields and grids keep what
                ' they showed before.
                dr.Close()
            End If
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            ' The connection is closed before the error is shown, so the next load starts from a
            ' closed Baglan.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

End Class
