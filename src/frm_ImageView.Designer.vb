<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ImageView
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
        Me.imageSlider1 = New DevExpress.XtraEditors.Controls.ImageSlider()
        CType(Me.imageSlider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout
        '
        'imageSlider1
        '
        Me.imageSlider1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.imageSlider1.Location = New System.Drawing.Point(0, 0)
        Me.imageSlider1.Name = "imageSlider1"
        Me.imageSlider1.Size = New System.Drawing.Size(798, 768)
        Me.imageSlider1.TabIndex = 0
        Me.imageSlider1.Text = "ımageSlider1"
        '
        'frm_ImageView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 768)
        Me.Controls.Add(Me.imageSlider1)
        Me.IconOptions.Image = Global.RenriRen.My.Resources.Resources.picturebox_16x16
        Me.Name = "frm_ImageView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Obredex Görüntüleyici"
        CType(Me.imageSlider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents imageSlider1 As DevExpress.XtraEditors.Controls.ImageSlider
End Class
