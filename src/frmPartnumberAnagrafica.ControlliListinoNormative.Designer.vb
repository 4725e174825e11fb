Partial Class frmPartnumberAnagrafica
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents lblNote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTargetVelnetra As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTargetVelnetra As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtClientePrincipaleDerscrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtClientePrincipale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblClientePrincipale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnClientePrincipaleRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtDurezza As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDurezza As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMateriale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMateriale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSpecifica As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSpecifica As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtProgrammaDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtProgramma As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProgramma As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnProgrammaRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTipoParteDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTipoParte As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTipoParte As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnTipoParteRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chekFuoriStandard As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblNmc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOma As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDifficolta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblZone As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFori As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNmc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOma As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtZone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFori As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbDifficolta As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblNormative As DevExpress.XtraEditors.LabelControl
    Private WithEvents devGridNormative As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridNormativeView As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents devGridClientiListino As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridClientiListinoView As DevExpress.XtraGrid.Views.Grid.GridView

    Friend WithEvents barClientiAggiungi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barClientiElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popUpMenuClienti As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barAggiungiNormative As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAggiungiNormativa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPortaSopraNormative As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPortaSottoNormative As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barEliminaNormative As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popUpMenuNormative As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barCopiaNormative As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barIncollaNormative As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDuplica As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPortaSotto As DevExpress.XtraEditors.SimpleButton

End Class
