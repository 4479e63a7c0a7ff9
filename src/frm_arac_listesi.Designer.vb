<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_arac_listesi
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
        Me.colARACID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPLAKA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colARACCINSI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMARKA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMODEL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colYIL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDURUMU = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colARACID, Me.colPLAKA, Me.colARACCINSI, Me.colMARKA, Me.colMODEL, Me.colYIL, Me.colDURUMU})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colARACID
        '
        Me.colARACID.Caption = "Araç No"
        Me.colARACID.FieldName = "ARACID"
        Me.colARACID.Name = "colARACID"
        Me.colARACID.Visible = False
        Me.colARACID.Width = 60
        '
        'colPLAKA
        '
        Me.colPLAKA.Caption = "Plaka"
        Me.colPLAKA.FieldName = "PLAKA"
        Me.colPLAKA.Name = "colPLAKA"
        Me.colPLAKA.Visible = True
        Me.colPLAKA.VisibleIndex = 0
        Me.colPLAKA.Width = 100
        '
        'colARACCINSI
        '
        Me.colARACCINSI.Caption = "Araç Cinsi"
        Me.colARACCINSI.FieldName = "ARACCINSI"
        Me.colARACCINSI.Name = "colARACCINSI"
        Me.colARACCINSI.Visible = True
        Me.colARACCINSI.VisibleIndex = 1
        Me.colARACCINSI.Width = 120
        '
        'colMARKA
        '
        Me.colMARKA.Caption = "Marka"
        Me.colMARKA.FieldName = "MARKA"
        Me.colMARKA.Name = "colMARKA"
        Me.colMARKA.Visible = True
        Me.colMARKA.VisibleIndex = 2
        Me.colMARKA.Width = 140
        '
        'colMODEL
        '
        Me.colMODEL.Caption = "Model"
        Me.colMODEL.FieldName = "MODEL"
        Me.colMODEL.Name = "colMODEL"
        Me.colMODEL.Visible = True
        Me.colMODEL.VisibleIndex = 3
        Me.colMODEL.Width = 140
        '
        'colYIL
        '
        Me.colYIL.Caption = "Model Yılı"
        Me.colYIL.FieldName = "YIL"
        Me.colYIL.Name = "colYIL"
        Me.colYIL.Visible = True
        Me.colYIL.VisibleIndex = 4
        Me.colYIL.Width = 80
        '
        'colDURUMU
        '
        Me.colDURUMU.Caption = "Durumu"
        Me.colDURUMU.FieldName = "DURUMU"
        Me.colDURUMU.Name = "colDURUMU"
        Me.colDURUMU.Visible = True
        Me.colDURUMU.VisibleIndex = 5
        Me.colDURUMU.Width = 100
        '
        'frm_arac_listesi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.GridControl1)
        Me.Name = "frm_arac_listesi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Araç Listesi"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colARACID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPLAKA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colARACCINSI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMARKA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMODEL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colYIL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDURUMU As DevExpress.XtraGrid.Columns.GridColumn
End Class
