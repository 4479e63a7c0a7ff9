Namespace Global.ObredexForms

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Partial Class FrmExport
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
            Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
            Me.txtDosya = New DevExpress.XtraEditors.ButtonEdit()
            Me.btnAktar = New DevExpress.XtraEditors.SimpleButton()
            Me.btnKapat = New DevExpress.XtraEditors.SimpleButton()
            Me.SuspendLayout()
            '
            'LabelControl1
            '
            Me.LabelControl1.Location = New System.Drawing.Point(12, 16)
            Me.LabelControl1.Name = "LabelControl1"
            Me.LabelControl1.Size = New System.Drawing.Size(40, 13)
            Me.LabelControl1.TabIndex = 0
            Me.LabelControl1.Text = "Dosya :"
            '
            'txtDosya
            '
            Me.txtDosya.Location = New System.Drawing.Point(60, 12)
            Me.txtDosya.Name = "txtDosya"
            Me.txtDosya.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
            Me.txtDosya.Size = New System.Drawing.Size(420, 20)
            Me.txtDosya.TabIndex = 1
            '
            'btnAktar
            '
            Me.btnAktar.Location = New System.Drawing.Point(300, 46)
            Me.btnAktar.Name = "btnAktar"
            Me.btnAktar.Size = New System.Drawing.Size(85, 25)
            Me.btnAktar.TabIndex = 2
            Me.btnAktar.Text = "Dışa Aktar"
            '
            'btnKapat
            '
            Me.btnKapat.Location = New System.Drawing.Point(395, 46)
            Me.btnKapat.Name = "btnKapat"
            Me.btnKapat.Size = New System.Drawing.Size(85, 25)
            Me.btnKapat.TabIndex = 3
            Me.btnKapat.Text = "Kapat"
            '
            'FrmExport
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(492, 83)
            Me.Controls.Add(Me.btnKapat)
            Me.Controls.Add(Me.btnAktar)
            Me.Controls.Add(Me.txtDosya)
            Me.Controls.Add(Me.LabelControl1)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "FrmExport"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Dışa Aktar"
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

        Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
        Friend WithEvents txtDosya As DevExpress.XtraEditors.ButtonEdit
        Friend WithEvents btnAktar As DevExpress.XtraEditors.SimpleButton
        Friend WithEvents btnKapat As DevExpress.XtraEditors.SimpleButton
    End Class

End Namespace
