' Declares the designer-side fields of the ribbon form frm_arac: tab pages, a split container,
' labels, text, memo, date, time, combo and lookup editors, bar buttons, and a grid with its
' columns and repository editors. Every field is Friend WithEvents, so code in the same assembly
' can reach each control and event handlers can bind to it through Handles clauses. The Imports
' lets Repository types be written unqualified, though the fields below still spell out full
' names.
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_arac
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' txtOzkod1 is one of three ButtonEdit fields, with txtOzkod2 and txtOzkod3 at the end; a
    ''' ButtonEdit is a text box with embedded buttons that raise ButtonClick.
    ''' </summary>
    Friend WithEvents txtOzkod1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents sayfa_sefer As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents sayfa_EksozMuayene As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SplitContainerControl5 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LabelControl84 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' LookUpEdit fields such as txtGorevlendiren, txtSeferPlaka and txtGorevli show a drop-down
    ''' list whose displayed text and stored value both come from a bound data source.
    ''' </summary>
    Friend WithEvents txtGorevlendiren As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl85 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl86 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' TextEdit fields expose their content through EditValue, typed Object, so a numeric reading
    ''' depends on how each editor is configured and read.
    ''' </summary>
    Friend WithEvents txtToplamSure As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl87 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtToplamKm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl88 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDonusKm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCikisKm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl89 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl90 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl91 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl92 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl93 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSeferPlaka As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GroupControl21 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl22 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Bar7 is a toolbar, and its BarButtonItem fields raise ItemClick when pressed;
    ''' StandaloneBarDockControl6 lets a bar dock inside a container instead of at a form edge.
    ''' </summary>
    Friend WithEvents Bar7 As DevExpress.XtraBars.Bar
    Friend WithEvents btnSeferKaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem41 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents StandaloneBarDockControl6 As DevExpress.XtraBars.StandaloneBarDockControl
    Friend WithEvents btnSeferYeni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSeferSil As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSeferYazdir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl23 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtAciklama As DevExpress.XtraEditors.MemoEdit
    ''' <summary>
    ''' GrdCntrlSfrBilgileri shows its rows through GridView8; the GridColumn fields are grid
    ''' columns, and the RepositoryItem fields are in-place editors that several columns can share,
    ''' such as one date editor for date cells.
    ''' </summary>
    Friend WithEvents GrdCntrlSfrBilgileri As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn47 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn48 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents GridColumn49 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn50 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn51 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn52 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn53 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn54 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn55 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn56 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn57 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents txtseferid As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGorevYeri As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Dates and times sit in separate editors, paired as txtCikisTar with txtCikisSaat and
    ''' txtDonusTar with txtDonusSaat, so a full moment needs both values of a pair.
    ''' </summary>
    Friend WithEvents txtDonusTar As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtCikisTar As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GridColumn58 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn59 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtGorevli As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtDonusSaat As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents txtCikisSaat As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents sayfa_tasimaizinBelgesi As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' A standalone VScrollBar only reports position changes, so scrolling other content with it
    ''' depends on handler code.
    ''' </summary>
    Friend WithEvents VScrollBar1 As DevExpress.XtraEditors.VScrollBar
    Friend WithEvents txtsatnot As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtsatadres As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtsattelefon As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOzkod2 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtOzkod3 As DevExpress.XtraEditors.ButtonEdit
End Class
