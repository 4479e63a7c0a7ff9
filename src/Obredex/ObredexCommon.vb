Imports System.IO
Imports System.Data.SqlClient

Namespace Global.ObredexCommon

    ''' <summary>
    ''' Program-wide settings. The start (Sub Main) sets Command.Connection and the names below
    ''' before any form is built, because the forms copy the connection string in their field
    ''' initializers.
    ''' </summary>
    Public NotInheritable Class Islemler
        Public Shared Command As New SqlCommand
        Public Shared ApplicationName As String = "RenriRen"
        ''' <summary>Database of the fleet tables, used as SirketName & "..TABLO".</summary>
        Public Shared SirketName As String = ""
        ''' <summary>Database of the personnel tables (TIK_PERSONEL).</summary>
        Public Shared IKName As String = ""
        Public Shared KulKod As String = ""
        Public Shared KulAdi As String = ""
        ''' <summary>Folder where the grid layouts of each user are kept.</summary>
        Public Shared LayoutPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "RenriRen", "Layout")

        Private Sub New()
        End Sub
    End Class

End Namespace

Namespace Global.ObredexCommon.Obredex

    ''' <summary>
    ''' Conversions used when storing pictures. Lives under Obredex so that files importing only
    ''' ObredexCommon still reach System.Convert.
    ''' </summary>
    Public Class Convert
        ''' <summary>Returns the picture as PNG bytes, which Image.FromStream reads back.</summary>
        Public Function ImageToData(ByVal image As Image) As Byte()
            If image Is Nothing Then Return Nothing
            Using ms As New MemoryStream
                ' Copied into a new bitmap so that pictures whose source stream is gone, or whose
                ' format has no encoder, can still be written.
                Using bmp As New Bitmap(image)
                    bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                End Using
                Return ms.ToArray()
            End Using
        End Function
    End Class

End Namespace

Namespace Global.ObredexCommon.Obredex.Enums

    Public Class Design
        ''' <summary>Modules whose records the print dialog (FrmListDizaynTip) can print.</summary>
        Public Enum Moduller
            TaşıtKayıt
            SOFOR_KARTI
        End Enum
    End Class

End Namespace

Namespace Global.ObredexCommon.Obredex.Data

    Public Class DataFill
        ''' <summary>
        ''' Fills a table from the command and shows it in the grid. The adapter opens and closes
        ''' the command's connection itself when it is closed.
        ''' </summary>
        Public Shared Sub View(ByVal command As SqlCommand, ByVal grid As DevExpress.XtraGrid.GridControl)
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(command)
                da.Fill(dt)
            End Using
            grid.DataSource = dt
        End Sub
    End Class

End Namespace
