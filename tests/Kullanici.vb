Imports System.Reflection

''' <summary>
''' Kullanıcının yerine geçer: test çalışırken açılan mesaj kutularını, dosya pencerelerini ve
''' diyalog formlarını, verilen cevaplarla sırayla kapatır. Mesaj kutusu sıradaki DialogResult
''' cevabını (yoksa OK), dosya penceresi sıradaki dosya adını, diyalog form sıradaki
''' Action(Of Form) cevabını alır; cevabı verilmemiş diyalog form kapatılır. Cevap, saatin
''' işi bittikten sonra (BeginInvoke) verilir: cevabın açtığı yeni bir mesaj kutusu (ör. dosya
''' penceresinin "üzerine yazılsın mı" sorusu) da böylece cevaplanır. 15 saniyede kapanmayan
''' pencere kapatılır ve Mesajlar'a "Kapanmadı: ..." yazılır; test asılı kalmaz.
''' </summary>
Friend Class Kullanici
    Implements IDisposable

    Private ReadOnly cevaplar As New Queue(Of Object)
    Private ReadOnly gorulen As New Dictionary(Of Form, Date)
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
            If Not f.Visible Then Continue For
            If gorulen.ContainsKey(f) Then
                If Date.Now - gorulen(f) > TimeSpan.FromSeconds(15) Then
                    gorulen(f) = Date.MaxValue.AddDays(-1)
                    Mesajlar.Add("Kapanmadı: " & f.GetType.Name & " " & f.Text)
                    f.Close()
                End If
                Continue For
            End If
            Dim form = f
            Select Case f.GetType.Name
                Case "MessageBoxForm"
                    gorulen(f) = Date.Now
                    Mesajlar.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    Dim cevap As DialogResult = If(Sirada(Of DialogResult)(), cevaplar.Dequeue(), DialogResult.OK)
                    Dim dugme = f.Controls.OfType(Of Button).First(Function(b) b.Text = cevap.ToString)
                    f.BeginInvoke(New Action(AddressOf dugme.PerformClick))
                Case "DialogForm"
                    gorulen(f) = Date.Now
                    Dim ad As String = If(Sirada(Of String)(), cevaplar.Dequeue(), Nothing)
                    If ad Is Nothing Then
                        Dim iptal = f.Controls.OfType(Of Button).First(Function(b) b.Text = "Cancel")
                        f.BeginInvoke(New Action(AddressOf iptal.PerformClick))
                    Else
                        ' Dosya adı kutusu yazılabilen kutudur; dosya türü ve klasör kutuları listedir.
                        ' Birden çok dosya tırnak içinde, boşlukla ayrılarak yazılır: "a.png" "b.png".
                        Dim kutu = f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                        Dim ac = f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" Or b.Text = "Save")
                        f.BeginInvoke(New Action(Sub()
                                                     kutu.Text = ad
                                                     ac.PerformClick()
                                                 End Sub))
                    End If
                Case Else
                    If Not f.Modal Then Continue For
                    gorulen(f) = Date.Now
                    If Sirada(Of Action(Of Form))() Then
                        Dim cevap = CType(cevaplar.Dequeue(), Action(Of Form))
                        f.BeginInvoke(New Action(Sub() cevap(form)))
                    Else
                        Mesajlar.Add(f.Name)
                        f.BeginInvoke(New Action(AddressOf form.Close))
                    End If
            End Select
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        saat.Stop()
        saat.Dispose()
    End Sub
End Class
