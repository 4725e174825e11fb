Partial Class frmMDI
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

End Class
