Imports System.Reflection

''' <summary>
''' Kullanıcının yerine geçer: test çalışırken açılan mesaj kutularını, dosya pencerelerini ve
''' diyalog formlarını, verilen cevaplarla sırayla kapatır. Mesaj kutusu sıradaki DialogResult
''' cevabını (yoksa OK), dosya penceresi sıradaki dosya adını, diyalog form sıradaki
''' Action(Of Form) cevabını alır; cevabı verilmemiş diyalog form kapatılır.
''' </summary>
Friend Class Kullanici
    Implements IDisposable

    Private ReadOnly cevaplar As New Queue(Of Object)
    Private ReadOnly gorulen As New HashSet(Of Form)
    Private WithEvents saat As New Timer With {.Interval = 40}
    ''' <summary>Gösterilen mesajların metinleri ve kapatılan formların adları, sırayla.</summary>
    Friend ReadOnly Mesajlar As New List(Of String)

    Sub New(ParamArray cevap() As Object)
        For Each c In cevap
            cevaplar.Enqueue(c)
        Next
        saat.Start()
    End Sub

    Private Function Sirada(Of T)() As Boolean
        Return cevaplar.Count > 0 AndAlso TypeOf cevaplar.Peek() Is T
    End Function

    Private Sub saat_Tick(sender As Object, e As EventArgs) Handles saat.Tick
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse gorulen.Contains(f) Then Continue For
            Select Case f.GetType.Name
                Case "MessageBoxForm"
                    gorulen.Add(f)
                    Mesajlar.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    Dim cevap As DialogResult = If(Sirada(Of DialogResult)(), cevaplar.Dequeue(), DialogResult.OK)
                    f.Controls.OfType(Of Button).First(Function(b) b.Text = cevap.ToString).PerformClick()
                Case "DialogForm"
                    gorulen.Add(f)
                    Dim ad As String = If(Sirada(Of String)(), cevaplar.Dequeue(), Nothing)
                    If ad Is Nothing Then
                        f.Controls.OfType(Of Button).First(Function(b) b.Text = "Cancel").PerformClick()
                    Else
                        Dim etiket = f.Controls.OfType(Of Label).First(Function(l) l.Text = "File name:")
                        f.Controls.OfType(Of ComboBox).First(Function(c) Math.Abs(c.Top - etiket.Top) < etiket.Height).Text = ad
                        f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
                    End If
                Case Else
                    If Not f.Modal Then Continue For
                    gorulen.Add(f)
                    If Sirada(Of Action(Of Form))() Then
                        CType(cevaplar.Dequeue(), Action(Of Form))(f)
                    Else
                        Mesajlar.Add(f.Name)
                        f.Close()
                    End If
            End Select
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        saat.Stop()
        saat.Dispose()
    End Sub
End Class
