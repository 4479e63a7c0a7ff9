Partial Class frm_arac
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.btnKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKaydetYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSil = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarLargeButtonItem1 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem2 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem4 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.XtraTabControl_arac = New DevExpress.XtraTab.XtraTabControl()
        Me.sayfa_info = New DevExpress.XtraTab.XtraTabPage()
        Me.sayfa_sigorta = New DevExpress.XtraTab.XtraTabPage()
        Me.sayfa_mtv = New DevExpress.XtraTab.XtraTabPage()
        Me.sayfa_ceza = New DevExpress.XtraTab.XtraTabPage()
        Me.sayfa_tuv = New DevExpress.XtraTab.XtraTabPage()
        Me.sayfa_bakim = New DevExpress.XtraTab.XtraTabPage()
        Me.sayfa_sefer = New DevExpress.XtraTab.XtraTabPage()
        Me.sayfa_not = New DevExpress.XtraTab.XtraTabPage()
        Me.sayfa_Dokuman = New DevExpress.XtraTab.XtraTabPage()
        Me.sayfa_EksozMuayene = New DevExpress.XtraTab.XtraTabPage()
        Me.sayfa_tasimaizinBelgesi = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl16 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtaraccinsi = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtplaka = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmarka = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txttip = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmodel = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtyakitturu = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl67 = New DevExpress.XtraEditors.LabelControl()
        Me.txtvites = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txthgsno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtdemirbasno = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtdurum = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl79 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOzkod1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl80 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOzkod2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl81 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOzkod3 = New DevExpress.XtraEditors.ButtonEdit()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatcarunvan = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatyetkili = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatcepno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsattelefon = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatfax = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatadres = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatalinmatar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatevrakno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatfiyat = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatekmasraf = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatgarantibaslangic = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatgarantibitis = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatbaslangickm = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatkmbaslangictar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsatnot = New DevExpress.XtraEditors.MemoEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhveridigitar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhverildigiyer = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhtescilno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhtesciltar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhmotorno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhsasino = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruharactipi = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhilkmuayenetar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhuretim = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhkullanimturu = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhkullanimamaci = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhserino = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhdaire = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhtrafikcikis = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhnetagirlik = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhazamiyuk = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.txtruhromorkagirlik = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl17 = New DevExpress.XtraEditors.GroupControl()
        Me.txtresim = New DevExpress.XtraEditors.Controls.ImageSlider()
        Me.btnFotoEkle = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFotoSil = New DevExpress.XtraEditors.SimpleButton()
        Me.txtid = New DevExpress.XtraEditors.TextEdit()
        Me.txtbekle = New DevExpress.XtraEditors.TextEdit()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Bar5 = New DevExpress.XtraBars.Bar()
        Me.StandaloneBarDockControl4 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.btnSigortaKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSigortaYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSigortaSil = New DevExpress.XtraBars.BarButtonItem()
        Me.GroupControl15 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsigortatip = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsigortabaslangic = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsigortabitis = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsigortafirma = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsigortapoliceno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsigortatutar = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsigortaaciklama = New DevExpress.XtraEditors.MemoEdit()
        Me.txtsigortaid = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Bar6 = New DevExpress.XtraBars.Bar()
        Me.StandaloneBarDockControl5 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.BarButtonItem38 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem39 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem40 = New DevExpress.XtraBars.BarButtonItem()
        Me.GroupControl18 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmtvyil = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmtvtipi = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmtvtutar = New DevExpress.XtraEditors.TextEdit()
        Me.chkmtvodendi = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmtvodemetip = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmtvaciklama = New DevExpress.XtraEditors.MemoEdit()
        Me.txtmtvid = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl11 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.StandaloneBarDockControl1 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.btnCezaKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCezaYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCezaSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCezaYazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl54 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcezatar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl55 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcezatebligtar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl56 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcezano = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl57 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcezatutar = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl58 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcezasurucu = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl59 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcezamaddeleri = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl60 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcezamaddeaciklama = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl65 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcezaaciklama = New DevExpress.XtraEditors.MemoEdit()
        Me.chkcezaodendi = New DevExpress.XtraEditors.CheckEdit()
        Me.cezapanel = New System.Windows.Forms.Panel()
        Me.LabelControl61 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcezaodemetar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl62 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcezaodemeno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl63 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcezaodemeturu = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl64 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcezaodenentutar = New DevExpress.XtraEditors.TextEdit()
        Me.txtcezaid = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl12 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl3 = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.StandaloneBarDockControl2 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.btnMuayeneKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMuayeneYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMuayeneSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMuayeneYazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl68 = New DevExpress.XtraEditors.LabelControl()
        Me.txttuvtar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl69 = New DevExpress.XtraEditors.LabelControl()
        Me.txttuvbitistar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl70 = New DevExpress.XtraEditors.LabelControl()
        Me.txttuvtutar = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl71 = New DevExpress.XtraEditors.LabelControl()
        Me.txttuvkusur = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl72 = New DevExpress.XtraEditors.LabelControl()
        Me.txttuvsonuc = New DevExpress.XtraEditors.MemoEdit()
        Me.txttuvid = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl13 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl5 = New DevExpress.XtraGrid.GridControl()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn33 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn34 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn35 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn36 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn37 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Bar4 = New DevExpress.XtraBars.Bar()
        Me.StandaloneBarDockControl3 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.btnBakimKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBakimYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBakimSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBakimYazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl73 = New DevExpress.XtraEditors.LabelControl()
        Me.txtbakimtar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl74 = New DevExpress.XtraEditors.LabelControl()
        Me.txtbakimevrakno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl75 = New DevExpress.XtraEditors.LabelControl()
        Me.txtbakimcarkod = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl76 = New DevExpress.XtraEditors.LabelControl()
        Me.txtbakimcarunvan = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl77 = New DevExpress.XtraEditors.LabelControl()
        Me.txtbakimkm = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl78 = New DevExpress.XtraEditors.LabelControl()
        Me.txtbakimaciklama = New DevExpress.XtraEditors.MemoEdit()
        Me.txtbakimid = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.secbakimmastip = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridControl6 = New DevExpress.XtraGrid.GridControl()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn38 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn39 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn40 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GroupControl14 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl7 = New DevExpress.XtraGrid.GridControl()
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn41 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn42 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn43 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn44 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn45 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn46 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Bar7 = New DevExpress.XtraBars.Bar()
        Me.StandaloneBarDockControl6 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.btnSeferKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeferYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeferSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeferYazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.GroupControl21 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl84 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSeferPlaka = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl85 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCikisTar = New DevExpress.XtraEditors.DateEdit()
        Me.txtCikisSaat = New DevExpress.XtraEditors.TimeEdit()
        Me.LabelControl86 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCikisKm = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl87 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDonusTar = New DevExpress.XtraEditors.DateEdit()
        Me.txtDonusSaat = New DevExpress.XtraEditors.TimeEdit()
        Me.LabelControl88 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDonusKm = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl89 = New DevExpress.XtraEditors.LabelControl()
        Me.txtToplamKm = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl90 = New DevExpress.XtraEditors.LabelControl()
        Me.txtToplamSure = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl91 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGorevYeri = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl92 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGorevlendiren = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl93 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGorevli = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtseferid = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl23 = New DevExpress.XtraEditors.GroupControl()
        Me.txtAciklama = New DevExpress.XtraEditors.MemoEdit()
        Me.GroupControl22 = New DevExpress.XtraEditors.GroupControl()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.GrdCntrlSfrBilgileri = New DevExpress.XtraGrid.GridControl()
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn47 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn48 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn49 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn50 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn51 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn52 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn53 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn54 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn55 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn56 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn57 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn58 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn59 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtnot = New DevExpress.XtraEditors.MemoEdit()
        Me.GridControl4 = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SuspendLayout()
        '
        'btnKaydet
        '
        Me.btnKaydet.Caption = "Kaydet"
        Me.btnKaydet.Id = 1
        Me.btnKaydet.Name = "btnKaydet"
        '
        'btnKaydetYeni
        '
        Me.btnKaydetYeni.Caption = "Kaydet && Yeni"
        Me.btnKaydetYeni.Id = 2
        Me.btnKaydetYeni.Name = "btnKaydetYeni"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Yeni"
        Me.BarButtonItem1.Id = 3
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'btnSil
        '
        Me.btnSil.Caption = "Sil"
        Me.btnSil.Id = 4
        Me.btnSil.Name = "btnSil"
        Me.btnSil.Enabled = False
        '
        'BarButtonItem19
        '
        Me.BarButtonItem19.Caption = "Liste"
        Me.BarButtonItem19.Id = 5
        Me.BarButtonItem19.Name = "BarButtonItem19"
        '
        'BarButtonItem20
        '
        Me.BarButtonItem20.Caption = "Kayıt Bilgisi"
        Me.BarButtonItem20.Id = 6
        Me.BarButtonItem20.Name = "BarButtonItem20"
        Me.BarButtonItem20.Enabled = False
        '
        'btnYazdir
        '
        Me.btnYazdir.Caption = "Yazdır"
        Me.btnYazdir.Id = 7
        Me.btnYazdir.Name = "btnYazdir"
        Me.btnYazdir.Enabled = False
        '
        'BarButtonItem21
        '
        Me.BarButtonItem21.Caption = "Kapat"
        Me.BarButtonItem21.Id = 8
        Me.BarButtonItem21.Name = "BarButtonItem21"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Tümünü Seç"
        Me.BarButtonItem4.Id = 9
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Kopyala"
        Me.BarButtonItem6.Id = 10
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem22
        '
        Me.BarButtonItem22.Caption = "Kes"
        Me.BarButtonItem22.Id = 11
        Me.BarButtonItem22.Name = "BarButtonItem22"
        '
        'BarButtonItem23
        '
        Me.BarButtonItem23.Caption = "Yapıştır"
        Me.BarButtonItem23.Id = 12
        Me.BarButtonItem23.Name = "BarButtonItem23"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Dosyadan Yükle"
        Me.BarButtonItem2.Id = 13
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Dosyaya Kaydet"
        Me.BarButtonItem3.Id = 14
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem24
        '
        Me.BarButtonItem24.Caption = "Temizle"
        Me.BarButtonItem24.Id = 15
        Me.BarButtonItem24.Name = "BarButtonItem24"
        '
        'BarLargeButtonItem1
        '
        Me.BarLargeButtonItem1.Caption = "İlk"
        Me.BarLargeButtonItem1.Id = 16
        Me.BarLargeButtonItem1.Name = "BarLargeButtonItem1"
        '
        'BarLargeButtonItem2
        '
        Me.BarLargeButtonItem2.Caption = "Önceki"
        Me.BarLargeButtonItem2.Id = 17
        Me.BarLargeButtonItem2.Name = "BarLargeButtonItem2"
        '
        'BarLargeButtonItem3
        '
        Me.BarLargeButtonItem3.Caption = "Sonraki"
        Me.BarLargeButtonItem3.Id = 18
        Me.BarLargeButtonItem3.Name = "BarLargeButtonItem3"
        '
        'BarLargeButtonItem4
        '
        Me.BarLargeButtonItem4.Caption = "Son"
        Me.BarLargeButtonItem4.Id = 19
        Me.BarLargeButtonItem4.Name = "BarLargeButtonItem4"
        '
        'GroupControl16
        '
        Me.GroupControl16.Location = New System.Drawing.Point(5, 5)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(340, 420)
        Me.GroupControl16.Text = "Genel Bilgiler"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Text = "Araç Cinsi"
        '
        'txtaraccinsi
        '
        Me.txtaraccinsi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtaraccinsi.Properties.Items.AddRange(New Object() {"Otomobil", "Kamyonet", "Kamyon", "Minibüs", "Otobüs", "Çekici", "Motosiklet", "İş Makinesi"})
        Me.txtaraccinsi.Location = New System.Drawing.Point(118, 28)
        Me.txtaraccinsi.Name = "txtaraccinsi"
        Me.txtaraccinsi.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Text = "Plaka"
        '
        'txtplaka
        '
        Me.txtplaka.Location = New System.Drawing.Point(118, 54)
        Me.txtplaka.Name = "txtplaka"
        Me.txtplaka.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(8, 83)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Text = "Marka"
        '
        'txtmarka
        '
        Me.txtmarka.Properties.Items.AddRange(New Object() {"Ford", "Renault", "Fiat", "Mercedes-Benz", "Volkswagen", "Toyota", "Hyundai", "Isuzu"})
        Me.txtmarka.Location = New System.Drawing.Point(118, 80)
        Me.txtmarka.Name = "txtmarka"
        Me.txtmarka.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(8, 109)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Text = "Model"
        '
        'txttip
        '
        Me.txttip.Location = New System.Drawing.Point(118, 106)
        Me.txttip.Name = "txttip"
        Me.txttip.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(8, 135)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Text = "Model Yılı"
        '
        'txtmodel
        '
        Me.txtmodel.Location = New System.Drawing.Point(118, 132)
        Me.txtmodel.Name = "txtmodel"
        Me.txtmodel.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(8, 161)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Text = "Yakıt Türü"
        '
        'txtyakitturu
        '
        Me.txtyakitturu.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtyakitturu.Properties.Items.AddRange(New Object() {"Benzin", "Dizel", "LPG", "Benzin + LPG", "Elektrik", "Hibrit"})
        Me.txtyakitturu.Location = New System.Drawing.Point(118, 158)
        Me.txtyakitturu.Name = "txtyakitturu"
        Me.txtyakitturu.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl67
        '
        Me.LabelControl67.Location = New System.Drawing.Point(8, 187)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Text = "Vites"
        '
        'txtvites
        '
        Me.txtvites.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtvites.Properties.Items.AddRange(New Object() {"Manuel", "Otomatik", "Yarı Otomatik"})
        Me.txtvites.Location = New System.Drawing.Point(118, 184)
        Me.txtvites.Name = "txtvites"
        Me.txtvites.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(8, 213)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Text = "HGS No"
        '
        'txthgsno
        '
        Me.txthgsno.Location = New System.Drawing.Point(118, 210)
        Me.txthgsno.Name = "txthgsno"
        Me.txthgsno.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(8, 239)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Text = "Demirbaş No"
        '
        'txtdemirbasno
        '
        Me.txtdemirbasno.Location = New System.Drawing.Point(118, 236)
        Me.txtdemirbasno.Name = "txtdemirbasno"
        Me.txtdemirbasno.Size = New System.Drawing.Size(200, 20)
        Me.txtdemirbasno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(8, 265)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Text = "Durumu"
        '
        'txtdurum
        '
        Me.txtdurum.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtdurum.Properties.Items.AddRange(New Object() {"Aktif", "Satıldı", "Serviste", "Hurda"})
        Me.txtdurum.Location = New System.Drawing.Point(118, 262)
        Me.txtdurum.Name = "txtdurum"
        Me.txtdurum.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl79
        '
        Me.LabelControl79.Location = New System.Drawing.Point(8, 291)
        Me.LabelControl79.Name = "LabelControl79"
        Me.LabelControl79.Text = "Özel Kod 1"
        '
        'txtOzkod1
        '
        Me.txtOzkod1.Location = New System.Drawing.Point(118, 288)
        Me.txtOzkod1.Name = "txtOzkod1"
        Me.txtOzkod1.Size = New System.Drawing.Size(200, 20)
        Me.txtOzkod1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'LabelControl80
        '
        Me.LabelControl80.Location = New System.Drawing.Point(8, 317)
        Me.LabelControl80.Name = "LabelControl80"
        Me.LabelControl80.Text = "Özel Kod 2"
        '
        'txtOzkod2
        '
        Me.txtOzkod2.Location = New System.Drawing.Point(118, 314)
        Me.txtOzkod2.Name = "txtOzkod2"
        Me.txtOzkod2.Size = New System.Drawing.Size(200, 20)
        Me.txtOzkod2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'LabelControl81
        '
        Me.LabelControl81.Location = New System.Drawing.Point(8, 343)
        Me.LabelControl81.Name = "LabelControl81"
        Me.LabelControl81.Text = "Özel Kod 3"
        '
        'txtOzkod3
        '
        Me.txtOzkod3.Location = New System.Drawing.Point(118, 340)
        Me.txtOzkod3.Name = "txtOzkod3"
        Me.txtOzkod3.Size = New System.Drawing.Size(200, 20)
        Me.txtOzkod3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(118, 370)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(200, 24)
        Me.SimpleButton2.Text = "Yeni Şoför Kartı"
        '
        'GroupControl1
        '
        Me.GroupControl1.Location = New System.Drawing.Point(350, 5)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(340, 560)
        Me.GroupControl1.Text = "Satın Alma Bilgileri"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Text = "Satıcı Ünvanı"
        '
        'txtsatcarunvan
        '
        Me.txtsatcarunvan.Location = New System.Drawing.Point(118, 28)
        Me.txtsatcarunvan.Name = "txtsatcarunvan"
        Me.txtsatcarunvan.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Text = "Yetkili"
        '
        'txtsatyetkili
        '
        Me.txtsatyetkili.Location = New System.Drawing.Point(118, 54)
        Me.txtsatyetkili.Name = "txtsatyetkili"
        Me.txtsatyetkili.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(8, 83)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Text = "Cep Telefonu"
        '
        'txtsatcepno
        '
        Me.txtsatcepno.Location = New System.Drawing.Point(118, 80)
        Me.txtsatcepno.Name = "txtsatcepno"
        Me.txtsatcepno.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(8, 109)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Text = "Telefon"
        '
        'txtsattelefon
        '
        Me.txtsattelefon.Location = New System.Drawing.Point(118, 106)
        Me.txtsattelefon.Name = "txtsattelefon"
        Me.txtsattelefon.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(8, 135)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Text = "Faks"
        '
        'txtsatfax
        '
        Me.txtsatfax.Location = New System.Drawing.Point(118, 132)
        Me.txtsatfax.Name = "txtsatfax"
        Me.txtsatfax.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(8, 161)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Text = "Adres"
        '
        'txtsatadres
        '
        Me.txtsatadres.Location = New System.Drawing.Point(118, 158)
        Me.txtsatadres.Name = "txtsatadres"
        Me.txtsatadres.Size = New System.Drawing.Size(200, 48)
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(8, 215)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Text = "Alınma Tarihi"
        '
        'txtsatalinmatar
        '
        Me.txtsatalinmatar.Location = New System.Drawing.Point(118, 212)
        Me.txtsatalinmatar.Name = "txtsatalinmatar"
        Me.txtsatalinmatar.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(8, 241)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Text = "Evrak No"
        '
        'txtsatevrakno
        '
        Me.txtsatevrakno.Location = New System.Drawing.Point(118, 238)
        Me.txtsatevrakno.Name = "txtsatevrakno"
        Me.txtsatevrakno.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(8, 267)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Text = "Fiyat"
        '
        'txtsatfiyat
        '
        Me.txtsatfiyat.Location = New System.Drawing.Point(118, 264)
        Me.txtsatfiyat.Name = "txtsatfiyat"
        Me.txtsatfiyat.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(8, 293)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Text = "Ek Masraf"
        '
        'txtsatekmasraf
        '
        Me.txtsatekmasraf.Location = New System.Drawing.Point(118, 290)
        Me.txtsatekmasraf.Name = "txtsatekmasraf"
        Me.txtsatekmasraf.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(8, 319)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Text = "Garanti Başlangıç"
        '
        'txtsatgarantibaslangic
        '
        Me.txtsatgarantibaslangic.Location = New System.Drawing.Point(118, 316)
        Me.txtsatgarantibaslangic.Name = "txtsatgarantibaslangic"
        Me.txtsatgarantibaslangic.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(8, 345)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Text = "Garanti Bitiş"
        '
        'txtsatgarantibitis
        '
        Me.txtsatgarantibitis.Location = New System.Drawing.Point(118, 342)
        Me.txtsatgarantibitis.Name = "txtsatgarantibitis"
        Me.txtsatgarantibitis.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(8, 371)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Text = "Başlangıç Km"
        '
        'txtsatbaslangickm
        '
        Me.txtsatbaslangickm.Location = New System.Drawing.Point(118, 368)
        Me.txtsatbaslangickm.Name = "txtsatbaslangickm"
        Me.txtsatbaslangickm.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(8, 397)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Text = "Km Tarihi"
        '
        'txtsatkmbaslangictar
        '
        Me.txtsatkmbaslangictar.Location = New System.Drawing.Point(118, 394)
        Me.txtsatkmbaslangictar.Name = "txtsatkmbaslangictar"
        Me.txtsatkmbaslangictar.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(8, 423)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Text = "Not"
        '
        'txtsatnot
        '
        Me.txtsatnot.Location = New System.Drawing.Point(118, 420)
        Me.txtsatnot.Name = "txtsatnot"
        Me.txtsatnot.Size = New System.Drawing.Size(200, 48)
        '
        'GroupControl2
        '
        Me.GroupControl2.Location = New System.Drawing.Point(695, 5)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(340, 560)
        Me.GroupControl2.Text = "Ruhsat Bilgileri"
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Text = "Veriliş Tarihi"
        '
        'txtruhveridigitar
        '
        Me.txtruhveridigitar.Location = New System.Drawing.Point(118, 28)
        Me.txtruhveridigitar.Name = "txtruhveridigitar"
        Me.txtruhveridigitar.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Text = "Verildiği Yer"
        '
        'txtruhverildigiyer
        '
        Me.txtruhverildigiyer.Location = New System.Drawing.Point(118, 54)
        Me.txtruhverildigiyer.Name = "txtruhverildigiyer"
        Me.txtruhverildigiyer.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(8, 83)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Text = "Tescil No"
        '
        'txtruhtescilno
        '
        Me.txtruhtescilno.Location = New System.Drawing.Point(118, 80)
        Me.txtruhtescilno.Name = "txtruhtescilno"
        Me.txtruhtescilno.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(8, 109)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Text = "Tescil Tarihi"
        '
        'txtruhtesciltar
        '
        Me.txtruhtesciltar.Location = New System.Drawing.Point(118, 106)
        Me.txtruhtesciltar.Name = "txtruhtesciltar"
        Me.txtruhtesciltar.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(8, 135)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Text = "Motor No"
        '
        'txtruhmotorno
        '
        Me.txtruhmotorno.Location = New System.Drawing.Point(118, 132)
        Me.txtruhmotorno.Name = "txtruhmotorno"
        Me.txtruhmotorno.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(8, 161)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Text = "Şasi No"
        '
        'txtruhsasino
        '
        Me.txtruhsasino.Location = New System.Drawing.Point(118, 158)
        Me.txtruhsasino.Name = "txtruhsasino"
        Me.txtruhsasino.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(8, 187)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Text = "Araç Tipi"
        '
        'txtruharactipi
        '
        Me.txtruharactipi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtruharactipi.Properties.Items.AddRange(New Object() {"Otomobil", "Kamyonet", "Kamyon", "Minibüs", "Otobüs", "Çekici", "Motosiklet", "İş Makinesi"})
        Me.txtruharactipi.Location = New System.Drawing.Point(118, 184)
        Me.txtruharactipi.Name = "txtruharactipi"
        Me.txtruharactipi.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(8, 213)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Text = "İlk Muayene"
        '
        'txtruhilkmuayenetar
        '
        Me.txtruhilkmuayenetar.Location = New System.Drawing.Point(118, 210)
        Me.txtruhilkmuayenetar.Name = "txtruhilkmuayenetar"
        Me.txtruhilkmuayenetar.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(8, 239)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Text = "Üretim"
        '
        'txtruhuretim
        '
        Me.txtruhuretim.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtruhuretim.Properties.Items.AddRange(New Object() {"Yerli", "İthal"})
        Me.txtruhuretim.Location = New System.Drawing.Point(118, 236)
        Me.txtruhuretim.Name = "txtruhuretim"
        Me.txtruhuretim.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl35
        '
        Me.LabelControl35.Location = New System.Drawing.Point(8, 265)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Text = "Kullanım Türü"
        '
        'txtruhkullanimturu
        '
        Me.txtruhkullanimturu.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtruhkullanimturu.Properties.Items.AddRange(New Object() {"Hususi", "Ticari", "Resmi"})
        Me.txtruhkullanimturu.Location = New System.Drawing.Point(118, 262)
        Me.txtruhkullanimturu.Name = "txtruhkullanimturu"
        Me.txtruhkullanimturu.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl36
        '
        Me.LabelControl36.Location = New System.Drawing.Point(8, 291)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Text = "Kullanım Amacı"
        '
        'txtruhkullanimamaci
        '
        Me.txtruhkullanimamaci.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtruhkullanimamaci.Properties.Items.AddRange(New Object() {"Yük Taşıma", "Yolcu Taşıma", "Personel Servisi", "Özel"})
        Me.txtruhkullanimamaci.Location = New System.Drawing.Point(118, 288)
        Me.txtruhkullanimamaci.Name = "txtruhkullanimamaci"
        Me.txtruhkullanimamaci.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl37
        '
        Me.LabelControl37.Location = New System.Drawing.Point(8, 317)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Text = "Seri No"
        '
        'txtruhserino
        '
        Me.txtruhserino.Location = New System.Drawing.Point(118, 314)
        Me.txtruhserino.Name = "txtruhserino"
        Me.txtruhserino.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl38
        '
        Me.LabelControl38.Location = New System.Drawing.Point(8, 343)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Text = "Daire"
        '
        'txtruhdaire
        '
        Me.txtruhdaire.Location = New System.Drawing.Point(118, 340)
        Me.txtruhdaire.Name = "txtruhdaire"
        Me.txtruhdaire.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl39
        '
        Me.LabelControl39.Location = New System.Drawing.Point(8, 369)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Text = "Trafiğe Çıkış"
        '
        'txtruhtrafikcikis
        '
        Me.txtruhtrafikcikis.Location = New System.Drawing.Point(118, 366)
        Me.txtruhtrafikcikis.Name = "txtruhtrafikcikis"
        Me.txtruhtrafikcikis.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl40
        '
        Me.LabelControl40.Location = New System.Drawing.Point(8, 395)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Text = "Net Ağırlık"
        '
        'txtruhnetagirlik
        '
        Me.txtruhnetagirlik.Location = New System.Drawing.Point(118, 392)
        Me.txtruhnetagirlik.Name = "txtruhnetagirlik"
        Me.txtruhnetagirlik.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl41
        '
        Me.LabelControl41.Location = New System.Drawing.Point(8, 421)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Text = "Azami Yük"
        '
        'txtruhazamiyuk
        '
        Me.txtruhazamiyuk.Location = New System.Drawing.Point(118, 418)
        Me.txtruhazamiyuk.Name = "txtruhazamiyuk"
        Me.txtruhazamiyuk.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl42
        '
        Me.LabelControl42.Location = New System.Drawing.Point(8, 447)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Text = "Römork Ağırlığı"
        '
        'txtruhromorkagirlik
        '
        Me.txtruhromorkagirlik.Location = New System.Drawing.Point(118, 444)
        Me.txtruhromorkagirlik.Name = "txtruhromorkagirlik"
        Me.txtruhromorkagirlik.Size = New System.Drawing.Size(200, 20)
        '
        'GroupControl17
        '
        Me.GroupControl17.Location = New System.Drawing.Point(1040, 5)
        Me.GroupControl17.Name = "GroupControl17"
        Me.GroupControl17.Size = New System.Drawing.Size(230, 330)
        Me.GroupControl17.Text = "Fotoğraflar"
        '
        'txtresim
        '
        Me.txtresim.Location = New System.Drawing.Point(8, 28)
        Me.txtresim.Name = "txtresim"
        Me.txtresim.Size = New System.Drawing.Size(214, 230)
        '
        'btnFotoEkle
        '
        Me.btnFotoEkle.Location = New System.Drawing.Point(8, 266)
        Me.btnFotoEkle.Name = "btnFotoEkle"
        Me.btnFotoEkle.Size = New System.Drawing.Size(104, 24)
        Me.btnFotoEkle.Text = "Fotoğraf Ekle"
        '
        'btnFotoSil
        '
        Me.btnFotoSil.Location = New System.Drawing.Point(118, 266)
        Me.btnFotoSil.Name = "btnFotoSil"
        Me.btnFotoSil.Size = New System.Drawing.Size(104, 24)
        Me.btnFotoSil.Text = "Fotoğraf Sil"
        '
        'txtid
        '
        Me.txtid.Visible = False
        Me.txtid.Location = New System.Drawing.Point(0, 0)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(40, 20)
        '
        'txtbekle
        '
        Me.txtbekle.Visible = False
        Me.txtbekle.Location = New System.Drawing.Point(0, 0)
        Me.txtbekle.Name = "txtbekle"
        Me.txtbekle.Size = New System.Drawing.Size(40, 20)
        '
        'btnSigortaKaydet
        '
        Me.btnSigortaKaydet.Caption = "Kaydet"
        Me.btnSigortaKaydet.Id = 20
        Me.btnSigortaKaydet.Name = "btnSigortaKaydet"
        '
        'btnSigortaYeni
        '
        Me.btnSigortaYeni.Caption = "Yeni"
        Me.btnSigortaYeni.Id = 21
        Me.btnSigortaYeni.Name = "btnSigortaYeni"
        '
        'btnSigortaSil
        '
        Me.btnSigortaSil.Caption = "Sil"
        Me.btnSigortaSil.Id = 22
        Me.btnSigortaSil.Name = "btnSigortaSil"
        '
        'Bar5
        '
        Me.Bar5.BarName = "Sigorta"
        Me.Bar5.DockCol = 0
        Me.Bar5.DockRow = 0
        Me.Bar5.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSigortaKaydet), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSigortaYeni), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSigortaSil)})
        Me.Bar5.StandaloneBarDockControl = Me.StandaloneBarDockControl4
        Me.Bar5.Text = "Sigorta"
        '
        'StandaloneBarDockControl4
        '
        Me.StandaloneBarDockControl4.CausesValidation = False
        Me.StandaloneBarDockControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl4.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl4.Manager = Me.BarManager1
        Me.StandaloneBarDockControl4.Name = "StandaloneBarDockControl4"
        Me.StandaloneBarDockControl4.Size = New System.Drawing.Size(380, 30)
        '
        'GroupControl15
        '
        Me.GroupControl15.Location = New System.Drawing.Point(5, 35)
        Me.GroupControl15.Name = "GroupControl15"
        Me.GroupControl15.Size = New System.Drawing.Size(370, 300)
        Me.GroupControl15.Text = "Sigorta Bilgileri"
        '
        'LabelControl47
        '
        Me.LabelControl47.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Text = "Sigorta Tipi"
        '
        'txtsigortatip
        '
        Me.txtsigortatip.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtsigortatip.Properties.Items.AddRange(New Object() {"Sigorta", "Kasko"})
        Me.txtsigortatip.Location = New System.Drawing.Point(118, 28)
        Me.txtsigortatip.Name = "txtsigortatip"
        Me.txtsigortatip.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl48
        '
        Me.LabelControl48.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Text = "Başlangıç Tarihi"
        '
        'txtsigortabaslangic
        '
        Me.txtsigortabaslangic.Location = New System.Drawing.Point(118, 54)
        Me.txtsigortabaslangic.Name = "txtsigortabaslangic"
        Me.txtsigortabaslangic.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl49
        '
        Me.LabelControl49.Location = New System.Drawing.Point(8, 83)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Text = "Bitiş Tarihi"
        '
        'txtsigortabitis
        '
        Me.txtsigortabitis.Location = New System.Drawing.Point(118, 80)
        Me.txtsigortabitis.Name = "txtsigortabitis"
        Me.txtsigortabitis.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl50
        '
        Me.LabelControl50.Location = New System.Drawing.Point(8, 109)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Text = "Firma"
        '
        'txtsigortafirma
        '
        Me.txtsigortafirma.Location = New System.Drawing.Point(118, 106)
        Me.txtsigortafirma.Name = "txtsigortafirma"
        Me.txtsigortafirma.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl51
        '
        Me.LabelControl51.Location = New System.Drawing.Point(8, 135)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Text = "Poliçe No"
        '
        'txtsigortapoliceno
        '
        Me.txtsigortapoliceno.Location = New System.Drawing.Point(118, 132)
        Me.txtsigortapoliceno.Name = "txtsigortapoliceno"
        Me.txtsigortapoliceno.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl52
        '
        Me.LabelControl52.Location = New System.Drawing.Point(8, 161)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Text = "Tutar"
        '
        'txtsigortatutar
        '
        Me.txtsigortatutar.Location = New System.Drawing.Point(118, 158)
        Me.txtsigortatutar.Name = "txtsigortatutar"
        Me.txtsigortatutar.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl53
        '
        Me.LabelControl53.Location = New System.Drawing.Point(8, 187)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Text = "Açıklama"
        '
        'txtsigortaaciklama
        '
        Me.txtsigortaaciklama.Location = New System.Drawing.Point(118, 184)
        Me.txtsigortaaciklama.Name = "txtsigortaaciklama"
        Me.txtsigortaaciklama.Size = New System.Drawing.Size(200, 48)
        '
        'txtsigortaid
        '
        Me.txtsigortaid.Visible = False
        Me.txtsigortaid.Location = New System.Drawing.Point(0, 0)
        Me.txtsigortaid.Name = "txtsigortaid"
        Me.txtsigortaid.Size = New System.Drawing.Size(40, 20)
        '
        'GroupControl10
        '
        Me.GroupControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl10.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(400, 300)
        Me.GroupControl10.Text = "Sigorta Kayıtları"
        ButtonImageOptions1.Image = My.Resources.Resources.export_16x16
        Me.GroupControl10.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Dışa Ver", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = ""
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(2, 23)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit1})
        Me.GridControl2.Size = New System.Drawing.Size(400, 200)
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13})
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Tip"
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.GridColumn7.FieldName = "TIP"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 0
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Başlangıç"
        Me.GridColumn8.FieldName = "BASTAR"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 1
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Bitiş"
        Me.GridColumn9.FieldName = "BITTAR"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 2
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Poliçe No"
        Me.GridColumn10.FieldName = "POLICENO"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 3
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Firma"
        Me.GridColumn11.FieldName = "FIRMA"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 4
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Tutar"
        Me.GridColumn12.FieldName = "TUTAR"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 5
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Açıklama"
        Me.GridColumn13.FieldName = "ACIKLAMA"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 6
        '
        'BarButtonItem38
        '
        Me.BarButtonItem38.Caption = "Kaydet"
        Me.BarButtonItem38.Id = 23
        Me.BarButtonItem38.Name = "BarButtonItem38"
        '
        'BarButtonItem39
        '
        Me.BarButtonItem39.Caption = "Yeni"
        Me.BarButtonItem39.Id = 24
        Me.BarButtonItem39.Name = "BarButtonItem39"
        '
        'BarButtonItem40
        '
        Me.BarButtonItem40.Caption = "Sil"
        Me.BarButtonItem40.Id = 25
        Me.BarButtonItem40.Name = "BarButtonItem40"
        '
        'Bar6
        '
        Me.Bar6.BarName = "MTV"
        Me.Bar6.DockCol = 0
        Me.Bar6.DockRow = 0
        Me.Bar6.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem38), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem39), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem40)})
        Me.Bar6.StandaloneBarDockControl = Me.StandaloneBarDockControl5
        Me.Bar6.Text = "MTV"
        '
        'StandaloneBarDockControl5
        '
        Me.StandaloneBarDockControl5.CausesValidation = False
        Me.StandaloneBarDockControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl5.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl5.Manager = Me.BarManager1
        Me.StandaloneBarDockControl5.Name = "StandaloneBarDockControl5"
        Me.StandaloneBarDockControl5.Size = New System.Drawing.Size(380, 30)
        '
        'GroupControl18
        '
        Me.GroupControl18.Location = New System.Drawing.Point(5, 35)
        Me.GroupControl18.Name = "GroupControl18"
        Me.GroupControl18.Size = New System.Drawing.Size(370, 260)
        Me.GroupControl18.Text = "MTV Bilgileri"
        '
        'LabelControl43
        '
        Me.LabelControl43.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Text = "Dönem"
        '
        'txtmtvyil
        '
        Me.txtmtvyil.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtmtvyil.Location = New System.Drawing.Point(118, 28)
        Me.txtmtvyil.Name = "txtmtvyil"
        Me.txtmtvyil.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl44
        '
        Me.LabelControl44.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Text = "Taksit"
        '
        'txtmtvtipi
        '
        Me.txtmtvtipi.Properties.NullText = ""
        Me.txtmtvtipi.Location = New System.Drawing.Point(118, 54)
        Me.txtmtvtipi.Name = "txtmtvtipi"
        Me.txtmtvtipi.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl46
        '
        Me.LabelControl46.Location = New System.Drawing.Point(8, 83)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Text = "Tutar"
        '
        'txtmtvtutar
        '
        Me.txtmtvtutar.Location = New System.Drawing.Point(118, 80)
        Me.txtmtvtutar.Name = "txtmtvtutar"
        Me.txtmtvtutar.Size = New System.Drawing.Size(200, 20)
        '
        'chkmtvodendi
        '
        Me.chkmtvodendi.Properties.Caption = "Ödendi"
        Me.chkmtvodendi.Location = New System.Drawing.Point(116, 106)
        Me.chkmtvodendi.Name = "chkmtvodendi"
        Me.chkmtvodendi.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl45
        '
        Me.LabelControl45.Location = New System.Drawing.Point(8, 135)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Text = "Ödeme Tipi"
        Me.LabelControl45.Enabled = False
        '
        'txtmtvodemetip
        '
        Me.txtmtvodemetip.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtmtvodemetip.Properties.Items.AddRange(New Object() {"Nakit", "Kredi Kartı", "Banka Havalesi"})
        Me.txtmtvodemetip.Enabled = False
        Me.txtmtvodemetip.Location = New System.Drawing.Point(118, 132)
        Me.txtmtvodemetip.Name = "txtmtvodemetip"
        Me.txtmtvodemetip.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(8, 161)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Text = "Açıklama"
        '
        'txtmtvaciklama
        '
        Me.txtmtvaciklama.Location = New System.Drawing.Point(118, 158)
        Me.txtmtvaciklama.Name = "txtmtvaciklama"
        Me.txtmtvaciklama.Size = New System.Drawing.Size(200, 48)
        '
        'txtmtvid
        '
        Me.txtmtvid.Visible = False
        Me.txtmtvid.Location = New System.Drawing.Point(0, 0)
        Me.txtmtvid.Name = "txtmtvid"
        Me.txtmtvid.Size = New System.Drawing.Size(40, 20)
        '
        'GroupControl11
        '
        Me.GroupControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl11.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(400, 300)
        Me.GroupControl11.Text = "MTV Kayıtları"
        ButtonImageOptions2.Image = My.Resources.Resources.export_16x16
        Me.GroupControl11.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Dışa Ver", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(2, 23)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(400, 200)
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Dönem"
        Me.GridColumn1.FieldName = "DONEM"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Taksit"
        Me.GridColumn2.FieldName = "TIPI"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Tutar"
        Me.GridColumn3.FieldName = "TUTAR"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Ödendi"
        Me.GridColumn4.FieldName = "ODENDI"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Ödeme Türü"
        Me.GridColumn5.FieldName = "ODEMETURU"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Açıklama"
        Me.GridColumn6.FieldName = "ACIKLAMA"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        '
        'btnCezaKaydet
        '
        Me.btnCezaKaydet.Caption = "Kaydet"
        Me.btnCezaKaydet.Id = 26
        Me.btnCezaKaydet.Name = "btnCezaKaydet"
        '
        'btnCezaYeni
        '
        Me.btnCezaYeni.Caption = "Yeni"
        Me.btnCezaYeni.Id = 27
        Me.btnCezaYeni.Name = "btnCezaYeni"
        '
        'btnCezaSil
        '
        Me.btnCezaSil.Caption = "Sil"
        Me.btnCezaSil.Id = 28
        Me.btnCezaSil.Name = "btnCezaSil"
        '
        'btnCezaYazdir
        '
        Me.btnCezaYazdir.Caption = "Yazdır"
        Me.btnCezaYazdir.Id = 29
        Me.btnCezaYazdir.Name = "btnCezaYazdir"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Cezalar"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnCezaKaydet), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCezaYeni), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCezaSil), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCezaYazdir)})
        Me.Bar2.StandaloneBarDockControl = Me.StandaloneBarDockControl1
        Me.Bar2.Text = "Cezalar"
        '
        'StandaloneBarDockControl1
        '
        Me.StandaloneBarDockControl1.CausesValidation = False
        Me.StandaloneBarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl1.Manager = Me.BarManager1
        Me.StandaloneBarDockControl1.Name = "StandaloneBarDockControl1"
        Me.StandaloneBarDockControl1.Size = New System.Drawing.Size(400, 30)
        '
        'GroupControl3
        '
        Me.GroupControl3.Location = New System.Drawing.Point(5, 35)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(390, 520)
        Me.GroupControl3.Text = "Ceza Bilgileri"
        '
        'LabelControl54
        '
        Me.LabelControl54.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Text = "Ceza Tarihi"
        '
        'txtcezatar
        '
        Me.txtcezatar.Location = New System.Drawing.Point(148, 28)
        Me.txtcezatar.Name = "txtcezatar"
        Me.txtcezatar.Size = New System.Drawing.Size(230, 20)
        '
        'LabelControl55
        '
        Me.LabelControl55.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Text = "Tebliğ Tarihi"
        '
        'txtcezatebligtar
        '
        Me.txtcezatebligtar.Location = New System.Drawing.Point(148, 54)
        Me.txtcezatebligtar.Name = "txtcezatebligtar"
        Me.txtcezatebligtar.Size = New System.Drawing.Size(230, 20)
        '
        'LabelControl56
        '
        Me.LabelControl56.Location = New System.Drawing.Point(8, 83)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Text = "Tutanak No"
        '
        'txtcezano
        '
        Me.txtcezano.Location = New System.Drawing.Point(148, 80)
        Me.txtcezano.Name = "txtcezano"
        Me.txtcezano.Size = New System.Drawing.Size(230, 20)
        '
        'LabelControl57
        '
        Me.LabelControl57.Location = New System.Drawing.Point(8, 109)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Text = "Ceza Tutarı"
        '
        'txtcezatutar
        '
        Me.txtcezatutar.Location = New System.Drawing.Point(148, 106)
        Me.txtcezatutar.Name = "txtcezatutar"
        Me.txtcezatutar.Size = New System.Drawing.Size(230, 20)
        '
        'LabelControl58
        '
        Me.LabelControl58.Location = New System.Drawing.Point(8, 135)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Text = "Sürücü"
        '
        'txtcezasurucu
        '
        Me.txtcezasurucu.Location = New System.Drawing.Point(148, 132)
        Me.txtcezasurucu.Name = "txtcezasurucu"
        Me.txtcezasurucu.Size = New System.Drawing.Size(230, 20)
        Me.txtcezasurucu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'LabelControl59
        '
        Me.LabelControl59.Location = New System.Drawing.Point(8, 161)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Text = "Ceza Maddesi"
        '
        'txtcezamaddeleri
        '
        Me.txtcezamaddeleri.Properties.NullText = ""
        Me.txtcezamaddeleri.Location = New System.Drawing.Point(148, 158)
        Me.txtcezamaddeleri.Name = "txtcezamaddeleri"
        Me.txtcezamaddeleri.Size = New System.Drawing.Size(230, 20)
        '
        'LabelControl60
        '
        Me.LabelControl60.Location = New System.Drawing.Point(8, 187)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Text = "Madde Açıklaması"
        '
        'txtcezamaddeaciklama
        '
        Me.txtcezamaddeaciklama.Properties.ReadOnly = True
        Me.txtcezamaddeaciklama.Location = New System.Drawing.Point(148, 184)
        Me.txtcezamaddeaciklama.Name = "txtcezamaddeaciklama"
        Me.txtcezamaddeaciklama.Size = New System.Drawing.Size(230, 48)
        '
        'LabelControl65
        '
        Me.LabelControl65.Location = New System.Drawing.Point(8, 241)
        Me.LabelControl65.Name = "LabelControl65"
        Me.LabelControl65.Text = "Açıklama"
        '
        'txtcezaaciklama
        '
        Me.txtcezaaciklama.Location = New System.Drawing.Point(148, 238)
        Me.txtcezaaciklama.Name = "txtcezaaciklama"
        Me.txtcezaaciklama.Size = New System.Drawing.Size(230, 48)
        '
        'chkcezaodendi
        '
        Me.chkcezaodendi.Properties.Caption = "Ödendi"
        Me.chkcezaodendi.Location = New System.Drawing.Point(148, 292)
        Me.chkcezaodendi.Name = "chkcezaodendi"
        Me.chkcezaodendi.Size = New System.Drawing.Size(200, 20)
        '
        'cezapanel
        '
        Me.cezapanel.Enabled = False
        Me.cezapanel.Location = New System.Drawing.Point(0, 318)
        Me.cezapanel.Name = "cezapanel"
        Me.cezapanel.Size = New System.Drawing.Size(385, 110)
        '
        'LabelControl61
        '
        Me.LabelControl61.Location = New System.Drawing.Point(8, 5)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Text = "Ödeme Tarihi"
        '
        'txtcezaodemetar
        '
        Me.txtcezaodemetar.Location = New System.Drawing.Point(148, 2)
        Me.txtcezaodemetar.Name = "txtcezaodemetar"
        Me.txtcezaodemetar.Size = New System.Drawing.Size(230, 20)
        '
        'LabelControl62
        '
        Me.LabelControl62.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Text = "Ödeme No"
        '
        'txtcezaodemeno
        '
        Me.txtcezaodemeno.Location = New System.Drawing.Point(148, 28)
        Me.txtcezaodemeno.Name = "txtcezaodemeno"
        Me.txtcezaodemeno.Size = New System.Drawing.Size(230, 20)
        '
        'LabelControl63
        '
        Me.LabelControl63.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl63.Name = "LabelControl63"
        Me.LabelControl63.Text = "Ödeme Türü"
        '
        'txtcezaodemeturu
        '
        Me.txtcezaodemeturu.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtcezaodemeturu.Properties.Items.AddRange(New Object() {"Nakit", "Kredi Kartı", "Banka Havalesi"})
        Me.txtcezaodemeturu.Location = New System.Drawing.Point(148, 54)
        Me.txtcezaodemeturu.Name = "txtcezaodemeturu"
        Me.txtcezaodemeturu.Size = New System.Drawing.Size(230, 20)
        '
        'LabelControl64
        '
        Me.LabelControl64.Location = New System.Drawing.Point(8, 83)
        Me.LabelControl64.Name = "LabelControl64"
        Me.LabelControl64.Text = "Ödenen Tutar"
        '
        'txtcezaodenentutar
        '
        Me.txtcezaodenentutar.Location = New System.Drawing.Point(148, 80)
        Me.txtcezaodenentutar.Name = "txtcezaodenentutar"
        Me.txtcezaodenentutar.Size = New System.Drawing.Size(230, 20)
        '
        'txtcezaid
        '
        Me.txtcezaid.Visible = False
        Me.txtcezaid.Location = New System.Drawing.Point(0, 0)
        Me.txtcezaid.Name = "txtcezaid"
        Me.txtcezaid.Size = New System.Drawing.Size(40, 20)
        '
        'GroupControl12
        '
        Me.GroupControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl12.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(400, 300)
        Me.GroupControl12.Text = "Ceza Kayıtları"
        ButtonImageOptions3.Image = My.Resources.Resources.export_16x16
        Me.GroupControl12.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Dışa Ver", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        '
        'GridControl3
        '
        Me.GridControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl3.Location = New System.Drawing.Point(2, 23)
        Me.GridControl3.MainView = Me.GridView3
        Me.GridControl3.Name = "GridControl3"
        Me.GridControl3.Size = New System.Drawing.Size(400, 200)
        Me.GridControl3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23, Me.GridColumn24, Me.GridColumn25})
        Me.GridView3.GridControl = Me.GridControl3
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Ceza Tarihi"
        Me.GridColumn14.FieldName = "CEZA_TAR"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 0
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Tutanak No"
        Me.GridColumn15.FieldName = "CEZA_NO"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 1
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Tebliğ Tarihi"
        Me.GridColumn16.FieldName = "CEZA_TEBLIGTAR"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 2
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Tutar"
        Me.GridColumn17.FieldName = "CEZA_TUTAR"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 3
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Sürücü"
        Me.GridColumn18.FieldName = "CEZA_SURUCU"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 4
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Açıklama"
        Me.GridColumn19.FieldName = "CEZA_ACIKLAMA"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 5
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Ödendi"
        Me.GridColumn20.FieldName = "CEZA_ODENDI"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 6
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "Ödeme Tarihi"
        Me.GridColumn21.FieldName = "CEZA_ODEMETAR"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 7
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Ödeme No"
        Me.GridColumn22.FieldName = "CEZA_ODEMENO"
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 8
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "Ödeme Türü"
        Me.GridColumn23.FieldName = "CEZA_ODEMETURU"
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 9
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "Ödenen Tutar"
        Me.GridColumn24.FieldName = "CEZA_ODEMETUTAR"
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 10
        '
        'GridColumn25
        '
        Me.GridColumn25.Caption = "Madde"
        Me.GridColumn25.FieldName = "CEZA_MADDESI"
        Me.GridColumn25.Name = "GridColumn25"
        '
        'btnMuayeneKaydet
        '
        Me.btnMuayeneKaydet.Caption = "Kaydet"
        Me.btnMuayeneKaydet.Id = 30
        Me.btnMuayeneKaydet.Name = "btnMuayeneKaydet"
        '
        'btnMuayeneYeni
        '
        Me.btnMuayeneYeni.Caption = "Yeni"
        Me.btnMuayeneYeni.Id = 31
        Me.btnMuayeneYeni.Name = "btnMuayeneYeni"
        '
        'btnMuayeneSil
        '
        Me.btnMuayeneSil.Caption = "Sil"
        Me.btnMuayeneSil.Id = 32
        Me.btnMuayeneSil.Name = "btnMuayeneSil"
        '
        'btnMuayeneYazdir
        '
        Me.btnMuayeneYazdir.Caption = "Yazdır"
        Me.btnMuayeneYazdir.Id = 33
        Me.btnMuayeneYazdir.Name = "btnMuayeneYazdir"
        '
        'Bar1
        '
        Me.Bar1.BarName = "Muayene"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnMuayeneKaydet), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMuayeneYeni), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMuayeneSil), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMuayeneYazdir)})
        Me.Bar1.StandaloneBarDockControl = Me.StandaloneBarDockControl2
        Me.Bar1.Text = "Muayene"
        '
        'StandaloneBarDockControl2
        '
        Me.StandaloneBarDockControl2.CausesValidation = False
        Me.StandaloneBarDockControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl2.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl2.Manager = Me.BarManager1
        Me.StandaloneBarDockControl2.Name = "StandaloneBarDockControl2"
        Me.StandaloneBarDockControl2.Size = New System.Drawing.Size(1000, 30)
        '
        'GroupControl6
        '
        Me.GroupControl6.Location = New System.Drawing.Point(5, 35)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(370, 250)
        Me.GroupControl6.Text = "Muayene Bilgileri"
        '
        'LabelControl68
        '
        Me.LabelControl68.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Text = "Muayene Tarihi"
        '
        'txttuvtar
        '
        Me.txttuvtar.Location = New System.Drawing.Point(118, 28)
        Me.txttuvtar.Name = "txttuvtar"
        Me.txttuvtar.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl69
        '
        Me.LabelControl69.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Text = "Bitiş Tarihi"
        '
        'txttuvbitistar
        '
        Me.txttuvbitistar.Location = New System.Drawing.Point(118, 54)
        Me.txttuvbitistar.Name = "txttuvbitistar"
        Me.txttuvbitistar.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl70
        '
        Me.LabelControl70.Location = New System.Drawing.Point(8, 83)
        Me.LabelControl70.Name = "LabelControl70"
        Me.LabelControl70.Text = "Tutar"
        '
        'txttuvtutar
        '
        Me.txttuvtutar.Location = New System.Drawing.Point(118, 80)
        Me.txttuvtutar.Name = "txttuvtutar"
        Me.txttuvtutar.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl71
        '
        Me.LabelControl71.Location = New System.Drawing.Point(8, 109)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Text = "Kusurlar"
        '
        'txttuvkusur
        '
        Me.txttuvkusur.Location = New System.Drawing.Point(118, 106)
        Me.txttuvkusur.Name = "txttuvkusur"
        Me.txttuvkusur.Size = New System.Drawing.Size(200, 48)
        '
        'LabelControl72
        '
        Me.LabelControl72.Location = New System.Drawing.Point(8, 163)
        Me.LabelControl72.Name = "LabelControl72"
        Me.LabelControl72.Text = "Sonuç"
        '
        'txttuvsonuc
        '
        Me.txttuvsonuc.Location = New System.Drawing.Point(118, 160)
        Me.txttuvsonuc.Name = "txttuvsonuc"
        Me.txttuvsonuc.Size = New System.Drawing.Size(200, 48)
        '
        'txttuvid
        '
        Me.txttuvid.Visible = False
        Me.txttuvid.Location = New System.Drawing.Point(0, 0)
        Me.txttuvid.Name = "txttuvid"
        Me.txttuvid.Size = New System.Drawing.Size(40, 20)
        '
        'GroupControl13
        '
        Me.GroupControl13.Location = New System.Drawing.Point(380, 35)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(800, 450)
        Me.GroupControl13.Text = "Muayene Kayıtları"
        ButtonImageOptions4.Image = My.Resources.Resources.export_16x16
        Me.GroupControl13.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Dışa Ver", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        '
        'GridControl5
        '
        Me.GridControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl5.Location = New System.Drawing.Point(2, 23)
        Me.GridControl5.MainView = Me.GridView5
        Me.GridControl5.Name = "GridControl5"
        Me.GridControl5.Size = New System.Drawing.Size(400, 200)
        Me.GridControl5.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView5})
        '
        'GridView5
        '
        Me.GridView5.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn33, Me.GridColumn34, Me.GridColumn35, Me.GridColumn36, Me.GridColumn37})
        Me.GridView5.GridControl = Me.GridControl5
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsBehavior.Editable = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'GridColumn33
        '
        Me.GridColumn33.Caption = "Muayene Tarihi"
        Me.GridColumn33.FieldName = "TUVTAR"
        Me.GridColumn33.Name = "GridColumn33"
        Me.GridColumn33.Visible = True
        Me.GridColumn33.VisibleIndex = 0
        '
        'GridColumn34
        '
        Me.GridColumn34.Caption = "Bitiş Tarihi"
        Me.GridColumn34.FieldName = "TUVBITTAR"
        Me.GridColumn34.Name = "GridColumn34"
        Me.GridColumn34.Visible = True
        Me.GridColumn34.VisibleIndex = 1
        '
        'GridColumn35
        '
        Me.GridColumn35.Caption = "Tutar"
        Me.GridColumn35.FieldName = "TUVTUTAR"
        Me.GridColumn35.Name = "GridColumn35"
        Me.GridColumn35.Visible = True
        Me.GridColumn35.VisibleIndex = 2
        '
        'GridColumn36
        '
        Me.GridColumn36.Caption = "Kusurlar"
        Me.GridColumn36.FieldName = "TUVKUSUR"
        Me.GridColumn36.Name = "GridColumn36"
        Me.GridColumn36.Visible = True
        Me.GridColumn36.VisibleIndex = 3
        '
        'GridColumn37
        '
        Me.GridColumn37.Caption = "Sonuç"
        Me.GridColumn37.FieldName = "TUVSONUC"
        Me.GridColumn37.Name = "GridColumn37"
        Me.GridColumn37.Visible = True
        Me.GridColumn37.VisibleIndex = 4
        '
        'btnBakimKaydet
        '
        Me.btnBakimKaydet.Caption = "Kaydet"
        Me.btnBakimKaydet.Id = 34
        Me.btnBakimKaydet.Name = "btnBakimKaydet"
        '
        'btnBakimYeni
        '
        Me.btnBakimYeni.Caption = "Yeni"
        Me.btnBakimYeni.Id = 35
        Me.btnBakimYeni.Name = "btnBakimYeni"
        '
        'btnBakimSil
        '
        Me.btnBakimSil.Caption = "Sil"
        Me.btnBakimSil.Id = 36
        Me.btnBakimSil.Name = "btnBakimSil"
        '
        'btnBakimYazdir
        '
        Me.btnBakimYazdir.Caption = "Yazdır"
        Me.btnBakimYazdir.Id = 37
        Me.btnBakimYazdir.Name = "btnBakimYazdir"
        '
        'Bar4
        '
        Me.Bar4.BarName = "Bakım"
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 0
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnBakimKaydet), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBakimYeni), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBakimSil), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBakimYazdir)})
        Me.Bar4.StandaloneBarDockControl = Me.StandaloneBarDockControl3
        Me.Bar4.Text = "Bakım"
        '
        'StandaloneBarDockControl3
        '
        Me.StandaloneBarDockControl3.CausesValidation = False
        Me.StandaloneBarDockControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl3.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl3.Manager = Me.BarManager1
        Me.StandaloneBarDockControl3.Name = "StandaloneBarDockControl3"
        Me.StandaloneBarDockControl3.Size = New System.Drawing.Size(1000, 30)
        '
        'GroupControl9
        '
        Me.GroupControl9.Location = New System.Drawing.Point(5, 35)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(370, 260)
        Me.GroupControl9.Text = "Bakım Fişi"
        '
        'LabelControl73
        '
        Me.LabelControl73.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl73.Name = "LabelControl73"
        Me.LabelControl73.Text = "Bakım Tarihi"
        '
        'txtbakimtar
        '
        Me.txtbakimtar.Location = New System.Drawing.Point(118, 28)
        Me.txtbakimtar.Name = "txtbakimtar"
        Me.txtbakimtar.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl74
        '
        Me.LabelControl74.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Text = "Evrak No"
        '
        'txtbakimevrakno
        '
        Me.txtbakimevrakno.Location = New System.Drawing.Point(118, 54)
        Me.txtbakimevrakno.Name = "txtbakimevrakno"
        Me.txtbakimevrakno.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl75
        '
        Me.LabelControl75.Location = New System.Drawing.Point(8, 83)
        Me.LabelControl75.Name = "LabelControl75"
        Me.LabelControl75.Text = "Firma Kodu"
        '
        'txtbakimcarkod
        '
        Me.txtbakimcarkod.Location = New System.Drawing.Point(118, 80)
        Me.txtbakimcarkod.Name = "txtbakimcarkod"
        Me.txtbakimcarkod.Size = New System.Drawing.Size(200, 20)
        Me.txtbakimcarkod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'LabelControl76
        '
        Me.LabelControl76.Location = New System.Drawing.Point(8, 109)
        Me.LabelControl76.Name = "LabelControl76"
        Me.LabelControl76.Text = "Firma Ünvanı"
        '
        'txtbakimcarunvan
        '
        Me.txtbakimcarunvan.Location = New System.Drawing.Point(118, 106)
        Me.txtbakimcarunvan.Name = "txtbakimcarunvan"
        Me.txtbakimcarunvan.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl77
        '
        Me.LabelControl77.Location = New System.Drawing.Point(8, 135)
        Me.LabelControl77.Name = "LabelControl77"
        Me.LabelControl77.Text = "Km"
        '
        'txtbakimkm
        '
        Me.txtbakimkm.Location = New System.Drawing.Point(118, 132)
        Me.txtbakimkm.Name = "txtbakimkm"
        Me.txtbakimkm.Size = New System.Drawing.Size(200, 20)
        '
        'LabelControl78
        '
        Me.LabelControl78.Location = New System.Drawing.Point(8, 161)
        Me.LabelControl78.Name = "LabelControl78"
        Me.LabelControl78.Text = "Açıklama"
        '
        'txtbakimaciklama
        '
        Me.txtbakimaciklama.Location = New System.Drawing.Point(118, 158)
        Me.txtbakimaciklama.Name = "txtbakimaciklama"
        Me.txtbakimaciklama.Size = New System.Drawing.Size(200, 48)
        '
        'txtbakimid
        '
        Me.txtbakimid.Visible = False
        Me.txtbakimid.Location = New System.Drawing.Point(0, 0)
        Me.txtbakimid.Name = "txtbakimid"
        Me.txtbakimid.Size = New System.Drawing.Size(40, 20)
        '
        'GroupControl8
        '
        Me.GroupControl8.Location = New System.Drawing.Point(380, 35)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(800, 260)
        Me.GroupControl8.Text = "Bakım Detayları"
        '
        'secbakimmastip
        '
        Me.secbakimmastip.Name = "secbakimmastip"
        '
        'GridControl6
        '
        Me.GridControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl6.Location = New System.Drawing.Point(2, 23)
        Me.GridControl6.MainView = Me.GridView6
        Me.GridControl6.Name = "GridControl6"
        Me.GridControl6.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secbakimmastip})
        Me.GridControl6.Size = New System.Drawing.Size(400, 200)
        Me.GridControl6.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView6})
        '
        'GridView6
        '
        Me.GridView6.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn38, Me.GridColumn39, Me.GridColumn40})
        Me.GridView6.GridControl = Me.GridControl6
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'GridColumn38
        '
        Me.GridColumn38.Caption = "Masraf Türü"
        Me.GridColumn38.ColumnEdit = Me.secbakimmastip
        Me.GridColumn38.FieldName = "BAKHARMASRAF"
        Me.GridColumn38.Name = "GridColumn38"
        Me.GridColumn38.Visible = True
        Me.GridColumn38.VisibleIndex = 0
        '
        'GridColumn39
        '
        Me.GridColumn39.Caption = "Açıklama"
        Me.GridColumn39.FieldName = "BAKHARACIKLAMA"
        Me.GridColumn39.Name = "GridColumn39"
        Me.GridColumn39.Visible = True
        Me.GridColumn39.VisibleIndex = 1
        '
        'GridColumn40
        '
        Me.GridColumn40.Caption = "Tutar"
        Me.GridColumn40.FieldName = "BAKHARTUTAR"
        Me.GridColumn40.Name = "GridColumn40"
        Me.GridColumn40.Visible = True
        Me.GridColumn40.VisibleIndex = 2
        '
        'GroupControl14
        '
        Me.GroupControl14.Location = New System.Drawing.Point(5, 300)
        Me.GroupControl14.Name = "GroupControl14"
        Me.GroupControl14.Size = New System.Drawing.Size(1175, 250)
        Me.GroupControl14.Text = "Bakım Fişleri"
        ButtonImageOptions5.Image = My.Resources.Resources.export_16x16
        Me.GroupControl14.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Dışa Ver", True, ButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        '
        'GridControl7
        '
        Me.GridControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl7.Location = New System.Drawing.Point(2, 23)
        Me.GridControl7.MainView = Me.GridView7
        Me.GridControl7.Name = "GridControl7"
        Me.GridControl7.Size = New System.Drawing.Size(400, 200)
        Me.GridControl7.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView7})
        '
        'GridView7
        '
        Me.GridView7.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn41, Me.GridColumn42, Me.GridColumn43, Me.GridColumn44, Me.GridColumn45, Me.GridColumn46})
        Me.GridView7.GridControl = Me.GridControl7
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsBehavior.Editable = False
        Me.GridView7.OptionsView.ShowGroupPanel = False
        '
        'GridColumn41
        '
        Me.GridColumn41.Caption = "Tarih"
        Me.GridColumn41.FieldName = "BAKFISTAR"
        Me.GridColumn41.Name = "GridColumn41"
        Me.GridColumn41.Visible = True
        Me.GridColumn41.VisibleIndex = 0
        '
        'GridColumn42
        '
        Me.GridColumn42.Caption = "Firma Kodu"
        Me.GridColumn42.FieldName = "BAKFISCARKOD"
        Me.GridColumn42.Name = "GridColumn42"
        Me.GridColumn42.Visible = True
        Me.GridColumn42.VisibleIndex = 1
        '
        'GridColumn43
        '
        Me.GridColumn43.Caption = "Firma Ünvanı"
        Me.GridColumn43.FieldName = "BAKFISCARUNVAN"
        Me.GridColumn43.Name = "GridColumn43"
        Me.GridColumn43.Visible = True
        Me.GridColumn43.VisibleIndex = 2
        '
        'GridColumn44
        '
        Me.GridColumn44.Caption = "Km"
        Me.GridColumn44.FieldName = "BAKFISKM"
        Me.GridColumn44.Name = "GridColumn44"
        Me.GridColumn44.Visible = True
        Me.GridColumn44.VisibleIndex = 3
        '
        'GridColumn45
        '
        Me.GridColumn45.Caption = "Açıklama"
        Me.GridColumn45.FieldName = "BAKFISACIKLAMA"
        Me.GridColumn45.Name = "GridColumn45"
        Me.GridColumn45.Visible = True
        Me.GridColumn45.VisibleIndex = 4
        '
        'GridColumn46
        '
        Me.GridColumn46.Caption = "Toplam"
        Me.GridColumn46.FieldName = "TOPLAM"
        Me.GridColumn46.Name = "GridColumn46"
        Me.GridColumn46.Visible = True
        Me.GridColumn46.VisibleIndex = 5
        '
        'btnSeferKaydet
        '
        Me.btnSeferKaydet.Caption = "Kaydet"
        Me.btnSeferKaydet.Id = 38
        Me.btnSeferKaydet.Name = "btnSeferKaydet"
        '
        'btnSeferYeni
        '
        Me.btnSeferYeni.Caption = "Yeni"
        Me.btnSeferYeni.Id = 39
        Me.btnSeferYeni.Name = "btnSeferYeni"
        '
        'btnSeferSil
        '
        Me.btnSeferSil.Caption = "Sil"
        Me.btnSeferSil.Id = 40
        Me.btnSeferSil.Name = "btnSeferSil"
        '
        'btnSeferYazdir
        '
        Me.btnSeferYazdir.Caption = "Yazdır"
        Me.btnSeferYazdir.Id = 41
        Me.btnSeferYazdir.Name = "btnSeferYazdir"
        '
        'Bar7
        '
        Me.Bar7.BarName = "Seferler"
        Me.Bar7.DockCol = 0
        Me.Bar7.DockRow = 0
        Me.Bar7.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar7.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeferKaydet), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeferYeni), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeferSil), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeferYazdir)})
        Me.Bar7.StandaloneBarDockControl = Me.StandaloneBarDockControl6
        Me.Bar7.Text = "Seferler"
        '
        'StandaloneBarDockControl6
        '
        Me.StandaloneBarDockControl6.CausesValidation = False
        Me.StandaloneBarDockControl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl6.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl6.Manager = Me.BarManager1
        Me.StandaloneBarDockControl6.Name = "StandaloneBarDockControl6"
        Me.StandaloneBarDockControl6.Size = New System.Drawing.Size(1000, 30)
        '
        'GroupControl21
        '
        Me.GroupControl21.Location = New System.Drawing.Point(5, 35)
        Me.GroupControl21.Name = "GroupControl21"
        Me.GroupControl21.Size = New System.Drawing.Size(440, 330)
        Me.GroupControl21.Text = "Sefer Bilgileri"
        '
        'LabelControl84
        '
        Me.LabelControl84.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl84.Name = "LabelControl84"
        Me.LabelControl84.Text = "Plaka"
        '
        'txtSeferPlaka
        '
        Me.txtSeferPlaka.Properties.NullText = ""
        Me.txtSeferPlaka.Location = New System.Drawing.Point(138, 28)
        Me.txtSeferPlaka.Name = "txtSeferPlaka"
        Me.txtSeferPlaka.Size = New System.Drawing.Size(150, 20)
        '
        'LabelControl85
        '
        Me.LabelControl85.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl85.Name = "LabelControl85"
        Me.LabelControl85.Text = "Çıkış Tarihi / Saati"
        '
        'txtCikisTar
        '
        Me.txtCikisTar.Location = New System.Drawing.Point(138, 54)
        Me.txtCikisTar.Name = "txtCikisTar"
        Me.txtCikisTar.Size = New System.Drawing.Size(150, 20)
        '
        'txtCikisSaat
        '
        Me.txtCikisSaat.Location = New System.Drawing.Point(290, 54)
        Me.txtCikisSaat.Name = "txtCikisSaat"
        Me.txtCikisSaat.Size = New System.Drawing.Size(90, 20)
        '
        'LabelControl86
        '
        Me.LabelControl86.Location = New System.Drawing.Point(8, 83)
        Me.LabelControl86.Name = "LabelControl86"
        Me.LabelControl86.Text = "Çıkış Km"
        '
        'txtCikisKm
        '
        Me.txtCikisKm.Location = New System.Drawing.Point(138, 80)
        Me.txtCikisKm.Name = "txtCikisKm"
        Me.txtCikisKm.Size = New System.Drawing.Size(150, 20)
        '
        'LabelControl87
        '
        Me.LabelControl87.Location = New System.Drawing.Point(8, 109)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Text = "Dönüş Tarihi / Saati"
        '
        'txtDonusTar
        '
        Me.txtDonusTar.Location = New System.Drawing.Point(138, 106)
        Me.txtDonusTar.Name = "txtDonusTar"
        Me.txtDonusTar.Size = New System.Drawing.Size(150, 20)
        '
        'txtDonusSaat
        '
        Me.txtDonusSaat.Location = New System.Drawing.Point(290, 106)
        Me.txtDonusSaat.Name = "txtDonusSaat"
        Me.txtDonusSaat.Size = New System.Drawing.Size(90, 20)
        '
        'LabelControl88
        '
        Me.LabelControl88.Location = New System.Drawing.Point(8, 135)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Text = "Dönüş Km"
        '
        'txtDonusKm
        '
        Me.txtDonusKm.Location = New System.Drawing.Point(138, 132)
        Me.txtDonusKm.Name = "txtDonusKm"
        Me.txtDonusKm.Size = New System.Drawing.Size(150, 20)
        '
        'LabelControl89
        '
        Me.LabelControl89.Location = New System.Drawing.Point(8, 161)
        Me.LabelControl89.Name = "LabelControl89"
        Me.LabelControl89.Text = "Toplam Km"
        '
        'txtToplamKm
        '
        Me.txtToplamKm.Properties.ReadOnly = True
        Me.txtToplamKm.Location = New System.Drawing.Point(138, 158)
        Me.txtToplamKm.Name = "txtToplamKm"
        Me.txtToplamKm.Size = New System.Drawing.Size(150, 20)
        '
        'LabelControl90
        '
        Me.LabelControl90.Location = New System.Drawing.Point(8, 187)
        Me.LabelControl90.Name = "LabelControl90"
        Me.LabelControl90.Text = "Toplam Süre"
        '
        'txtToplamSure
        '
        Me.txtToplamSure.Properties.ReadOnly = True
        Me.txtToplamSure.Location = New System.Drawing.Point(138, 184)
        Me.txtToplamSure.Name = "txtToplamSure"
        Me.txtToplamSure.Size = New System.Drawing.Size(150, 20)
        '
        'LabelControl91
        '
        Me.LabelControl91.Location = New System.Drawing.Point(8, 213)
        Me.LabelControl91.Name = "LabelControl91"
        Me.LabelControl91.Text = "Görev Yeri"
        '
        'txtGorevYeri
        '
        Me.txtGorevYeri.Location = New System.Drawing.Point(138, 210)
        Me.txtGorevYeri.Name = "txtGorevYeri"
        Me.txtGorevYeri.Size = New System.Drawing.Size(150, 20)
        '
        'LabelControl92
        '
        Me.LabelControl92.Location = New System.Drawing.Point(8, 239)
        Me.LabelControl92.Name = "LabelControl92"
        Me.LabelControl92.Text = "Görevlendiren"
        '
        'txtGorevlendiren
        '
        Me.txtGorevlendiren.Properties.NullText = ""
        Me.txtGorevlendiren.Location = New System.Drawing.Point(138, 236)
        Me.txtGorevlendiren.Name = "txtGorevlendiren"
        Me.txtGorevlendiren.Size = New System.Drawing.Size(150, 20)
        '
        'LabelControl93
        '
        Me.LabelControl93.Location = New System.Drawing.Point(8, 265)
        Me.LabelControl93.Name = "LabelControl93"
        Me.LabelControl93.Text = "Görevli"
        '
        'txtGorevli
        '
        Me.txtGorevli.Properties.NullText = ""
        Me.txtGorevli.Location = New System.Drawing.Point(138, 262)
        Me.txtGorevli.Name = "txtGorevli"
        Me.txtGorevli.Size = New System.Drawing.Size(150, 20)
        '
        'txtseferid
        '
        Me.txtseferid.Visible = False
        Me.txtseferid.Location = New System.Drawing.Point(0, 0)
        Me.txtseferid.Name = "txtseferid"
        Me.txtseferid.Size = New System.Drawing.Size(40, 20)
        '
        'GroupControl23
        '
        Me.GroupControl23.Location = New System.Drawing.Point(450, 35)
        Me.GroupControl23.Name = "GroupControl23"
        Me.GroupControl23.Size = New System.Drawing.Size(400, 330)
        Me.GroupControl23.Text = "Açıklama"
        '
        'txtAciklama
        '
        Me.txtAciklama.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAciklama.Location = New System.Drawing.Point(2, 23)
        Me.txtAciklama.Name = "txtAciklama"
        Me.txtAciklama.Size = New System.Drawing.Size(396, 300)
        '
        'GroupControl22
        '
        Me.GroupControl22.Location = New System.Drawing.Point(5, 370)
        Me.GroupControl22.Name = "GroupControl22"
        Me.GroupControl22.Size = New System.Drawing.Size(1175, 250)
        Me.GroupControl22.Text = "Seferler"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'GrdCntrlSfrBilgileri
        '
        Me.GrdCntrlSfrBilgileri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdCntrlSfrBilgileri.Location = New System.Drawing.Point(2, 23)
        Me.GrdCntrlSfrBilgileri.MainView = Me.GridView8
        Me.GrdCntrlSfrBilgileri.Name = "GrdCntrlSfrBilgileri"
        Me.GrdCntrlSfrBilgileri.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1})
        Me.GrdCntrlSfrBilgileri.Size = New System.Drawing.Size(400, 200)
        Me.GrdCntrlSfrBilgileri.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView8})
        '
        'GridView8
        '
        Me.GridView8.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn47, Me.GridColumn48, Me.GridColumn49, Me.GridColumn50, Me.GridColumn51, Me.GridColumn52, Me.GridColumn53, Me.GridColumn54, Me.GridColumn55, Me.GridColumn56, Me.GridColumn57, Me.GridColumn58, Me.GridColumn59})
        Me.GridView8.GridControl = Me.GrdCntrlSfrBilgileri
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsBehavior.Editable = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        '
        'GridColumn47
        '
        Me.GridColumn47.Caption = "Sefer No"
        Me.GridColumn47.FieldName = "SFRID"
        Me.GridColumn47.Name = "GridColumn47"
        '
        'GridColumn48
        '
        Me.GridColumn48.Caption = "Çıkış Tarihi"
        Me.GridColumn48.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.GridColumn48.FieldName = "SFRCIKISTAR"
        Me.GridColumn48.Name = "GridColumn48"
        Me.GridColumn48.Visible = True
        Me.GridColumn48.VisibleIndex = 0
        '
        'GridColumn49
        '
        Me.GridColumn49.Caption = "Çıkış Saati"
        Me.GridColumn49.FieldName = "SFRCIKISSAAT"
        Me.GridColumn49.Name = "GridColumn49"
        Me.GridColumn49.Visible = True
        Me.GridColumn49.VisibleIndex = 1
        '
        'GridColumn50
        '
        Me.GridColumn50.Caption = "Çıkış Km"
        Me.GridColumn50.FieldName = "SFRCIKISKM"
        Me.GridColumn50.Name = "GridColumn50"
        Me.GridColumn50.Visible = True
        Me.GridColumn50.VisibleIndex = 2
        '
        'GridColumn51
        '
        Me.GridColumn51.Caption = "Dönüş Tarihi"
        Me.GridColumn51.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.GridColumn51.FieldName = "SFRDONUSTAR"
        Me.GridColumn51.Name = "GridColumn51"
        Me.GridColumn51.Visible = True
        Me.GridColumn51.VisibleIndex = 3
        '
        'GridColumn52
        '
        Me.GridColumn52.Caption = "Dönüş Saati"
        Me.GridColumn52.FieldName = "SFRDONUSSAAT"
        Me.GridColumn52.Name = "GridColumn52"
        Me.GridColumn52.Visible = True
        Me.GridColumn52.VisibleIndex = 4
        '
        'GridColumn53
        '
        Me.GridColumn53.Caption = "Dönüş Km"
        Me.GridColumn53.FieldName = "SFRDONUSKM"
        Me.GridColumn53.Name = "GridColumn53"
        Me.GridColumn53.Visible = True
        Me.GridColumn53.VisibleIndex = 5
        '
        'GridColumn54
        '
        Me.GridColumn54.Caption = "Toplam Km"
        Me.GridColumn54.FieldName = "SFRTPLMKM"
        Me.GridColumn54.Name = "GridColumn54"
        Me.GridColumn54.Visible = True
        Me.GridColumn54.VisibleIndex = 6
        '
        'GridColumn55
        '
        Me.GridColumn55.Caption = "Toplam Süre"
        Me.GridColumn55.FieldName = "SFRTPLMSURE"
        Me.GridColumn55.Name = "GridColumn55"
        Me.GridColumn55.Visible = True
        Me.GridColumn55.VisibleIndex = 7
        '
        'GridColumn56
        '
        Me.GridColumn56.Caption = "Görev Yeri"
        Me.GridColumn56.FieldName = "SFRGOREVYERI"
        Me.GridColumn56.Name = "GridColumn56"
        Me.GridColumn56.Visible = True
        Me.GridColumn56.VisibleIndex = 8
        '
        'GridColumn57
        '
        Me.GridColumn57.Caption = "Görevlendiren"
        Me.GridColumn57.FieldName = "SFRGOREVLENDIREN"
        Me.GridColumn57.Name = "GridColumn57"
        Me.GridColumn57.Visible = True
        Me.GridColumn57.VisibleIndex = 9
        '
        'GridColumn58
        '
        Me.GridColumn58.Caption = "Görevli"
        Me.GridColumn58.FieldName = "SFRGOREVLI"
        Me.GridColumn58.Name = "GridColumn58"
        Me.GridColumn58.Visible = True
        Me.GridColumn58.VisibleIndex = 10
        '
        'GridColumn59
        '
        Me.GridColumn59.Caption = "Açıklama"
        Me.GridColumn59.FieldName = "SFRACIKLAMA"
        Me.GridColumn59.Name = "GridColumn59"
        Me.GridColumn59.Visible = True
        Me.GridColumn59.VisibleIndex = 11
        '
        'txtnot
        '
        Me.txtnot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtnot.Location = New System.Drawing.Point(0, 0)
        Me.txtnot.Name = "txtnot"
        Me.txtnot.Size = New System.Drawing.Size(1000, 600)
        '
        'GridControl4
        '
        Me.GridControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl4.Location = New System.Drawing.Point(2, 23)
        Me.GridControl4.MainView = Me.GridView4
        Me.GridControl4.Name = "GridControl4"
        Me.GridControl4.Size = New System.Drawing.Size(400, 200)
        Me.GridControl4.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {})
        Me.GridView4.GridControl = Me.GridControl4
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsBehavior.Editable = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'RibbonControl1
        '
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKaydet, Me.btnKaydetYeni, Me.BarButtonItem1, Me.btnSil, Me.BarButtonItem19, Me.BarButtonItem20, Me.btnYazdir, Me.BarButtonItem21, Me.BarButtonItem4, Me.BarButtonItem6, Me.BarButtonItem22, Me.BarButtonItem23, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem24, Me.BarLargeButtonItem1, Me.BarLargeButtonItem2, Me.BarLargeButtonItem3, Me.BarLargeButtonItem4})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 42
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage2})
        Me.RibbonControl1.Size = New System.Drawing.Size(1280, 110)
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Araç Kartı"
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3})
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "Notlar"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnKaydet)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnKaydetYeni)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem1)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnSil)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem19)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem20)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnYazdir)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem21)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "İşlemler"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarLargeButtonItem1)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarLargeButtonItem2)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarLargeButtonItem3)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarLargeButtonItem4)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Kayıtlar Arası Geçiş"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem4)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem6)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem22)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem23)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem2)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem3)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem24)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Not İşlemleri"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar5, Me.Bar6, Me.Bar2, Me.Bar1, Me.Bar4, Me.Bar7})
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl4)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl5)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl1)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl2)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl3)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl6)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSigortaKaydet, Me.btnSigortaYeni, Me.btnSigortaSil, Me.BarButtonItem38, Me.BarButtonItem39, Me.BarButtonItem40, Me.btnCezaKaydet, Me.btnCezaYeni, Me.btnCezaSil, Me.btnCezaYazdir, Me.btnMuayeneKaydet, Me.btnMuayeneYeni, Me.btnMuayeneSil, Me.btnMuayeneYazdir, Me.btnBakimKaydet, Me.btnBakimYeni, Me.btnBakimSil, Me.btnBakimYazdir, Me.btnSeferKaydet, Me.btnSeferYeni, Me.btnSeferSil, Me.btnSeferYazdir})
        Me.BarManager1.MaxItemId = 42
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.StandaloneBarDockControl4)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.GroupControl15)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupControl10)
        Me.SplitContainerControl2.SplitterPosition = 380
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.StandaloneBarDockControl5)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl18)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl11)
        Me.SplitContainerControl1.SplitterPosition = 380
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.StandaloneBarDockControl1)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.GroupControl3)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.GroupControl12)
        Me.SplitContainerControl3.SplitterPosition = 400
        '
        'GroupControl16 (içerik)
        '
        Me.GroupControl16.Controls.Add(Me.SimpleButton2)
        Me.GroupControl16.Controls.Add(Me.txtOzkod3)
        Me.GroupControl16.Controls.Add(Me.LabelControl81)
        Me.GroupControl16.Controls.Add(Me.txtOzkod2)
        Me.GroupControl16.Controls.Add(Me.LabelControl80)
        Me.GroupControl16.Controls.Add(Me.txtOzkod1)
        Me.GroupControl16.Controls.Add(Me.LabelControl79)
        Me.GroupControl16.Controls.Add(Me.txtdurum)
        Me.GroupControl16.Controls.Add(Me.LabelControl9)
        Me.GroupControl16.Controls.Add(Me.txtdemirbasno)
        Me.GroupControl16.Controls.Add(Me.LabelControl8)
        Me.GroupControl16.Controls.Add(Me.txthgsno)
        Me.GroupControl16.Controls.Add(Me.LabelControl7)
        Me.GroupControl16.Controls.Add(Me.txtvites)
        Me.GroupControl16.Controls.Add(Me.LabelControl67)
        Me.GroupControl16.Controls.Add(Me.txtyakitturu)
        Me.GroupControl16.Controls.Add(Me.LabelControl6)
        Me.GroupControl16.Controls.Add(Me.txtmodel)
        Me.GroupControl16.Controls.Add(Me.LabelControl5)
        Me.GroupControl16.Controls.Add(Me.txttip)
        Me.GroupControl16.Controls.Add(Me.LabelControl4)
        Me.GroupControl16.Controls.Add(Me.txtmarka)
        Me.GroupControl16.Controls.Add(Me.LabelControl3)
        Me.GroupControl16.Controls.Add(Me.txtplaka)
        Me.GroupControl16.Controls.Add(Me.LabelControl2)
        Me.GroupControl16.Controls.Add(Me.txtaraccinsi)
        Me.GroupControl16.Controls.Add(Me.LabelControl1)
        '
        'GroupControl1 (içerik)
        '
        Me.GroupControl1.Controls.Add(Me.txtsatnot)
        Me.GroupControl1.Controls.Add(Me.LabelControl25)
        Me.GroupControl1.Controls.Add(Me.txtsatkmbaslangictar)
        Me.GroupControl1.Controls.Add(Me.LabelControl23)
        Me.GroupControl1.Controls.Add(Me.txtsatbaslangickm)
        Me.GroupControl1.Controls.Add(Me.LabelControl22)
        Me.GroupControl1.Controls.Add(Me.txtsatgarantibitis)
        Me.GroupControl1.Controls.Add(Me.LabelControl21)
        Me.GroupControl1.Controls.Add(Me.txtsatgarantibaslangic)
        Me.GroupControl1.Controls.Add(Me.LabelControl20)
        Me.GroupControl1.Controls.Add(Me.txtsatekmasraf)
        Me.GroupControl1.Controls.Add(Me.LabelControl19)
        Me.GroupControl1.Controls.Add(Me.txtsatfiyat)
        Me.GroupControl1.Controls.Add(Me.LabelControl18)
        Me.GroupControl1.Controls.Add(Me.txtsatevrakno)
        Me.GroupControl1.Controls.Add(Me.LabelControl17)
        Me.GroupControl1.Controls.Add(Me.txtsatalinmatar)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.txtsatadres)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.txtsatfax)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.txtsattelefon)
        Me.GroupControl1.Controls.Add(Me.LabelControl13)
        Me.GroupControl1.Controls.Add(Me.txtsatcepno)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.txtsatyetkili)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.txtsatcarunvan)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        '
        'GroupControl2 (içerik)
        '
        Me.GroupControl2.Controls.Add(Me.txtruhromorkagirlik)
        Me.GroupControl2.Controls.Add(Me.LabelControl42)
        Me.GroupControl2.Controls.Add(Me.txtruhazamiyuk)
        Me.GroupControl2.Controls.Add(Me.LabelControl41)
        Me.GroupControl2.Controls.Add(Me.txtruhnetagirlik)
        Me.GroupControl2.Controls.Add(Me.LabelControl40)
        Me.GroupControl2.Controls.Add(Me.txtruhtrafikcikis)
        Me.GroupControl2.Controls.Add(Me.LabelControl39)
        Me.GroupControl2.Controls.Add(Me.txtruhdaire)
        Me.GroupControl2.Controls.Add(Me.LabelControl38)
        Me.GroupControl2.Controls.Add(Me.txtruhserino)
        Me.GroupControl2.Controls.Add(Me.LabelControl37)
        Me.GroupControl2.Controls.Add(Me.txtruhkullanimamaci)
        Me.GroupControl2.Controls.Add(Me.LabelControl36)
        Me.GroupControl2.Controls.Add(Me.txtruhkullanimturu)
        Me.GroupControl2.Controls.Add(Me.LabelControl35)
        Me.GroupControl2.Controls.Add(Me.txtruhuretim)
        Me.GroupControl2.Controls.Add(Me.LabelControl34)
        Me.GroupControl2.Controls.Add(Me.txtruhilkmuayenetar)
        Me.GroupControl2.Controls.Add(Me.LabelControl33)
        Me.GroupControl2.Controls.Add(Me.txtruharactipi)
        Me.GroupControl2.Controls.Add(Me.LabelControl32)
        Me.GroupControl2.Controls.Add(Me.txtruhsasino)
        Me.GroupControl2.Controls.Add(Me.LabelControl31)
        Me.GroupControl2.Controls.Add(Me.txtruhmotorno)
        Me.GroupControl2.Controls.Add(Me.LabelControl30)
        Me.GroupControl2.Controls.Add(Me.txtruhtesciltar)
        Me.GroupControl2.Controls.Add(Me.LabelControl29)
        Me.GroupControl2.Controls.Add(Me.txtruhtescilno)
        Me.GroupControl2.Controls.Add(Me.LabelControl28)
        Me.GroupControl2.Controls.Add(Me.txtruhverildigiyer)
        Me.GroupControl2.Controls.Add(Me.LabelControl27)
        Me.GroupControl2.Controls.Add(Me.txtruhveridigitar)
        Me.GroupControl2.Controls.Add(Me.LabelControl26)
        '
        'GroupControl17 (içerik)
        '
        Me.GroupControl17.Controls.Add(Me.btnFotoSil)
        Me.GroupControl17.Controls.Add(Me.btnFotoEkle)
        Me.GroupControl17.Controls.Add(Me.txtresim)
        '
        'GroupControl15 (içerik)
        '
        Me.GroupControl15.Controls.Add(Me.txtsigortaid)
        Me.GroupControl15.Controls.Add(Me.txtsigortaaciklama)
        Me.GroupControl15.Controls.Add(Me.LabelControl53)
        Me.GroupControl15.Controls.Add(Me.txtsigortatutar)
        Me.GroupControl15.Controls.Add(Me.LabelControl52)
        Me.GroupControl15.Controls.Add(Me.txtsigortapoliceno)
        Me.GroupControl15.Controls.Add(Me.LabelControl51)
        Me.GroupControl15.Controls.Add(Me.txtsigortafirma)
        Me.GroupControl15.Controls.Add(Me.LabelControl50)
        Me.GroupControl15.Controls.Add(Me.txtsigortabitis)
        Me.GroupControl15.Controls.Add(Me.LabelControl49)
        Me.GroupControl15.Controls.Add(Me.txtsigortabaslangic)
        Me.GroupControl15.Controls.Add(Me.LabelControl48)
        Me.GroupControl15.Controls.Add(Me.txtsigortatip)
        Me.GroupControl15.Controls.Add(Me.LabelControl47)
        '
        'GroupControl10 (içerik)
        '
        Me.GroupControl10.Controls.Add(Me.GridControl2)
        '
        'GroupControl18 (içerik)
        '
        Me.GroupControl18.Controls.Add(Me.txtmtvid)
        Me.GroupControl18.Controls.Add(Me.txtmtvaciklama)
        Me.GroupControl18.Controls.Add(Me.LabelControl24)
        Me.GroupControl18.Controls.Add(Me.txtmtvodemetip)
        Me.GroupControl18.Controls.Add(Me.LabelControl45)
        Me.GroupControl18.Controls.Add(Me.chkmtvodendi)
        Me.GroupControl18.Controls.Add(Me.txtmtvtutar)
        Me.GroupControl18.Controls.Add(Me.LabelControl46)
        Me.GroupControl18.Controls.Add(Me.txtmtvtipi)
        Me.GroupControl18.Controls.Add(Me.LabelControl44)
        Me.GroupControl18.Controls.Add(Me.txtmtvyil)
        Me.GroupControl18.Controls.Add(Me.LabelControl43)
        '
        'GroupControl11 (içerik)
        '
        Me.GroupControl11.Controls.Add(Me.GridControl1)
        '
        'GroupControl3 (içerik)
        '
        Me.GroupControl3.Controls.Add(Me.txtcezaid)
        Me.GroupControl3.Controls.Add(Me.cezapanel)
        Me.GroupControl3.Controls.Add(Me.chkcezaodendi)
        Me.GroupControl3.Controls.Add(Me.txtcezaaciklama)
        Me.GroupControl3.Controls.Add(Me.LabelControl65)
        Me.GroupControl3.Controls.Add(Me.txtcezamaddeaciklama)
        Me.GroupControl3.Controls.Add(Me.LabelControl60)
        Me.GroupControl3.Controls.Add(Me.txtcezamaddeleri)
        Me.GroupControl3.Controls.Add(Me.LabelControl59)
        Me.GroupControl3.Controls.Add(Me.txtcezasurucu)
        Me.GroupControl3.Controls.Add(Me.LabelControl58)
        Me.GroupControl3.Controls.Add(Me.txtcezatutar)
        Me.GroupControl3.Controls.Add(Me.LabelControl57)
        Me.GroupControl3.Controls.Add(Me.txtcezano)
        Me.GroupControl3.Controls.Add(Me.LabelControl56)
        Me.GroupControl3.Controls.Add(Me.txtcezatebligtar)
        Me.GroupControl3.Controls.Add(Me.LabelControl55)
        Me.GroupControl3.Controls.Add(Me.txtcezatar)
        Me.GroupControl3.Controls.Add(Me.LabelControl54)
        '
        'cezapanel (içerik)
        '
        Me.cezapanel.Controls.Add(Me.txtcezaodenentutar)
        Me.cezapanel.Controls.Add(Me.LabelControl64)
        Me.cezapanel.Controls.Add(Me.txtcezaodemeturu)
        Me.cezapanel.Controls.Add(Me.LabelControl63)
        Me.cezapanel.Controls.Add(Me.txtcezaodemeno)
        Me.cezapanel.Controls.Add(Me.LabelControl62)
        Me.cezapanel.Controls.Add(Me.txtcezaodemetar)
        Me.cezapanel.Controls.Add(Me.LabelControl61)
        '
        'GroupControl12 (içerik)
        '
        Me.GroupControl12.Controls.Add(Me.GridControl3)
        '
        'GroupControl6 (içerik)
        '
        Me.GroupControl6.Controls.Add(Me.txttuvid)
        Me.GroupControl6.Controls.Add(Me.txttuvsonuc)
        Me.GroupControl6.Controls.Add(Me.LabelControl72)
        Me.GroupControl6.Controls.Add(Me.txttuvkusur)
        Me.GroupControl6.Controls.Add(Me.LabelControl71)
        Me.GroupControl6.Controls.Add(Me.txttuvtutar)
        Me.GroupControl6.Controls.Add(Me.LabelControl70)
        Me.GroupControl6.Controls.Add(Me.txttuvbitistar)
        Me.GroupControl6.Controls.Add(Me.LabelControl69)
        Me.GroupControl6.Controls.Add(Me.txttuvtar)
        Me.GroupControl6.Controls.Add(Me.LabelControl68)
        '
        'GroupControl13 (içerik)
        '
        Me.GroupControl13.Controls.Add(Me.GridControl5)
        '
        'GroupControl9 (içerik)
        '
        Me.GroupControl9.Controls.Add(Me.txtbakimid)
        Me.GroupControl9.Controls.Add(Me.txtbakimaciklama)
        Me.GroupControl9.Controls.Add(Me.LabelControl78)
        Me.GroupControl9.Controls.Add(Me.txtbakimkm)
        Me.GroupControl9.Controls.Add(Me.LabelControl77)
        Me.GroupControl9.Controls.Add(Me.txtbakimcarunvan)
        Me.GroupControl9.Controls.Add(Me.LabelControl76)
        Me.GroupControl9.Controls.Add(Me.txtbakimcarkod)
        Me.GroupControl9.Controls.Add(Me.LabelControl75)
        Me.GroupControl9.Controls.Add(Me.txtbakimevrakno)
        Me.GroupControl9.Controls.Add(Me.LabelControl74)
        Me.GroupControl9.Controls.Add(Me.txtbakimtar)
        Me.GroupControl9.Controls.Add(Me.LabelControl73)
        '
        'GroupControl8 (içerik)
        '
        Me.GroupControl8.Controls.Add(Me.GridControl6)
        '
        'GroupControl14 (içerik)
        '
        Me.GroupControl14.Controls.Add(Me.GridControl7)
        '
        'GroupControl21 (içerik)
        '
        Me.GroupControl21.Controls.Add(Me.txtseferid)
        Me.GroupControl21.Controls.Add(Me.txtGorevli)
        Me.GroupControl21.Controls.Add(Me.LabelControl93)
        Me.GroupControl21.Controls.Add(Me.txtGorevlendiren)
        Me.GroupControl21.Controls.Add(Me.LabelControl92)
        Me.GroupControl21.Controls.Add(Me.txtGorevYeri)
        Me.GroupControl21.Controls.Add(Me.LabelControl91)
        Me.GroupControl21.Controls.Add(Me.txtToplamSure)
        Me.GroupControl21.Controls.Add(Me.LabelControl90)
        Me.GroupControl21.Controls.Add(Me.txtToplamKm)
        Me.GroupControl21.Controls.Add(Me.LabelControl89)
        Me.GroupControl21.Controls.Add(Me.txtDonusKm)
        Me.GroupControl21.Controls.Add(Me.LabelControl88)
        Me.GroupControl21.Controls.Add(Me.txtDonusSaat)
        Me.GroupControl21.Controls.Add(Me.txtDonusTar)
        Me.GroupControl21.Controls.Add(Me.LabelControl87)
        Me.GroupControl21.Controls.Add(Me.txtCikisKm)
        Me.GroupControl21.Controls.Add(Me.LabelControl86)
        Me.GroupControl21.Controls.Add(Me.txtCikisSaat)
        Me.GroupControl21.Controls.Add(Me.txtCikisTar)
        Me.GroupControl21.Controls.Add(Me.LabelControl85)
        Me.GroupControl21.Controls.Add(Me.txtSeferPlaka)
        Me.GroupControl21.Controls.Add(Me.LabelControl84)
        '
        'GroupControl23 (içerik)
        '
        Me.GroupControl23.Controls.Add(Me.txtAciklama)
        '
        'GroupControl22 (içerik)
        '
        Me.GroupControl22.Controls.Add(Me.GrdCntrlSfrBilgileri)
        '
        'XtraTabControl_arac
        '
        Me.XtraTabControl_arac.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl_arac.Name = "XtraTabControl_arac"
        Me.XtraTabControl_arac.SelectedTabPage = Me.sayfa_info
        Me.XtraTabControl_arac.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.sayfa_info, Me.sayfa_sigorta, Me.sayfa_mtv, Me.sayfa_ceza, Me.sayfa_tuv, Me.sayfa_bakim, Me.sayfa_sefer, Me.sayfa_not, Me.sayfa_Dokuman, Me.sayfa_EksozMuayene, Me.sayfa_tasimaizinBelgesi})
        '
        'sayfa_info
        '
        Me.sayfa_info.Controls.Add(Me.txtbekle)
        Me.sayfa_info.Controls.Add(Me.txtid)
        Me.sayfa_info.Controls.Add(Me.GroupControl17)
        Me.sayfa_info.Controls.Add(Me.GroupControl2)
        Me.sayfa_info.Controls.Add(Me.GroupControl1)
        Me.sayfa_info.Controls.Add(Me.GroupControl16)
        Me.sayfa_info.Name = "sayfa_info"
        Me.sayfa_info.Text = "Araç Bilgileri"
        '
        'sayfa_sigorta
        '
        Me.sayfa_sigorta.Controls.Add(Me.SplitContainerControl2)
        Me.sayfa_sigorta.Name = "sayfa_sigorta"
        Me.sayfa_sigorta.PageVisible = False
        Me.sayfa_sigorta.Text = "Sigorta"
        '
        'sayfa_mtv
        '
        Me.sayfa_mtv.Controls.Add(Me.SplitContainerControl1)
        Me.sayfa_mtv.Name = "sayfa_mtv"
        Me.sayfa_mtv.PageVisible = False
        Me.sayfa_mtv.Text = "MTV"
        '
        'sayfa_ceza
        '
        Me.sayfa_ceza.Controls.Add(Me.SplitContainerControl3)
        Me.sayfa_ceza.Name = "sayfa_ceza"
        Me.sayfa_ceza.PageVisible = False
        Me.sayfa_ceza.Text = "Cezalar"
        '
        'sayfa_tuv
        '
        Me.sayfa_tuv.Controls.Add(Me.GroupControl13)
        Me.sayfa_tuv.Controls.Add(Me.GroupControl6)
        Me.sayfa_tuv.Controls.Add(Me.StandaloneBarDockControl2)
        Me.sayfa_tuv.Name = "sayfa_tuv"
        Me.sayfa_tuv.PageVisible = False
        Me.sayfa_tuv.Text = "Muayene (TÜV)"
        '
        'sayfa_bakim
        '
        Me.sayfa_bakim.Controls.Add(Me.GroupControl14)
        Me.sayfa_bakim.Controls.Add(Me.GroupControl8)
        Me.sayfa_bakim.Controls.Add(Me.GroupControl9)
        Me.sayfa_bakim.Controls.Add(Me.StandaloneBarDockControl3)
        Me.sayfa_bakim.Name = "sayfa_bakim"
        Me.sayfa_bakim.PageVisible = False
        Me.sayfa_bakim.Text = "Bakım"
        '
        'sayfa_sefer
        '
        Me.sayfa_sefer.Controls.Add(Me.GroupControl22)
        Me.sayfa_sefer.Controls.Add(Me.GroupControl23)
        Me.sayfa_sefer.Controls.Add(Me.GroupControl21)
        Me.sayfa_sefer.Controls.Add(Me.StandaloneBarDockControl6)
        Me.sayfa_sefer.Name = "sayfa_sefer"
        Me.sayfa_sefer.PageVisible = False
        Me.sayfa_sefer.Text = "Seferler"
        '
        'sayfa_not
        '
        Me.sayfa_not.Controls.Add(Me.txtnot)
        Me.sayfa_not.Name = "sayfa_not"
        Me.sayfa_not.Text = "Notlar"
        '
        'sayfa_Dokuman
        '
        Me.sayfa_Dokuman.Controls.Add(Me.GridControl4)
        Me.sayfa_Dokuman.Name = "sayfa_Dokuman"
        Me.sayfa_Dokuman.Text = "Dokümanlar"
        '
        'sayfa_EksozMuayene
        '
        Me.sayfa_EksozMuayene.Name = "sayfa_EksozMuayene"
        Me.sayfa_EksozMuayene.Text = "Egzoz Muayenesi"
        '
        'sayfa_tasimaizinBelgesi
        '
        Me.sayfa_tasimaizinBelgesi.Name = "sayfa_tasimaizinBelgesi"
        Me.sayfa_tasimaizinBelgesi.Text = "Taşıma İzin Belgesi"
        '
        'frm_arac
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 740)
        Me.Controls.Add(Me.XtraTabControl_arac)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Name = "frm_arac"
        Me.Ribbon = Me.RibbonControl1
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Araç Kartı"
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents txtaraccinsi As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtplaka As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txttip As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtmodel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtyakitturu As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txthgsno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtdemirbasno As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtdurum As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtsatalinmatar As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtsatgarantibaslangic As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtsatevrakno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtsatfax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtsatcepno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtsatyetkili As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtsatcarunvan As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtsatgarantibitis As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtsatkmbaslangictar As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtsatekmasraf As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtsatbaslangickm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtsatfiyat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarLargeButtonItem1 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem2 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents txtrowcount As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
End Class
