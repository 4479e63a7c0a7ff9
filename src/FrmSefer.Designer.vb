<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSefer
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSefer))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKaydetYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btn_kapat = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.txtDonusSaat = New DevExpress.XtraEditors.TimeEdit()
        Me.txtCikisSaat = New DevExpress.XtraEditors.TimeEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.txtAciklama = New DevExpress.XtraEditors.MemoEdit()
        Me.txtGorevli = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGorevlendiren = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGorevYeri = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtToplamSure = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtToplamKm = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDonusKm = New DevExpress.XtraEditors.TextEdit()
        Me.txtCikisKm = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDonusTar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCikisTar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtplaka = New DevExpress.XtraEditors.LookUpEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GrdCntrlSeferBilgileri = New DevExpress.XtraGrid.GridControl()
        Me.GrdViewSeferBilgileri = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtDonusSaat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCikisSaat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtAciklama.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGorevli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGorevlendiren.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGorevYeri.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtToplamSure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtToplamKm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDonusKm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCikisKm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDonusTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDonusTar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCikisTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCikisTar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtplaka.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GrdCntrlSeferBilgileri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdViewSeferBilgileri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.FloatLocation = New System.Drawing.Point(500, 0)
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKaydet, Me.BarButtonItem2, Me.btnKaydetYeni, Me.btnYeni, Me.btnSil, Me.btn_kapat})
        Me.BarManager1.MaxItemId = 6
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnKaydet), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKaydetYeni), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeni, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSil, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btn_kapat, True)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.MinHeight = 35
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnKaydet
        '
        Me.btnKaydet.Caption = "Kaydet"
        Me.btnKaydet.Id = 0
        Me.btnKaydet.ImageOptions.Image = CType(resources.GetObject("btnKaydet.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKaydet.ImageOptions.LargeImage = CType(resources.GetObject("btnKaydet.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKaydet.Name = "btnKaydet"
        Me.btnKaydet.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Kaydet Yeni"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ImageOptions.Image = CType(resources.GetObject("BarButtonItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'btnKaydetYeni
        '
        Me.btnKaydetYeni.Caption = "Kaydet && Yeni"
        Me.btnKaydetYeni.Id = 2
        Me.btnKaydetYeni.Name = "btnKaydetYeni"
        '
        'btnYeni
        '
        Me.btnYeni.Caption = "Yeni"
        Me.btnYeni.Id = 3
        Me.btnYeni.ImageOptions.Image = My.Resources.Resources.additem_16x16
        Me.btnYeni.ImageOptions.LargeImage = My.Resources.Resources.additem_32x32
        Me.btnYeni.Name = "btnYeni"
        Me.btnYeni.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnSil
        '
        Me.btnSil.Caption = "Sil"
        Me.btnSil.Id = 4
        Me.btnSil.ImageOptions.Image = My.Resources.Resources.deletelist_16x16
        Me.btnSil.ImageOptions.LargeImage = My.Resources.Resources.deletelist_32x32
        Me.btnSil.Name = "btnSil"
        Me.btnSil.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btn_kapat
        '
        Me.btn_kapat.Caption = "Kapat"
        Me.btn_kapat.Id = 5
        Me.btn_kapat.ImageOptions.Image = My.Resources.Resources.close_16x16
        Me.btn_kapat.ImageOptions.LargeImage = My.Resources.Resources.close_32x32
        Me.btn_kapat.Name = "btn_kapat"
        Me.btn_kapat.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1114, 35)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 554)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1114, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 35)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 519)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1114, 35)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 519)
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Kaydet && Yeni"
        Me.BarButtonItem7.Id = 7
        Me.BarButtonItem7.ImageOptions.Image = CType(resources.GetObject("BarButtonItem7.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem7.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem7.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem7.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2)
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "Kaydet && Yeni"
        Me.BarButtonItem8.Id = 7
        Me.BarButtonItem8.ImageOptions.Image = CType(resources.GetObject("BarButtonItem8.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem8.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem8.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem8.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2)
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "Kaydet && Yeni"
        Me.BarButtonItem9.Id = 7
        Me.BarButtonItem9.ImageOptions.Image = CType(resources.GetObject("BarButtonItem9.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem9.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem9.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem9.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2)
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(842, 135)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl11.TabIndex = 5
        Me.LabelControl11.Text = "Görevli Personel"
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.txtDonusSaat)
        Me.GroupControl2.Controls.Add(Me.txtCikisSaat)
        Me.GroupControl2.Controls.Add(Me.GroupControl4)
        Me.GroupControl2.Controls.Add(Me.txtGorevli)
        Me.GroupControl2.Controls.Add(Me.LabelControl21)
        Me.GroupControl2.Controls.Add(Me.txtGorevlendiren)
        Me.GroupControl2.Controls.Add(Me.LabelControl20)
        Me.GroupControl2.Controls.Add(Me.txtGorevYeri)
        Me.GroupControl2.Controls.Add(Me.LabelControl19)
        Me.GroupControl2.Controls.Add(Me.txtToplamSure)
        Me.GroupControl2.Controls.Add(Me.LabelControl18)
        Me.GroupControl2.Controls.Add(Me.txtToplamKm)
        Me.GroupControl2.Controls.Add(Me.LabelControl17)
        Me.GroupControl2.Controls.Add(Me.txtDonusKm)
        Me.GroupControl2.Controls.Add(Me.txtCikisKm)
        Me.GroupControl2.Controls.Add(Me.LabelControl15)
        Me.GroupControl2.Controls.Add(Me.LabelControl16)
        Me.GroupControl2.Controls.Add(Me.txtDonusTar)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.LabelControl14)
        Me.GroupControl2.Controls.Add(Me.txtCikisTar)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Controls.Add(Me.LabelControl13)
        Me.GroupControl2.Controls.Add(Me.LabelControl12)
        Me.GroupControl2.Controls.Add(Me.txtplaka)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl2.Location = New System.Drawing.Point(0, 35)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1114, 262)
        Me.GroupControl2.TabIndex = 6
        Me.GroupControl2.Text = "Sefer Bilgileri"
        '
        'txtDonusSaat
        '
        Me.txtDonusSaat.EditValue = New Date(2023, 4, 11, 0, 0, 0, 0)
        Me.txtDonusSaat.Location = New System.Drawing.Point(531, 101)
        Me.txtDonusSaat.MenuManager = Me.BarManager1
        Me.txtDonusSaat.Name = "txtDonusSaat"
        Me.txtDonusSaat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDonusSaat.Properties.TimeEditStyle = DevExpress.XtraEditors.Repository.TimeEditStyle.TouchUI
        Me.txtDonusSaat.Size = New System.Drawing.Size(100, 20)
        Me.txtDonusSaat.TabIndex = 29
        Me.txtDonusSaat.Visible = False
        '
        'txtCikisSaat
        '
        Me.txtCikisSaat.EditValue = New Date(2023, 4, 11, 0, 0, 0, 0)
        Me.txtCikisSaat.Location = New System.Drawing.Point(531, 73)
        Me.txtCikisSaat.MenuManager = Me.BarManager1
        Me.txtCikisSaat.Name = "txtCikisSaat"
        Me.txtCikisSaat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCikisSaat.Properties.TimeEditStyle = DevExpress.XtraEditors.Repository.TimeEditStyle.TouchUI
        Me.txtCikisSaat.Size = New System.Drawing.Size(100, 20)
        Me.txtCikisSaat.TabIndex = 28
        Me.txtCikisSaat.Visible = False
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.txtAciklama)
        Me.GroupControl4.Location = New System.Drawing.Point(737, 26)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(365, 230)
        Me.GroupControl4.TabIndex = 27
        Me.GroupControl4.Text = "Açıklama"
        '
        'txtAciklama
        '
        Me.txtAciklama.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAciklama.Location = New System.Drawing.Point(2, 23)
        Me.txtAciklama.MenuManager = Me.BarManager1
        Me.txtAciklama.Name = "txtAciklama"
        Me.txtAciklama.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtAciklama.Properties.MaxLength = 200
        Me.txtAciklama.Size = New System.Drawing.Size(361, 205)
        Me.txtAciklama.TabIndex = 0
        '
        'txtGorevli
        '
        Me.txtGorevli.Location = New System.Drawing.Point(380, 203)
        Me.txtGorevli.MenuManager = Me.BarManager1
        Me.txtGorevli.Name = "txtGorevli"
        Me.txtGorevli.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtGorevli.Size = New System.Drawing.Size(158, 20)
        Me.txtGorevli.TabIndex = 26
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(288, 206)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl21.TabIndex = 25
        Me.LabelControl21.Text = "Görevli Personel"
        '
        'txtGorevlendiren
        '
        Me.txtGorevlendiren.Location = New System.Drawing.Point(108, 205)
        Me.txtGorevlendiren.MenuManager = Me.BarManager1
        Me.txtGorevlendiren.Name = "txtGorevlendiren"
        Me.txtGorevlendiren.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtGorevlendiren.Size = New System.Drawing.Size(158, 20)
        Me.txtGorevlendiren.TabIndex = 24
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(12, 206)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl20.TabIndex = 22
        Me.LabelControl20.Text = "Görevlendiren"
        '
        'txtGorevYeri
        '
        Me.txtGorevYeri.EnterMoveNextControl = True
        Me.txtGorevYeri.Location = New System.Drawing.Point(108, 175)
        Me.txtGorevYeri.Name = "txtGorevYeri"
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        Me.txtGorevYeri.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtGorevYeri.Properties.NullText = ""
        Me.txtGorevYeri.Size = New System.Drawing.Size(158, 24)
        Me.txtGorevYeri.TabIndex = 21
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(12, 180)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl19.TabIndex = 20
        Me.LabelControl19.Text = "Görev Yeri"
        '
        'txtToplamSure
        '
        Me.txtToplamSure.Location = New System.Drawing.Point(108, 231)
        Me.txtToplamSure.MenuManager = Me.BarManager1
        Me.txtToplamSure.Name = "txtToplamSure"
        Me.txtToplamSure.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtToplamSure.Properties.Appearance.Options.UseBackColor = True
        Me.txtToplamSure.Properties.ReadOnly = True
        Me.txtToplamSure.Size = New System.Drawing.Size(158, 20)
        Me.txtToplamSure.TabIndex = 19
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(12, 234)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl18.TabIndex = 18
        Me.LabelControl18.Text = "Toplam Süre"
        '
        'txtToplamKm
        '
        Me.txtToplamKm.Location = New System.Drawing.Point(380, 229)
        Me.txtToplamKm.MenuManager = Me.BarManager1
        Me.txtToplamKm.Name = "txtToplamKm"
        Me.txtToplamKm.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtToplamKm.Properties.Appearance.Options.UseBackColor = True
        Me.txtToplamKm.Properties.ReadOnly = True
        Me.txtToplamKm.Size = New System.Drawing.Size(158, 20)
        Me.txtToplamKm.TabIndex = 17
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(288, 234)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl17.TabIndex = 16
        Me.LabelControl17.Text = "Toplam Km"
        '
        'txtDonusKm
        '
        Me.txtDonusKm.Location = New System.Drawing.Point(108, 125)
        Me.txtDonusKm.MenuManager = Me.BarManager1
        Me.txtDonusKm.Name = "txtDonusKm"
        Me.txtDonusKm.Size = New System.Drawing.Size(158, 20)
        Me.txtDonusKm.TabIndex = 15
        '
        'txtCikisKm
        '
        Me.txtCikisKm.Location = New System.Drawing.Point(108, 151)
        Me.txtCikisKm.MenuManager = Me.BarManager1
        Me.txtCikisKm.Name = "txtCikisKm"
        Me.txtCikisKm.Size = New System.Drawing.Size(158, 20)
        Me.txtCikisKm.TabIndex = 14
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(12, 128)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl15.TabIndex = 13
        Me.LabelControl15.Text = "Dönüş Km"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(12, 154)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl16.TabIndex = 12
        Me.LabelControl16.Text = "Çıkış Km"
        '
        'txtDonusTar
        '
        Me.txtDonusTar.EditValue = Nothing
        Me.txtDonusTar.Location = New System.Drawing.Point(108, 99)
        Me.txtDonusTar.MenuManager = Me.BarManager1
        Me.txtDonusTar.Name = "txtDonusTar"
        Me.txtDonusTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDonusTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDonusTar.Properties.CalendarTimeProperties.MaskSettings.Set("mask", "g")
        Me.txtDonusTar.Properties.EditFormat.FormatString = ""
        Me.txtDonusTar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtDonusTar.Properties.MaskSettings.Set("mask", "g")
        Me.txtDonusTar.Size = New System.Drawing.Size(158, 20)
        Me.txtDonusTar.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(427, 104)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "Dönüş Tarih / Saat"
        Me.LabelControl2.Visible = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(12, 102)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl14.TabIndex = 9
        Me.LabelControl14.Text = "Dönüş Tarih / Saat"
        '
        'txtCikisTar
        '
        Me.txtCikisTar.EditValue = Nothing
        Me.txtCikisTar.Location = New System.Drawing.Point(108, 73)
        Me.txtCikisTar.MenuManager = Me.BarManager1
        Me.txtCikisTar.Name = "txtCikisTar"
        Me.txtCikisTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCikisTar.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtCikisTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCikisTar.Properties.CalendarTimeProperties.DisplayFormat.FormatString = "g"
        Me.txtCikisTar.Properties.CalendarTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtCikisTar.Properties.CalendarTimeProperties.EditFormat.FormatString = "g"
        Me.txtCikisTar.Properties.CalendarTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtCikisTar.Properties.CalendarTimeProperties.MaskSettings.Set("mask", "g")
        Me.txtCikisTar.Properties.DisplayFormat.FormatString = "g"
        Me.txtCikisTar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtCikisTar.Properties.EditFormat.FormatString = "g"
        Me.txtCikisTar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtCikisTar.Properties.MaskSettings.Set("mask", "g")
        Me.txtCikisTar.Size = New System.Drawing.Size(158, 20)
        Me.txtCikisTar.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(445, 76)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl1.TabIndex = 7
        Me.LabelControl1.Text = "Çıkış Tarih / Saat"
        Me.LabelControl1.Visible = False
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(12, 76)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl13.TabIndex = 7
        Me.LabelControl13.Text = "Çıkış Tarih / Saat"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(12, 50)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl12.TabIndex = 5
        Me.LabelControl12.Text = "Araç Plakası"
        '
        'txtplaka
        '
        Me.txtplaka.Location = New System.Drawing.Point(108, 47)
        Me.txtplaka.Name = "txtplaka"
        Me.txtplaka.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtplaka.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ARACID", "Name1", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default], DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("PLAKA", "Lütfen Seçim Yapınız ...")})
        Me.txtplaka.Properties.NullText = ""
        Me.txtplaka.Properties.PopupSizeable = False
        Me.txtplaka.Size = New System.Drawing.Size(158, 20)
        Me.txtplaka.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.GrdCntrlSeferBilgileri)
        ButtonImageOptions1.Image = My.Resources.Resources.export_16x16
        Me.GroupControl1.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Dışa Ver", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.GroupControl1.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.Location = New System.Drawing.Point(0, 297)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1114, 262)
        Me.GroupControl1.TabIndex = 7
        Me.GroupControl1.Text = "Sefer Listesi"
        '
        'GrdCntrlSeferBilgileri
        '
        Me.GrdCntrlSeferBilgileri.AllowDrop = True
        Me.GrdCntrlSeferBilgileri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdCntrlSeferBilgileri.Location = New System.Drawing.Point(2, 23)
        Me.GrdCntrlSeferBilgileri.MainView = Me.GrdViewSeferBilgileri
        Me.GrdCntrlSeferBilgileri.Name = "GrdCntrlSeferBilgileri"
        Me.GrdCntrlSeferBilgileri.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit6, Me.RepositoryItemCheckEdit7, Me.RepositoryItemCheckEdit1, Me.RepositoryItemDateEdit1})
        Me.GrdCntrlSeferBilgileri.Size = New System.Drawing.Size(1110, 237)
        Me.GrdCntrlSeferBilgileri.TabIndex = 1
        Me.GrdCntrlSeferBilgileri.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GrdViewSeferBilgileri})
        '
        'GrdViewSeferBilgileri
        '
        Me.GrdViewSeferBilgileri.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GrdViewSeferBilgileri.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GrdViewSeferBilgileri.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn3, Me.GridColumn1, Me.GridColumn2, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11})
        Me.GrdViewSeferBilgileri.CustomizationFormBounds = New System.Drawing.Rectangle(777, 332, 252, 266)
        Me.GrdViewSeferBilgileri.GridControl = Me.GrdCntrlSeferBilgileri
        Me.GrdViewSeferBilgileri.LevelIndent = 0
        Me.GrdViewSeferBilgileri.Name = "GrdViewSeferBilgileri"
        Me.GrdViewSeferBilgileri.OptionsBehavior.Editable = False
        Me.GrdViewSeferBilgileri.OptionsView.ColumnAutoWidth = False
        Me.GrdViewSeferBilgileri.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GrdViewSeferBilgileri.OptionsView.ShowGroupPanel = False
        Me.GrdViewSeferBilgileri.OptionsView.ShowIndicator = False
        Me.GrdViewSeferBilgileri.PreviewIndent = 0
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Araç Plakası"
        Me.GridColumn3.FieldName = "ARACPLAKA"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 0
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Çıkış Tarih  / Saat"
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.GridColumn1.FieldName = "CIKISTAR"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Dönüş Tarih  / Saat"
        Me.GridColumn2.FieldName = "DONUSTAR"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 2
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Sefer Çıkış Km"
        Me.GridColumn4.FieldName = "CIKISKM"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 4
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Sefer Dönüş Km"
        Me.GridColumn5.FieldName = "DONUSKM"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 5
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Toplam Süre"
        Me.GridColumn6.FieldName = "TOPLAMSURE"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Toplam Km"
        Me.GridColumn7.FieldName = "TOPLAMKM"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 6
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Görev Yeri"
        Me.GridColumn8.FieldName = "GOREVYER"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 7
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Görevlendiren"
        Me.GridColumn9.FieldName = "GOREVLENDIREN"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 8
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Görevli"
        Me.GridColumn10.FieldName = "GOREVLI"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 9
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Açıklama"
        Me.GridColumn11.FieldName = "ACIKLAMA"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 10
        '
        'RepositoryItemCheckEdit6
        '
        Me.RepositoryItemCheckEdit6.AutoHeight = False
        Me.RepositoryItemCheckEdit6.Name = "RepositoryItemCheckEdit6"
        '
        'RepositoryItemCheckEdit7
        '
        Me.RepositoryItemCheckEdit7.AutoHeight = False
        Me.RepositoryItemCheckEdit7.Name = "RepositoryItemCheckEdit7"
        Me.RepositoryItemCheckEdit7.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Inactive
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'FrmSefer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1114, 554)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "FrmSefer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sefer Takip"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtDonusSaat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCikisSaat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.txtAciklama.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGorevli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGorevlendiren.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGorevYeri.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtToplamSure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtToplamKm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDonusKm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCikisKm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDonusTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDonusTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCikisTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCikisTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtplaka.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GrdCntrlSeferBilgileri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdViewSeferBilgileri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnKaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnKaydetYeni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYeni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSil As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btn_kapat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtDonusTar As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCikisTar As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrdCntrlSeferBilgileri As DevExpress.XtraGrid.GridControl
    Friend WithEvents GrdViewSeferBilgileri As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtAciklama As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtGorevli As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGorevlendiren As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGorevYeri As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtToplamSure As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtToplamKm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDonusKm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCikisKm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents txtplaka As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtCikisSaat As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents txtDonusSaat As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
