Partial Class frm_sofor_karti
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frm_sofor_karti))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKaydetYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.btnListe = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKayitBilgisi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.txtid = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.txtisegiristar = New DevExpress.XtraEditors.DateEdit()
        Me.txtAyrilisTar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtnetmaas = New DevExpress.XtraEditors.TextEdit()
        Me.txtehlcsinif = New DevExpress.XtraEditors.TextEdit()
        Me.txtehlno = New DevExpress.XtraEditors.TextEdit()
        Me.txtehlverildigiyer = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEhlVerilisTar = New DevExpress.XtraEditors.DateEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.txtAdresIlce = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtAdresIl = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtadres1 = New DevExpress.XtraEditors.TextEdit()
        Me.txttelno2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.txttelno1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.txtadres2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.txtkangrubu = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtCinsiyet = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txttcno = New DevExpress.XtraEditors.TextEdit()
        Me.txtdogumyeri = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtdogumtar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmedenihali = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtanaadi = New DevExpress.XtraEditors.TextEdit()
        Me.txtbabaadi = New DevExpress.XtraEditors.TextEdit()
        Me.txtad = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnFotoSil = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFotoEkle = New DevExpress.XtraEditors.SimpleButton()
        Me.txtresim = New DevExpress.XtraEditors.Controls.ImageSlider()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.txtRaporTar = New DevExpress.XtraEditors.DateEdit()
        Me.txtPsikoGecerlilik = New DevExpress.XtraEditors.DateEdit()
        Me.txtsrc = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsrc2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsrcno2 = New DevExpress.XtraEditors.TextEdit()
        Me.chkpsikoteknik = New DevExpress.XtraEditors.CheckEdit()
        Me.txtsrcsertifikano = New DevExpress.XtraEditors.TextEdit()
        Me.txtsrcno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.BarManager1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtid.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.txtisegiristar.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtisegiristar.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAyrilisTar.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAyrilisTar.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtnetmaas.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtehlcsinif.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtehlno.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtehlverildigiyer.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEhlVerilisTar.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEhlVerilisTar.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.XtraTabControl1, ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl5, ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.txtAdresIlce.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdresIl.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtadres1.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttelno2.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttelno1.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtadres2.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtkangrubu.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCinsiyet.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttcno.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtdogumyeri.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtdogumtar.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtdogumtar.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmedenihali.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtanaadi.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtbabaadi.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtad.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtresim, ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl4, ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtRaporTar.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRaporTar.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPsikoGecerlilik.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPsikoGecerlilik.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsrc.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsrc2.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsrcno2.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkpsikoteknik.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsrcsertifikano.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsrcno.Properties, ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKaydet, Me.btnYeni, Me.btnSil, Me.btnKapat, Me.btnListe, Me.btnKayitBilgisi, Me.btnYazdir, Me.btnKaydetYeni})
        Me.BarManager1.MaxItemId = 8
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKaydet, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKaydetYeni, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYeni, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSil, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYazdir, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnListe, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKayitBilgisi, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKapat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.ExpandAnimationDuration = 0
        Me.Bar1.OptionsBar.MinHeight = 35
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnKaydet
        '
        Me.btnKaydet.Caption = "Kaydet"
        Me.btnKaydet.Id = 0
        Me.btnKaydet.ImageOptions.Image = CType(resources.GetObject("btnKaydet.ImageOptions.Image"), Image)
        Me.btnKaydet.ImageOptions.LargeImage = CType(resources.GetObject("btnKaydet.ImageOptions.LargeImage"), Image)
        Me.btnKaydet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(Keys.F2, Keys))
        Me.btnKaydet.Name = "btnKaydet"
        '
        'btnKaydetYeni
        '
        Me.btnKaydetYeni.Caption = "Kaydet && Yeni"
        Me.btnKaydetYeni.Id = 7
        Me.btnKaydetYeni.ImageOptions.Image = CType(resources.GetObject("btnKaydetYeni.ImageOptions.Image"), Image)
        Me.btnKaydetYeni.ImageOptions.LargeImage = CType(resources.GetObject("btnKaydetYeni.ImageOptions.LargeImage"), Image)
        Me.btnKaydetYeni.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Keys.Shift Or Keys.F2), Keys))
        Me.btnKaydetYeni.Name = "btnKaydetYeni"
        '
        'btnYeni
        '
        Me.btnYeni.Caption = "Yeni"
        Me.btnYeni.Id = 1
        Me.btnYeni.ImageOptions.Image = CType(resources.GetObject("btnYeni.ImageOptions.Image"), Image)
        Me.btnYeni.ImageOptions.LargeImage = CType(resources.GetObject("btnYeni.ImageOptions.LargeImage"), Image)
        Me.btnYeni.Name = "btnYeni"
        '
        'btnSil
        '
        Me.btnSil.Caption = "Sil"
        Me.btnSil.Id = 2
        Me.btnSil.ImageOptions.Image = CType(resources.GetObject("btnSil.ImageOptions.Image"), Image)
        Me.btnSil.ImageOptions.LargeImage = CType(resources.GetObject("btnSil.ImageOptions.LargeImage"), Image)
        Me.btnSil.Name = "btnSil"
        '
        'btnYazdir
        '
        Me.btnYazdir.Caption = "Yazdır"
        Me.btnYazdir.Enabled = False
        Me.btnYazdir.Id = 6
        Me.btnYazdir.ImageOptions.Image = CType(resources.GetObject("btnYazdir.ImageOptions.Image"), Image)
        Me.btnYazdir.ImageOptions.LargeImage = CType(resources.GetObject("btnYazdir.ImageOptions.LargeImage"), Image)
        Me.btnYazdir.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Keys.Control Or Keys.P), Keys))
        Me.btnYazdir.Name = "btnYazdir"
        '
        'btnListe
        '
        Me.btnListe.Caption = "Liste"
        Me.btnListe.Id = 4
        Me.btnListe.ImageOptions.Image = CType(resources.GetObject("btnListe.ImageOptions.Image"), Image)
        Me.btnListe.ImageOptions.LargeImage = CType(resources.GetObject("btnListe.ImageOptions.LargeImage"), Image)
        Me.btnListe.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(Keys.F6, Keys))
        Me.btnListe.Name = "btnListe"
        '
        'btnKayitBilgisi
        '
        Me.btnKayitBilgisi.Caption = "Kayıt Bilgisi"
        Me.btnKayitBilgisi.Id = 5
        Me.btnKayitBilgisi.ImageOptions.Image = CType(resources.GetObject("btnKayitBilgisi.ImageOptions.Image"), Image)
        Me.btnKayitBilgisi.ImageOptions.LargeImage = CType(resources.GetObject("btnKayitBilgisi.ImageOptions.LargeImage"), Image)
        Me.btnKayitBilgisi.Name = "btnKayitBilgisi"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.Id = 3
        Me.btnKapat.ImageOptions.Image = CType(resources.GetObject("btnKapat.ImageOptions.Image"), Image)
        Me.btnKapat.ImageOptions.LargeImage = CType(resources.GetObject("btnKapat.ImageOptions.LargeImage"), Image)
        Me.btnKapat.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(Keys.Escape, Keys))
        Me.btnKapat.Name = "btnKapat"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(621, 35)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 434)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(621, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 35)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 399)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(621, 35)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 399)
        '
        'txtid
        '
        Me.txtid.Location = New System.Drawing.Point(67, 213)
        Me.txtid.MenuManager = Me.BarManager1
        Me.txtid.Name = "txtid"
        Me.txtid.Properties.ReadOnly = True
        Me.txtid.Size = New System.Drawing.Size(96, 20)
        Me.txtid.TabIndex = 16
        '
        'GroupControl3
        '
        Me.GroupControl3.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl3.CaptionImageOptions.Image"), Image)
        Me.GroupControl3.Controls.Add(Me.txtisegiristar)
        Me.GroupControl3.Controls.Add(Me.txtAyrilisTar)
        Me.GroupControl3.Controls.Add(Me.LabelControl14)
        Me.GroupControl3.Controls.Add(Me.LabelControl15)
        Me.GroupControl3.Controls.Add(Me.LabelControl16)
        Me.GroupControl3.Controls.Add(Me.txtnetmaas)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 8)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(316, 110)
        Me.GroupControl3.TabIndex = 3
        Me.GroupControl3.Text = "İşyeri Bilgileri"
        '
        'txtisegiristar
        '
        Me.txtisegiristar.EditValue = Nothing
        Me.txtisegiristar.Location = New System.Drawing.Point(129, 30)
        Me.txtisegiristar.Name = "txtisegiristar"
        Me.txtisegiristar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtisegiristar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtisegiristar.Properties.MaskSettings.Set("mask", "d")
        Me.txtisegiristar.Size = New System.Drawing.Size(182, 20)
        Me.txtisegiristar.TabIndex = 1
        '
        'txtAyrilisTar
        '
        Me.txtAyrilisTar.EditValue = Nothing
        Me.txtAyrilisTar.Location = New System.Drawing.Point(129, 57)
        Me.txtAyrilisTar.MenuManager = Me.BarManager1
        Me.txtAyrilisTar.Name = "txtAyrilisTar"
        Me.txtAyrilisTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAyrilisTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAyrilisTar.Properties.MaskSettings.Set("mask", "d")
        Me.txtAyrilisTar.Size = New System.Drawing.Size(182, 20)
        Me.txtAyrilisTar.TabIndex = 1
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(8, 34)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl14.TabIndex = 3
        Me.LabelControl14.Text = "Giriş Tarihi"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(8, 60)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl15.TabIndex = 4
        Me.LabelControl15.Text = "Ayrılış Tarihi"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(8, 86)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl16.TabIndex = 5
        Me.LabelControl16.Text = "Net Maaşı"
        '
        'txtnetmaas
        '
        Me.txtnetmaas.EditValue = "0,00"
        Me.txtnetmaas.EnterMoveNextControl = True
        Me.txtnetmaas.Location = New System.Drawing.Point(129, 83)
        Me.txtnetmaas.Name = "txtnetmaas"
        Me.txtnetmaas.Properties.DisplayFormat.FormatString = "n2"
        Me.txtnetmaas.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtnetmaas.Properties.EditFormat.FormatString = "n2"
        Me.txtnetmaas.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtnetmaas.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtnetmaas.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtnetmaas.Properties.MaskSettings.Set("mask", "n2")
        Me.txtnetmaas.Properties.MaxLength = 18
        Me.txtnetmaas.Properties.NullText = "0"
        Me.txtnetmaas.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtnetmaas.Size = New System.Drawing.Size(182, 20)
        Me.txtnetmaas.TabIndex = 2
        '
        'txtehlcsinif
        '
        Me.txtehlcsinif.EnterMoveNextControl = True
        Me.txtehlcsinif.Location = New System.Drawing.Point(129, 28)
        Me.txtehlcsinif.Name = "txtehlcsinif"
        Me.txtehlcsinif.Properties.MaxLength = 40
        Me.txtehlcsinif.Size = New System.Drawing.Size(182, 20)
        Me.txtehlcsinif.TabIndex = 0
        '
        'txtehlno
        '
        Me.txtehlno.EnterMoveNextControl = True
        Me.txtehlno.Location = New System.Drawing.Point(129, 54)
        Me.txtehlno.Name = "txtehlno"
        Me.txtehlno.Properties.MaxLength = 20
        Me.txtehlno.Size = New System.Drawing.Size(182, 20)
        Me.txtehlno.TabIndex = 1
        '
        'txtehlverildigiyer
        '
        Me.txtehlverildigiyer.EnterMoveNextControl = True
        Me.txtehlverildigiyer.Location = New System.Drawing.Point(129, 80)
        Me.txtehlverildigiyer.Name = "txtehlverildigiyer"
        Me.txtehlverildigiyer.Properties.MaxLength = 40
        Me.txtehlverildigiyer.Size = New System.Drawing.Size(182, 20)
        Me.txtehlverildigiyer.TabIndex = 2
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(12, 110)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl11.TabIndex = 8
        Me.LabelControl11.Text = "Veriliş Tarihi"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(12, 84)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl13.TabIndex = 7
        Me.LabelControl13.Text = "Verildiği Yer"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(12, 58)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl12.TabIndex = 6
        Me.LabelControl12.Text = "Sürücü Belge No"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(12, 32)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl10.TabIndex = 5
        Me.LabelControl10.Text = "Sürücü Belge Sınıfı"
        '
        'txtEhlVerilisTar
        '
        Me.txtEhlVerilisTar.EditValue = Nothing
        Me.txtEhlVerilisTar.Location = New System.Drawing.Point(129, 105)
        Me.txtEhlVerilisTar.Name = "txtEhlVerilisTar"
        Me.txtEhlVerilisTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEhlVerilisTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEhlVerilisTar.Properties.MaskSettings.Set("mask", "d")
        Me.txtEhlVerilisTar.Size = New System.Drawing.Size(182, 20)
        Me.txtEhlVerilisTar.TabIndex = 3
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), Image)
        Me.GroupControl2.Controls.Add(Me.txtEhlVerilisTar)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.LabelControl12)
        Me.GroupControl2.Controls.Add(Me.LabelControl13)
        Me.GroupControl2.Controls.Add(Me.LabelControl11)
        Me.GroupControl2.Controls.Add(Me.txtehlverildigiyer)
        Me.GroupControl2.Controls.Add(Me.txtehlno)
        Me.GroupControl2.Controls.Add(Me.txtehlcsinif)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 124)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(316, 130)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Sürücü Belgesi"
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(3, 216)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl32.TabIndex = 17
        Me.LabelControl32.Text = "Sürücü ID"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 35)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(621, 399)
        Me.XtraTabControl1.TabIndex = 23
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.LabelControl32)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage1.Controls.Add(Me.txtid)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Controls.Add(Me.btnFotoSil)
        Me.XtraTabPage1.Controls.Add(Me.btnFotoEkle)
        Me.XtraTabPage1.Controls.Add(Me.txtresim)
        Me.XtraTabPage1.ImageOptions.Image = My.Resources.Resources.contact_32x32
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(619, 355)
        Me.XtraTabPage1.Text = "Kimlik Bilgileri"
        '
        'GroupControl5
        '
        Me.GroupControl5.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl5.CaptionImageOptions.Image"), Image)
        Me.GroupControl5.Controls.Add(Me.txtAdresIlce)
        Me.GroupControl5.Controls.Add(Me.txtAdresIl)
        Me.GroupControl5.Controls.Add(Me.txtadres1)
        Me.GroupControl5.Controls.Add(Me.txttelno2)
        Me.GroupControl5.Controls.Add(Me.LabelControl30)
        Me.GroupControl5.Controls.Add(Me.LabelControl29)
        Me.GroupControl5.Controls.Add(Me.txttelno1)
        Me.GroupControl5.Controls.Add(Me.LabelControl27)
        Me.GroupControl5.Controls.Add(Me.txtadres2)
        Me.GroupControl5.Controls.Add(Me.LabelControl7)
        Me.GroupControl5.Controls.Add(Me.LabelControl28)
        Me.GroupControl5.Controls.Add(Me.LabelControl8)
        Me.GroupControl5.Location = New System.Drawing.Point(169, 182)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(449, 168)
        Me.GroupControl5.TabIndex = 24
        Me.GroupControl5.Text = "İletişim Bilgileri"
        '
        'txtAdresIlce
        '
        Me.txtAdresIlce.Location = New System.Drawing.Point(302, 83)
        Me.txtAdresIlce.MenuManager = Me.BarManager1
        Me.txtAdresIlce.Name = "txtAdresIlce"
        Me.txtAdresIlce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAdresIlce.Size = New System.Drawing.Size(140, 20)
        Me.txtAdresIlce.TabIndex = 4
        '
        'txtAdresIl
        '
        Me.txtAdresIl.Location = New System.Drawing.Point(111, 83)
        Me.txtAdresIl.MenuManager = Me.BarManager1
        Me.txtAdresIl.Name = "txtAdresIl"
        Me.txtAdresIl.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAdresIl.Size = New System.Drawing.Size(140, 20)
        Me.txtAdresIl.TabIndex = 3
        '
        'txtadres1
        '
        Me.txtadres1.EnterMoveNextControl = True
        Me.txtadres1.Location = New System.Drawing.Point(111, 31)
        Me.txtadres1.Name = "txtadres1"
        Me.txtadres1.Properties.MaxLength = 100
        Me.txtadres1.Size = New System.Drawing.Size(330, 20)
        Me.txtadres1.TabIndex = 0
        '
        'txttelno2
        '
        Me.txttelno2.EnterMoveNextControl = True
        Me.txttelno2.Location = New System.Drawing.Point(111, 135)
        Me.txttelno2.Name = "txttelno2"
        Me.txttelno2.Properties.MaxLength = 100
        Me.txttelno2.Size = New System.Drawing.Size(330, 20)
        Me.txttelno2.TabIndex = 6
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(274, 86)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl30.TabIndex = 15
        Me.LabelControl30.Text = "-"
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(10, 86)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl29.TabIndex = 11
        Me.LabelControl29.Text = "İl / İlçe"
        '
        'txttelno1
        '
        Me.txttelno1.EnterMoveNextControl = True
        Me.txttelno1.Location = New System.Drawing.Point(111, 109)
        Me.txttelno1.Name = "txttelno1"
        Me.txttelno1.Properties.MaxLength = 100
        Me.txttelno1.Size = New System.Drawing.Size(330, 20)
        Me.txttelno1.TabIndex = 5
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(10, 60)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl27.TabIndex = 9
        Me.LabelControl27.Text = "Adres 2"
        '
        'txtadres2
        '
        Me.txtadres2.EnterMoveNextControl = True
        Me.txtadres2.Location = New System.Drawing.Point(111, 57)
        Me.txtadres2.Name = "txtadres2"
        Me.txtadres2.Properties.MaxLength = 100
        Me.txtadres2.Size = New System.Drawing.Size(330, 20)
        Me.txtadres2.TabIndex = 1
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(10, 112)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl7.TabIndex = 12
        Me.LabelControl7.Text = "Tel.No 1"
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(10, 34)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl28.TabIndex = 8
        Me.LabelControl28.Text = "Adres 1"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(10, 138)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl8.TabIndex = 13
        Me.LabelControl8.Text = "Tel.No 2"
        '
        'GroupControl1
        '
        Me.GroupControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), Image)
        Me.GroupControl1.Controls.Add(Me.txtkangrubu)
        Me.GroupControl1.Controls.Add(Me.txtCinsiyet)
        Me.GroupControl1.Controls.Add(Me.LabelControl17)
        Me.GroupControl1.Controls.Add(Me.txttcno)
        Me.GroupControl1.Controls.Add(Me.txtdogumyeri)
        Me.GroupControl1.Controls.Add(Me.txtdogumtar)
        Me.GroupControl1.Controls.Add(Me.LabelControl19)
        Me.GroupControl1.Controls.Add(Me.LabelControl18)
        Me.GroupControl1.Controls.Add(Me.txtmedenihali)
        Me.GroupControl1.Controls.Add(Me.txtanaadi)
        Me.GroupControl1.Controls.Add(Me.txtbabaadi)
        Me.GroupControl1.Controls.Add(Me.txtad)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(169, 8)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(449, 168)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Kimlik Bilgileri"
        '
        'txtkangrubu
        '
        Me.txtkangrubu.EditValue = ""
        Me.txtkangrubu.EnterMoveNextControl = True
        Me.txtkangrubu.Location = New System.Drawing.Point(334, 58)
        Me.txtkangrubu.MenuManager = Me.BarManager1
        Me.txtkangrubu.Name = "txtkangrubu"
        Me.txtkangrubu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 22, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtkangrubu.Properties.Items.AddRange(New Object() {"A Rh+", "A Rh-", "B Rh+", "B Rh-", "0 Rh+", "0 Rh-", "AB Rh+", "AB Rh-"})
        Me.txtkangrubu.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtkangrubu.Size = New System.Drawing.Size(108, 20)
        Me.txtkangrubu.TabIndex = 4
        '
        'txtCinsiyet
        '
        Me.txtCinsiyet.EditValue = "Erkek"
        Me.txtCinsiyet.EnterMoveNextControl = True
        Me.txtCinsiyet.Location = New System.Drawing.Point(334, 108)
        Me.txtCinsiyet.Name = "txtCinsiyet"
        Me.txtCinsiyet.Properties.Columns = 2
        Me.txtCinsiyet.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Erkek", "Erkek", True, Nothing, "Erkek"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Kadın", "Kadın", True, Nothing, "Kadın")})
        Me.txtCinsiyet.Size = New System.Drawing.Size(108, 24)
        Me.txtCinsiyet.TabIndex = 17
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(266, 61)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl17.TabIndex = 9
        Me.LabelControl17.Text = "Kan Grubu"
        '
        'txttcno
        '
        Me.txttcno.EditValue = ""
        Me.txttcno.EnterMoveNextControl = True
        Me.txttcno.Location = New System.Drawing.Point(111, 58)
        Me.txttcno.Name = "txttcno"
        Me.txttcno.Properties.DisplayFormat.FormatString = "\d\d\d \d\d\d \d\d\d\d\d"
        Me.txttcno.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txttcno.Properties.EditFormat.FormatString = "\d\d\d \d\d\d \d\d\d\d\d"
        Me.txttcno.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txttcno.Properties.Mask.BeepOnError = True
        Me.txttcno.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txttcno.Properties.MaskSettings.Set("mask", "\d\d\d\d\d\d\d\d\d\d\d")
        Me.txttcno.Size = New System.Drawing.Size(140, 20)
        Me.txttcno.TabIndex = 1
        '
        'txtdogumyeri
        '
        Me.txtdogumyeri.EditValue = " "
        Me.txtdogumyeri.Location = New System.Drawing.Point(111, 84)
        Me.txtdogumyeri.MenuManager = Me.BarManager1
        Me.txtdogumyeri.Name = "txtdogumyeri"
        Me.txtdogumyeri.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtdogumyeri.Size = New System.Drawing.Size(140, 20)
        Me.txtdogumyeri.TabIndex = 2
        '
        'txtdogumtar
        '
        Me.txtdogumtar.EditValue = Nothing
        Me.txtdogumtar.Location = New System.Drawing.Point(334, 84)
        Me.txtdogumtar.MenuManager = Me.BarManager1
        Me.txtdogumtar.Name = "txtdogumtar"
        Me.txtdogumtar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtdogumtar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtdogumtar.Properties.MaskSettings.Set("mask", "d")
        Me.txtdogumtar.Size = New System.Drawing.Size(108, 20)
        Me.txtdogumtar.TabIndex = 3
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(266, 139)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl19.TabIndex = 15
        Me.LabelControl19.Text = "Medeni Hali"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(266, 113)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl18.TabIndex = 14
        Me.LabelControl18.Text = "Cinsiyeti"
        '
        'txtmedenihali
        '
        Me.txtmedenihali.EditValue = ""
        Me.txtmedenihali.EnterMoveNextControl = True
        Me.txtmedenihali.Location = New System.Drawing.Point(334, 136)
        Me.txtmedenihali.Name = "txtmedenihali"
        Me.txtmedenihali.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 22, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtmedenihali.Properties.Items.AddRange(New Object() {"Evli", "Bekar"})
        Me.txtmedenihali.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtmedenihali.Size = New System.Drawing.Size(108, 20)
        Me.txtmedenihali.TabIndex = 7
        '
        'txtanaadi
        '
        Me.txtanaadi.EnterMoveNextControl = True
        Me.txtanaadi.Location = New System.Drawing.Point(111, 136)
        Me.txtanaadi.Name = "txtanaadi"
        Me.txtanaadi.Properties.MaxLength = 40
        Me.txtanaadi.Size = New System.Drawing.Size(140, 20)
        Me.txtanaadi.TabIndex = 6
        '
        'txtbabaadi
        '
        Me.txtbabaadi.EnterMoveNextControl = True
        Me.txtbabaadi.Location = New System.Drawing.Point(111, 110)
        Me.txtbabaadi.Name = "txtbabaadi"
        Me.txtbabaadi.Properties.MaxLength = 40
        Me.txtbabaadi.Size = New System.Drawing.Size(140, 20)
        Me.txtbabaadi.TabIndex = 4
        '
        'txtad
        '
        Me.txtad.EnterMoveNextControl = True
        Me.txtad.Location = New System.Drawing.Point(114, 32)
        Me.txtad.Name = "txtad"
        Me.txtad.Properties.MaxLength = 120
        Me.txtad.Size = New System.Drawing.Size(330, 20)
        Me.txtad.TabIndex = 0
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(13, 87)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl6.TabIndex = 10
        Me.LabelControl6.Text = "Doğum Yeri"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(13, 139)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl5.TabIndex = 12
        Me.LabelControl5.Text = "Anne Adı"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(13, 113)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl4.TabIndex = 11
        Me.LabelControl4.Text = "Baba Adı"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(266, 87)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl3.TabIndex = 13
        Me.LabelControl3.Text = "Doğum Tarihi"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(13, 61)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "Tc Kimlik No"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(13, 35)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl1.TabIndex = 8
        Me.LabelControl1.Text = "Şoför Adı ve Soyadı"
        '
        'btnFotoSil
        '
        Me.btnFotoSil.ImageOptions.Image = CType(resources.GetObject("btnFotoSil.ImageOptions.Image"), Image)
        Me.btnFotoSil.Location = New System.Drawing.Point(88, 175)
        Me.btnFotoSil.Name = "btnFotoSil"
        Me.btnFotoSil.Size = New System.Drawing.Size(75, 26)
        Me.btnFotoSil.TabIndex = 22
        Me.btnFotoSil.Text = "Sil"
        '
        'btnFotoEkle
        '
        Me.btnFotoEkle.ImageOptions.Image = CType(resources.GetObject("btnFotoEkle.ImageOptions.Image"), Image)
        Me.btnFotoEkle.Location = New System.Drawing.Point(3, 175)
        Me.btnFotoEkle.Name = "btnFotoEkle"
        Me.btnFotoEkle.Size = New System.Drawing.Size(75, 26)
        Me.btnFotoEkle.TabIndex = 21
        Me.btnFotoEkle.Text = "Ekle"
        '
        'txtresim
        '
        Me.txtresim.Appearance.BackColor = System.Drawing.Color.White
        Me.txtresim.Appearance.Options.UseBackColor = True
        Me.txtresim.LayoutMode = DevExpress.Utils.Drawing.ImageLayoutMode.Default
        Me.txtresim.Location = New System.Drawing.Point(3, 8)
        Me.txtresim.Name = "txtresim"
        Me.txtresim.Size = New System.Drawing.Size(160, 160)
        Me.txtresim.TabIndex = 20
        Me.txtresim.Text = "ımageSlider1"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage2.ImageOptions.Image = My.Resources.Resources.othercharts_32x32
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(619, 355)
        Me.XtraTabPage2.Text = "Diğer Bilgiler"
        '
        'GroupControl4
        '
        Me.GroupControl4.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl4.CaptionImageOptions.Image"), Image)
        Me.GroupControl4.Controls.Add(Me.txtRaporTar)
        Me.GroupControl4.Controls.Add(Me.txtPsikoGecerlilik)
        Me.GroupControl4.Controls.Add(Me.txtsrc)
        Me.GroupControl4.Controls.Add(Me.LabelControl23)
        Me.GroupControl4.Controls.Add(Me.LabelControl31)
        Me.GroupControl4.Controls.Add(Me.LabelControl24)
        Me.GroupControl4.Controls.Add(Me.txtsrc2)
        Me.GroupControl4.Controls.Add(Me.LabelControl22)
        Me.GroupControl4.Controls.Add(Me.LabelControl20)
        Me.GroupControl4.Controls.Add(Me.LabelControl21)
        Me.GroupControl4.Controls.Add(Me.txtsrcno2)
        Me.GroupControl4.Controls.Add(Me.chkpsikoteknik)
        Me.GroupControl4.Controls.Add(Me.txtsrcsertifikano)
        Me.GroupControl4.Controls.Add(Me.txtsrcno)
        Me.GroupControl4.Controls.Add(Me.LabelControl25)
        Me.GroupControl4.Location = New System.Drawing.Point(325, 8)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(243, 190)
        Me.GroupControl4.TabIndex = 4
        Me.GroupControl4.Text = "Diğer Bilgiler"
        '
        'txtRaporTar
        '
        Me.txtRaporTar.EditValue = Nothing
        Me.txtRaporTar.Location = New System.Drawing.Point(128, 157)
        Me.txtRaporTar.Name = "txtRaporTar"
        Me.txtRaporTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtRaporTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtRaporTar.Properties.MaskSettings.Set("mask", "d")
        Me.txtRaporTar.Size = New System.Drawing.Size(107, 20)
        Me.txtRaporTar.TabIndex = 7
        '
        'txtPsikoGecerlilik
        '
        Me.txtPsikoGecerlilik.EditValue = Nothing
        Me.txtPsikoGecerlilik.Location = New System.Drawing.Point(127, 105)
        Me.txtPsikoGecerlilik.Name = "txtPsikoGecerlilik"
        Me.txtPsikoGecerlilik.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPsikoGecerlilik.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPsikoGecerlilik.Properties.MaskSettings.Set("mask", "d")
        Me.txtPsikoGecerlilik.Size = New System.Drawing.Size(107, 20)
        Me.txtPsikoGecerlilik.TabIndex = 5
        '
        'txtsrc
        '
        Me.txtsrc.EditValue = ""
        Me.txtsrc.EnterMoveNextControl = True
        Me.txtsrc.Location = New System.Drawing.Point(49, 26)
        Me.txtsrc.Name = "txtsrc"
        Me.txtsrc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 22, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtsrc.Properties.Items.AddRange(New Object() {"SRC 1", "SRC 2", "SRC 3", "SRC 4", "SRC 5", "SRC 6"})
        Me.txtsrc.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtsrc.Size = New System.Drawing.Size(69, 20)
        Me.txtsrc.TabIndex = 0
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(129, 55)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl23.TabIndex = 11
        Me.LabelControl23.Text = "No"
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(18, 162)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl31.TabIndex = 14
        Me.LabelControl31.Text = "Rapor Bitiş Tarihi"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(18, 109)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl24.TabIndex = 12
        Me.LabelControl24.Text = "Geçerlilik Tarihi"
        '
        'txtsrc2
        '
        Me.txtsrc2.EditValue = ""
        Me.txtsrc2.EnterMoveNextControl = True
        Me.txtsrc2.Location = New System.Drawing.Point(49, 52)
        Me.txtsrc2.Name = "txtsrc2"
        Me.txtsrc2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 22, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtsrc2.Properties.Items.AddRange(New Object() {"SRC 1", "SRC 2", "SRC 3", "SRC 4", "SRC 5", "SRC 6"})
        Me.txtsrc2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtsrc2.Size = New System.Drawing.Size(69, 20)
        Me.txtsrc2.TabIndex = 2
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(129, 29)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl22.TabIndex = 10
        Me.LabelControl22.Text = "No"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(18, 31)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl20.TabIndex = 8
        Me.LabelControl20.Text = "SRC"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(18, 57)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl21.TabIndex = 9
        Me.LabelControl21.Text = "SRC"
        '
        'txtsrcno2
        '
        Me.txtsrcno2.EnterMoveNextControl = True
        Me.txtsrcno2.Location = New System.Drawing.Point(151, 52)
        Me.txtsrcno2.Name = "txtsrcno2"
        Me.txtsrcno2.Size = New System.Drawing.Size(84, 20)
        Me.txtsrcno2.TabIndex = 3
        '
        'chkpsikoteknik
        '
        Me.chkpsikoteknik.EnterMoveNextControl = True
        Me.chkpsikoteknik.Location = New System.Drawing.Point(15, 81)
        Me.chkpsikoteknik.Name = "chkpsikoteknik"
        Me.chkpsikoteknik.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.chkpsikoteknik.Properties.Caption = "Psikoteknik Belgesi Var"
        Me.chkpsikoteknik.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkpsikoteknik.Size = New System.Drawing.Size(130, 20)
        Me.chkpsikoteknik.TabIndex = 4
        '
        'txtsrcsertifikano
        '
        Me.txtsrcsertifikano.EnterMoveNextControl = True
        Me.txtsrcsertifikano.Location = New System.Drawing.Point(128, 131)
        Me.txtsrcsertifikano.Name = "txtsrcsertifikano"
        Me.txtsrcsertifikano.Properties.MaxLength = 40
        Me.txtsrcsertifikano.Size = New System.Drawing.Size(106, 20)
        Me.txtsrcsertifikano.TabIndex = 6
        '
        'txtsrcno
        '
        Me.txtsrcno.EnterMoveNextControl = True
        Me.txtsrcno.Location = New System.Drawing.Point(151, 26)
        Me.txtsrcno.Name = "txtsrcno"
        Me.txtsrcno.Size = New System.Drawing.Size(84, 20)
        Me.txtsrcno.TabIndex = 1
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(17, 136)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl25.TabIndex = 13
        Me.LabelControl25.Text = "Sertifika No"
        '
        'frm_sofor_karti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(621, 434)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("frm_sofor_karti.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_sofor_karti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Şoför Kartı"
        CType(Me.BarManager1, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtid.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.txtisegiristar.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtisegiristar.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAyrilisTar.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAyrilisTar.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtnetmaas.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtehlcsinif.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtehlno.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtehlverildigiyer.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEhlVerilisTar.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEhlVerilisTar.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.XtraTabControl1, ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.GroupControl5, ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.txtAdresIlce.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdresIl.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtadres1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttelno2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttelno1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtadres2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtkangrubu.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCinsiyet.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttcno.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtdogumyeri.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtdogumtar.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtdogumtar.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmedenihali.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtanaadi.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtbabaadi.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtad.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtresim, ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl4, ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.txtRaporTar.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRaporTar.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPsikoGecerlilik.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPsikoGecerlilik.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsrc.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsrc2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsrcno2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkpsikoteknik.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsrcsertifikano.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsrcno.Properties, ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
