Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex.Data

''' <summary>
''' Driver list. From the vehicle card the chosen driver's name goes into the card's fine-driver
''' box; opened without a card, the driver opens in a new driver card.
''' </summary>
Public Class frm_sofor_list
    ''' <summary>
    ''' The list opens its own connection from the shared command's connection string, and keeps it
    ''' open only while the grid is filled in the constructor.
    ''' </summary>
    Dim Baglan As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
    ''' <summary>
    ''' When set, choosing a driver only writes the driver's name into this card's txtcezasurucu
    ''' box. When Nothing, the driver opens in a new driver card instead.
    ''' </summary>
    Dim Kart As frm_arac

    Public Sub New(Optional ByVal card As frm_arac = Nothing)
        InitializeComponent()
        Kart = card
        ' A failed load is reported through Msg.Hata and the constructor still completes, so the
        ' form can be shown with whatever the grid holds.
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Cmd As New SqlCommand
            Cmd.Connection = Baglan
            Cmd.CommandText = "SELECT PERID,PERADISOYADI,PERTCNO,PERTEL1,PEREHLSINIFI FROM " & Islemler.SirketName & "..TARC_SOFOR WITH(NOLOCK) ORDER BY PERADISOYADI"
            DataFill.View(Cmd, GridControl1)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub SoforSec()
        ' A negative focused handle is not a data row, so an empty grid or no focused row chooses
        ' nothing and the list stays open.
        If GridView1.DataRowCount = 0 OrElse GridView1.FocusedRowHandle < 0 Then Exit Sub
        Dim deger As Object = GridView1.GetFocusedRowCellValue("PERID")
        If deger Is Nothing OrElse IsDBNull(deger) Then Exit Sub
        If Kart IsNot Nothing Then
            Dim ad As Object = GridView1.GetFocusedRowCellValue("PERADISOYADI")
            Kart.txtcezasurucu.Text = If(ad Is Nothing, "", ad.ToString.Trim)
        Else
            Dim f As New frm_sofor_karti
            ' The card loads the record before it is shown. A missing record still shows a card,
            ' with its message given first.
            f.eski_sofor(CInt(deger))
            f.Show()
        End If
        ' Both paths close the list, so one choice ends it.
        Me.Close()
    End Sub

    Private Sub GridControl1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles GridControl1.DoubleClick
        Try
            SoforSec()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridControl1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                SoforSec()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

End Class
