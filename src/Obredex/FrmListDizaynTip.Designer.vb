Namespace Global.ObredexForms

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Partial Class FrmListDizaynTip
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
            Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
            Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
            Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
            Me.btnYazdir = New DevExpress.XtraEditors.SimpleButton()
            Me.btnKapat = New DevExpress.XtraEditors.SimpleButton()
            Me.PanelControl1.SuspendLayout()
            Me.SuspendLayout()
            '
            'PrintPreviewControl1
            '
            Me.PrintPreviewControl1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.PrintPreviewControl1.Document = Me.PrintDocument1
            Me.PrintPreviewControl1.Location = New System.Drawing.Point(0, 0)
            Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
            Me.PrintPreviewControl1.Size = New System.Drawing.Size(784, 616)
            Me.PrintPreviewControl1.TabIndex = 0
            '
            'PanelControl1
            '
            Me.PanelControl1.Controls.Add(Me.btnKapat)
            Me.PanelControl1.Controls.Add(Me.btnYazdir)
            Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.PanelControl1.Location = New System.Drawing.Point(0, 616)
            Me.PanelControl1.Name = "PanelControl1"
            Me.PanelControl1.Size = New System.Drawing.Size(784, 45)
            Me.PanelControl1.TabIndex = 1
            '
            'btnYazdir
            '
            Me.btnYazdir.Location = New System.Drawing.Point(596, 10)
            Me.btnYazdir.Name = "btnYazdir"
            Me.btnYazdir.Size = New System.Drawing.Size(85, 25)
            Me.btnYazdir.TabIndex = 0
            Me.btnYazdir.Text = "Yazdır"
            '
            'btnKapat
            '
            Me.btnKapat.Location = New System.Drawing.Point(689, 10)
            Me.btnKapat.Name = "btnKapat"
            Me.btnKapat.Size = New System.Drawing.Size(85, 25)
            Me.btnKapat.TabIndex = 1
            Me.btnKapat.Text = "Kapat"
            '
            'FrmListDizaynTip
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(784, 661)
            Me.Controls.Add(Me.PrintPreviewControl1)
            Me.Controls.Add(Me.PanelControl1)
            Me.Name = "FrmListDizaynTip"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Yazdır"
            Me.PanelControl1.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub

        Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
        Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
        Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
        Friend WithEvents btnYazdir As DevExpress.XtraEditors.SimpleButton
        Friend WithEvents btnKapat As DevExpress.XtraEditors.SimpleButton
    End Class

End Namespace
