' Partial form class holding a wait flag, converter, message helper and its own SQL connection;
' the constructor only builds the designer controls.
Imports DevExpress.Utils.Tooltip
Imports DevExpress.XtraEditors
Imports ObredexCommon
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Base
Imports ObredexCommon.Obredex.Editors

Partial Public Class frm_sofor_karti
    Dim bekle As Boolean = False
    Dim Con As New Convert
    ''' <summary>
    ''' A separate connection made from the shared command's connection string, so opening or
    ''' closing it does not affect that command's connection.
    ''' </summary>
    Dim Baglan As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New Messages(Islemler.ApplicationName)

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
