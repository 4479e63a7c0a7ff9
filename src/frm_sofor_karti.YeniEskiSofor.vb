' Clears a record form back to defaults and fills it from one row of TARC_SOFOR, with both paths
' sharing the bekle flag and the Baglan connection. yeni_sofor blanks the editors in five group
' boxes, restores the placeholder photo and fixed defaults, then clears bekle. eski_sofor sets
' bekle, reads the row for an id into the editors, loads that record's photos into txtresim, and
' clears bekle only when both reads succeed. The New button calls yeni_sofor, and asks first when
' bekle is still set.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars
Imports System.IO
Imports ObredexCommon

Partial Public Class frm_sofor_karti
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Blanks each editor among the direct children of GroupControl1 to GroupControl5 whose exact
    ''' type is TextEdit, ButtonEdit, DateEdit, ComboBoxEdit or CheckEdit, then applies fixed
    ''' defaults. DevExpress derives ButtonEdit, DateEdit and ComboBoxEdit from TextEdit, but the
    ''' exact type test means each control matches at most one branch. Other editor types, and
    ''' controls nested deeper than the group box, keep their values.
    ''' </summary>
    Public Sub yeni_sofor()

        Try
            txtid.Text = ""

            For Each item In Me.GroupControl1.Controls
                If item.GetType Is GetType(TextEdit) Then
                    Dim control As TextEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(ButtonEdit) Then
                    Dim control As ButtonEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(DateEdit) Then
                    Dim control As DateEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(ComboBoxEdit) Then
                    Dim control As ComboBoxEdit = item
                    control.SelectedIndex = -1
                End If
                If item.GetType Is GetType(CheckEdit) Then
                    Dim control As CheckEdit = item
                    control.Checked = False
                End If
            Next

            For Each item In Me.GroupControl2.Controls
                If item.GetType Is GetType(TextEdit) Then
                    Dim control As TextEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(ButtonEdit) Then
                    Dim control As ButtonEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(DateEdit) Then
                    Dim control As DateEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(ComboBoxEdit) Then
                    Dim control As ComboBoxEdit = item
                    control.SelectedIndex = -1
                End If
                If item.GetType Is GetType(CheckEdit) Then
                    Dim control As CheckEdit = item
                    control.Checked = False
                End If
            Next

            For Each item In Me.GroupControl3.Controls
                If item.GetType Is GetType(TextEdit) Then
                    Dim control As TextEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(ButtonEdit) Then
                    Dim control As ButtonEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(DateEdit) Then
                    Dim control As DateEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(ComboBoxEdit) Then
                    Dim control As ComboBoxEdit = item
                    control.SelectedIndex = -1
                End If
                If item.GetType Is GetType(CheckEdit) Then
                    Dim control As CheckEdit = item
                    control.Checked = False
                End If
            Next

            For Each item In Me.GroupControl4.Controls
                If item.GetType Is GetType(TextEdit) Then
                    Dim control As TextEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(ButtonEdit) Then
                    Dim control As ButtonEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(DateEdit) Then
                    Dim control As DateEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(ComboBoxEdit) Then
                    Dim control As ComboBoxEdit = item
                    control.SelectedIndex = -1
                End If
                If item.GetType Is GetType(CheckEdit) Then
                    Dim control As CheckEdit = item
                    control.Checked = False
                End If
            Next

            For Each item In Me.GroupControl5.Controls
                If item.GetType Is GetType(TextEdit) Then
                    Dim control As TextEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(ButtonEdit) Then
                    Dim control As ButtonEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(DateEdit) Then
                    Dim control As DateEdit = item
                    control.Text = ""
                End If
                If item.GetType Is GetType(ComboBoxEdit) Then
                    Dim control As ComboBoxEdit = item
                    control.SelectedIndex = -1
                End If
                If item.GetType Is GetType(CheckEdit) Then
                    Dim control As CheckEdit = item
                    control.Checked = False
                End If
            Next

            ' The gallery gets the placeholder image, so a blank record still shows a picture;
            ' eski_sofor leaves the gallery empty when no photos are found.
            txtresim.Images.Clear()
            txtresim.Images.Add(My.Resources.Resources.ResimYok)

            ' Index 0 is the same choice eski_sofor makes when the stored value is "Erkek".
            txtCinsiyet.SelectedIndex = 0
            txtkangrubu.SelectedIndex = -1
            txtmedenihali.SelectedItem = "Bekar"

            ' With bekle cleared, a later New click clears the form again without asking.
            bekle = False

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the row whose PERID equals id into the editors and its photos into txtresim. bekle is
    ''' set first and cleared only after both queries succeed, so a missing row or any exception
    ''' leaves it set, and the next New click then asks before clearing.
    ''' </summary>
    Public Sub eski_sofor(ByVal id As Integer)

        Try
            bekle = True

            ' Open throws on a connection that is already open, so any leftover open state is
            ' closed first.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Baglan
            ' The photo query later reuses this command, and this same parameter serves it as
            ' well.
            cmd.Parameters.AddWithValue("@id", CStr(id))
            ' The database name comes from Islemler.SirketName, and the double dot takes the
            ' default schema. NOLOCK reads without waiting on locks held by other transactions.
            cmd.CommandText = "select top 1 * from " & Islemler.SirketName & "..TARC_SOFOR WITH(NOLOCK) WHERE PERID=@id"
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If dr.Read Then

                txtid.Text = dr("PERID").ToString.Trim
                txtad.Text = dr("PERADISOYADI").ToString.Trim
                txttcno.Text = dr("PERTCNO").ToString.Trim

                txtdogumyeri.Text = dr("PERDOGUMYERI").ToString.Trim
                ' Dates pass through text: CDate parses the column's string in the current
                ' culture, the result is rewritten as dd.MM.yyyy, and 1 January 1900 is blanked.
                ' For example, 1985-03-07 shows as 07.03.1985 and 1900-01-01 becomes empty. A NULL
                ' column yields an empty string, which CDate cannot convert, so it ends in the
                ' Catch. The other dates below follow the same pattern.
                txtdogumtar.Text = Replace(CDate(dr("PERDOGUMTAR").ToString.Trim).ToString("dd.MM.yyyy"), "01.01.1900", "")
                txtbabaadi.Text = dr("PERBABAADI").ToString.Trim
                txtanaadi.Text = dr("PERANNEADI").ToString.Trim

                ' Any value other than exactly "Erkek", including an empty one, selects index 1.
                If dr("PERCINSIYET").ToString.Trim = "Erkek" Then txtCinsiyet.SelectedIndex = 0 Else txtCinsiyet.SelectedIndex = 1

                txtmedenihali.SelectedItem = dr("PERMEDENIHAL").ToString.Trim

                txtadres1.Text = dr("PERADRES1").ToString.Trim
                txtadres2.Text = dr("PERADRES2").ToString.Trim

                txttelno1.Text = dr("PERTEL1").ToString.Trim
                txttelno2.Text = dr("PERTEL2").ToString.Trim

                txtAdresIl.Text = dr("PERADRESIL").ToString.Trim
                txtAdresIlce.Text = dr("PERADRESILCE").ToString.Trim

                txtehlcsinif.Text = dr("PEREHLSINIFI").ToString.Trim
                txtehlno.Text = dr("PEREHLNO").ToString.Trim
                txtehlverildigiyer.Text = dr("PERVERILDIGIYER").ToString.Trim
                txtEhlVerilisTar.Text = Replace(CDate(dr("PERVERILISTAR").ToString.Trim).ToString("dd.MM.yyyy"), "01.01.1900", "")

                txtkangrubu.SelectedItem = dr("PERKANGRUBU").ToString.Trim

                txtsrc.SelectedItem = dr("PERSRC").ToString.Trim
                txtsrc2.SelectedItem = dr("PERSRC2").ToString.Trim
                txtsrcno.Text = dr("PERSRCNO").ToString.Trim
                txtsrcno2.Text = dr("PERSRCNO2").ToString.Trim

                ' Assigning the text to Checked relies on VB converting "True" or "False" to
                ' Boolean.
                chkpsikoteknik.Checked = dr("PERPSIKOTEKNIK").ToString.Trim
                txtPsikoGecerlilik.Text = Replace(CDate(dr("PERPSIKOGECERLILIKTAR").ToString.Trim).ToString("dd.MM.yyyy"), "01.01.1900", "")
                txtisegiristar.Text = Replace(CDate(dr("PERISEGIRISTAR").ToString.Trim).ToString("dd.MM.yyyy"), "01.01.1900", "")
                txtAyrilisTar.Text = Replace(CDate(dr("PERAYRILISTAR").ToString.Trim).ToString("dd.MM.yyyy"), "01.01.1900", "")
                txtRaporTar.Text = Replace(CDate(dr("PERRAPORTAR").ToString.Trim).ToString("dd.MM.yyyy"), "01.01.1900", "")

                txtsrcsertifikano.Text = dr("PERSERTIFIKANO").ToString.Trim
                ' N2 gives two decimals with the current culture's separators, e.g. 15000.5 shows
                ' as 15,000.50 under en-US.
                txtnetmaas.Text = CDec(dr("PERNETMAAS").ToString.Trim).ToString("N2")

                ' The reader must be closed before the adapter below runs another query on the
                ' same connection.
                dr.Close()
                XtraTabControl1.SelectedTabPage = XtraTabPage1

                txtresim.Images.Clear()

                ' The photos are chosen by the @id parameter already on the command plus fixed
                ' module, subject and type values. They are ordered by RESIMITEMNO, so the gallery
                ' shows them in their stored order.
                cmd.CommandText = "select RESIMDETAY from " & Islemler.SirketName & "..RESIMLER WHERE RESIMREFNO=@id AND RESIMMODUL='" & 120 & "' AND RESIMKONU = '" & 2 & "' AND RESIMTIP = 1 ORDER BY RESIMITEMNO ASC"
                ' The adapter finds the connection already open, so it leaves it open for the
                ' close further down.
                Dim dt As New DataTable : Dim da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dt)
                If dt.Rows.Count = 0 Then
                    txtresim.Images.Clear()
                Else
                    For i As Integer = 0 To dt.Rows.Count - 1
                        ' Each row's first column is read as a byte array. The MemoryStream is not
                        ' disposed because an Image built by FromStream needs its stream for as
                        ' long as the image exists.
                        Dim b As Byte() = dt.Rows(i).Item(0)
                        Dim ms As New MemoryStream(b)
                        txtresim.Images.Add(Image.FromStream(ms))
                    Next
                End If

                dr.Close()
                bekle = False
            Else
                dr.Close()
                ' When no row is found, the editors keep their previous contents and bekle stays
                ' set.
                Msg.Mesaj("Personel Kaydı Bulunamadı ...", True)
            End If

            ' This close runs only when no exception occurred. Otherwise the Catch closes the
            ' connection, and its open reader with it.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()

        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub frm_sofor_karti_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    ''' <summary>
    ''' When bekle is set, the user must answer OK before the form is cleared; any other answer
    ''' leaves the form untouched.
    ''' </summary>
    Private Sub btnYeni_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnYeni.ItemClick

        Try

            If bekle Then
                If Msg.Sor(Msg.AskNew, True) = DialogResult.OK Then
                Else
                    Exit Sub
                End If
            End If

            yeni_sofor()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnKapat.ItemClick

        Try
            ' Any exception raised while closing is caught and ignored.
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub

End Class
