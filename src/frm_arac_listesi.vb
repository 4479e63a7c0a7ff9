Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex.Data

''' <summary>
''' Vehicle list. A double-click on a row, or Enter, loads the vehicle into the card the list was
''' opened from; opened without a card, the vehicle opens in a new vehicle card.
''' </summary>
Public Class frm_arac_listesi
    Dim Baglan As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
    Dim Kart As frm_arac

    Public Sub New(Optional ByVal card As frm_arac = Nothing)
        InitializeComponent()
        Kart = card
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Cmd As New SqlCommand
            Cmd.Connection = Baglan
            Cmd.CommandText = "SELECT ARACID,PLAKA,ARACCINSI,MARKA,MODEL,YIL,DURUMU FROM " & Islemler.SirketName & "..TARC_BILGILERI WITH(NOLOCK) ORDER BY PLAKA"
            DataFill.View(Cmd, GridControl1)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub AracSec()
        If GridView1.DataRowCount = 0 OrElse GridView1.FocusedRowHandle < 0 Then Exit Sub
        Dim deger As Object = GridView1.GetFocusedRowCellValue("ARACID")
        If deger Is Nothing OrElse IsDBNull(deger) Then Exit Sub
        Dim id As Integer = CInt(deger)
        If Kart IsNot Nothing Then
            Kart.eski_arac(id)
            Me.Close()
        Else
            ' The list closes first; the new card is shown modeless.
            Me.Close()
            Dim f As New frm_arac
            f.Show()
            f.eski_arac(id)
        End If
    End Sub

    Private Sub GridControl1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles GridControl1.DoubleClick
        Try
            AracSec()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridControl1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                AracSec()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

End Class
