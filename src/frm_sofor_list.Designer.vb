<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_sofor_list
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colPERID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPERADISOYADI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPERTCNO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPERTEL1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPEREHLSINIFI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(784, 461)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colPERID, Me.colPERADISOYADI, Me.colPERTCNO, Me.colPERTEL1, Me.colPEREHLSINIFI})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colPERID
        '
        Me.colPERID.Caption = "Şoför No"
        Me.colPERID.FieldName = "PERID"
        Me.colPERID.Name = "colPERID"
        Me.colPERID.Visible = False
        Me.colPERID.Width = 60
        '
        'colPERADISOYADI
        '
        Me.colPERADISOYADI.Caption = "Adı Soyadı"
        Me.colPERADISOYADI.FieldName = "PERADISOYADI"
        Me.colPERADISOYADI.Name = "colPERADISOYADI"
        Me.colPERADISOYADI.Visible = True
        Me.colPERADISOYADI.VisibleIndex = 0
        Me.colPERADISOYADI.Width = 220
        '
        'colPERTCNO
        '
        Me.colPERTCNO.Caption = "T.C. Kimlik No"
        Me.colPERTCNO.FieldName = "PERTCNO"
        Me.colPERTCNO.Name = "colPERTCNO"
        Me.colPERTCNO.Visible = True
        Me.colPERTCNO.VisibleIndex = 1
        Me.colPERTCNO.Width = 120
        '
        'colPERTEL1
        '
        Me.colPERTEL1.Caption = "Telefon"
        Me.colPERTEL1.FieldName = "PERTEL1"
        Me.colPERTEL1.Name = "colPERTEL1"
        Me.colPERTEL1.Visible = True
        Me.colPERTEL1.VisibleIndex = 2
        Me.colPERTEL1.Width = 120
        '
        'colPEREHLSINIFI
        '
        Me.colPEREHLSINIFI.Caption = "Ehliyet Sınıfı"
        Me.colPEREHLSINIFI.FieldName = "PEREHLSINIFI"
        Me.colPEREHLSINIFI.Name = "colPEREHLSINIFI"
        Me.colPEREHLSINIFI.Visible = True
        Me.colPEREHLSINIFI.VisibleIndex = 3
        Me.colPEREHLSINIFI.Width = 100
        '
        'frm_sofor_list
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.GridControl1)
        Me.Name = "frm_sofor_list"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Şoför Listesi"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colPERID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPERADISOYADI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPERTCNO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPERTEL1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPEREHLSINIFI As DevExpress.XtraGrid.Columns.GridColumn
End Class
