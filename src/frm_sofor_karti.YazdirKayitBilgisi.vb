' Event handlers for the driver card form: the id text box toggles the delete and print buttons,
' while the print, picture and record-info actions each open a modal dialog keyed to the same
' module and the current id. Every handler passes exceptions to Msg.Hata.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports ObredexCommon.Obredex
Imports ObredexForms


Partial Public Class frm_sofor_karti
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub txtid_TextChanged(sender As Object, e As EventArgs) Handles txtid.TextChanged
        Try
            ' Trimming makes whitespace-only text such as "  " count as no record, so both buttons
            ' are disabled.
            If txtid.Text.Trim <> "" Then
                btnSil.Enabled = True
                btnYazdir.Enabled = True
            Else
                btnSil.Enabled = False
                btnYazdir.Enabled = False
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnYazdir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYazdir.ItemClick
        Try
            ' The trimmed id is passed together with two empty strings.
            Dim frm As Form = New FrmListDizaynTip(Enums.Design.Moduller.SOFOR_KARTI, txtid.Text.Trim, "", "")
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtresim_DoubleClick(sender As Object, e As EventArgs) Handles txtresim.DoubleClick
        Try
            ' The viewer opens only when the image control holds at least one image.
            If txtresim.Images.Count = 0 Then
            Else
                Dim frm As Form = New frm_ImageView(txtresim)
                frm.ShowDialog()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKayitBilgisi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKayitBilgisi.ItemClick
        Try
            ' CInt throws on blank or non-numeric id text, and that exception reaches Msg.Hata.
            Dim frm As Form = New frm_arac_kayitbil(CInt(txtid.Text.Trim), Enums.Design.Moduller.SOFOR_KARTI)
            frm.ShowDialog()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
