Imports DevExpress.XtraBars.Ribbon
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports ObredexCommon
Imports ObredexCommon.Islemler
Imports ObredexCommon.Obredex
Imports ObredexResources

Partial Public Class frm_arac
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Dim Con As New Convert()
    ''' <summary>
    ''' Field initializers run before the constructor body, so Command.Connection must already be
    ''' set when this form is created. An exception here is outside the Try below and escapes the
    ''' constructor. The connection is only built here, not opened.
    ''' </summary>
    Dim Baglan As New SqlConnection(Command.Connection.ConnectionString)
    Dim Msg As New Editors.Messages(ApplicationName)
    Dim komut As New SqlCommand

    Sub New()
        InitializeComponent()
        ' The lists are loaded only after InitializeComponent, so the controls it creates already
        ' exist. Any exception is shown and the form still opens. A failure in one loader skips
        ' the loaders after it, leaving those lists unloaded.
        Try
            PlakaGetir()
            GorevlendirenGetir()
            GorevliGetir()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Exceptions from Close are ignored, so the click never surfaces an error.
    ''' </summary>
    Private Sub BarButtonItem21_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem21.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

End Class
