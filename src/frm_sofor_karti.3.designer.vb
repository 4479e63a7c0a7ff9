Partial Class frm_sofor_karti
    Inherits DevExpress.XtraEditors.XtraForm

End Class
