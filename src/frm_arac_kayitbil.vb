Imports System.Data.SqlClient
Imports System.Globalization
Imports ObredexCommon

''' <summary>
''' Record history: who created and who updated the record, and when, newest first.
''' </summary>
Public Class frm_arac_kayitbil
    Dim Baglan As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)

    ''' <summary>The module tells whose record it is: a vehicle (TARC_ARACLOG) or a driver (TARC_SOFOR).</summary>
    Public Sub New(ByVal id As Integer, Optional ByVal modul As ObredexCommon.Obredex.Enums.Design.Moduller = ObredexCommon.Obredex.Enums.Design.Moduller.TaşıtKayıt)
        InitializeComponent()
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Cmd As New SqlCommand
            Cmd.Connection = Baglan
            If modul = ObredexCommon.Obredex.Enums.Design.Moduller.SOFOR_KARTI Then
                ' A driver keeps only its last save and its creation, by user code, in its own row.
                Cmd.CommandText = "SELECT 2 AS ARACLOGKONU,PERSONKULKOD AS ARACLOGKULKOD,'' AS ARACLOGKULADI,PERSONTAR AS ARACLOGTAR FROM " & Islemler.SirketName & "..TARC_SOFOR WITH(NOLOCK) WHERE PERID=@id" & vbCrLf &
                    "UNION ALL SELECT 1,PERILKKULKOD,'',PERILKTAR FROM " & Islemler.SirketName & "..TARC_SOFOR WITH(NOLOCK) WHERE PERID=@id"
            Else
                Cmd.CommandText = "SELECT ARACLOGKONU,ARACLOGKULKOD,ARACLOGKULADI,ARACLOGTAR FROM " & Islemler.SirketName & "..TARC_ARACLOG WITH(NOLOCK) WHERE ARACLOGARACID=@id ORDER BY ARACLOGTAR DESC, ARACLOGID DESC"
            End If
            Cmd.Parameters.AddWithValue("@id", id)
            Dim ham As New DataTable
            Dim da As New SqlDataAdapter(Cmd)
            da.Fill(ham)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()

            ' The grid shows text: the subject as Oluşturma/Güncelleme and the time as dd.MM.yyyy HH:mm.
            Dim dt As New DataTable
            For Each ad As String In {"ARACLOGKONU", "ARACLOGKULKOD", "ARACLOGKULADI", "ARACLOGTAR"}
                dt.Columns.Add(ad, GetType(String))
            Next
            For Each r As DataRow In ham.Rows
                dt.Rows.Add(Konu(r("ARACLOGKONU")), r("ARACLOGKULKOD").ToString.Trim, r("ARACLOGKULADI").ToString.Trim, Tarih(r("ARACLOGTAR")))
            Next
            GridControl1.DataSource = dt
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Shared Function Konu(ByVal v As Object) As String
        Select Case v.ToString.Trim
            Case "1" : Return "Oluşturma"
            Case "2" : Return "Güncelleme"
            Case Else : Return v.ToString.Trim
        End Select
    End Function

    Private Shared Function Tarih(ByVal v As Object) As String
        If IsDBNull(v) Then Return ""
        Dim t As DateTime
        If TypeOf v Is DateTime Then
            t = CDate(v)
        ElseIf Not DateTime.TryParseExact(v.ToString.Trim, {"yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm", "yyyyMMdd"}, CultureInfo.InvariantCulture, DateTimeStyles.None, t) Then
            Return v.ToString.Trim
        End If
        Return t.ToString("dd.MM.yyyy HH:mm")
    End Function

End Class
