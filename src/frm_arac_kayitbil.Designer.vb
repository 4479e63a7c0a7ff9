<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_arac_kayitbil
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
        Me.colARACLOGKONU = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colARACLOGKULKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colARACLOGKULADI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colARACLOGTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(584, 261)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colARACLOGKONU, Me.colARACLOGKULKOD, Me.colARACLOGKULADI, Me.colARACLOGTAR})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colARACLOGKONU
        '
        Me.colARACLOGKONU.Caption = "İşlem"
        Me.colARACLOGKONU.FieldName = "ARACLOGKONU"
        Me.colARACLOGKONU.Name = "colARACLOGKONU"
        Me.colARACLOGKONU.Visible = True
        Me.colARACLOGKONU.VisibleIndex = 0
        Me.colARACLOGKONU.Width = 100
        '
        'colARACLOGKULKOD
        '
        Me.colARACLOGKULKOD.Caption = "Kullanıcı Kodu"
        Me.colARACLOGKULKOD.FieldName = "ARACLOGKULKOD"
        Me.colARACLOGKULKOD.Name = "colARACLOGKULKOD"
        Me.colARACLOGKULKOD.Visible = True
        Me.colARACLOGKULKOD.VisibleIndex = 1
        Me.colARACLOGKULKOD.Width = 110
        '
        'colARACLOGKULADI
        '
        Me.colARACLOGKULADI.Caption = "Kullanıcı Adı"
        Me.colARACLOGKULADI.FieldName = "ARACLOGKULADI"
        Me.colARACLOGKULADI.Name = "colARACLOGKULADI"
        Me.colARACLOGKULADI.Visible = True
        Me.colARACLOGKULADI.VisibleIndex = 2
        Me.colARACLOGKULADI.Width = 200
        '
        'colARACLOGTAR
        '
        Me.colARACLOGTAR.Caption = "Tarih"
        Me.colARACLOGTAR.FieldName = "ARACLOGTAR"
        Me.colARACLOGTAR.Name = "colARACLOGTAR"
        Me.colARACLOGTAR.Visible = True
        Me.colARACLOGTAR.VisibleIndex = 3
        Me.colARACLOGTAR.Width = 130
        '
        'frm_arac_kayitbil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 261)
        Me.Controls.Add(Me.GridControl1)
        Me.Name = "frm_arac_kayitbil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kayıt Bilgileri"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colARACLOGKONU As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colARACLOGKULKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colARACLOGKULADI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colARACLOGTAR As DevExpress.XtraGrid.Columns.GridColumn
End Class
