Partial Class XR_CompilTempsProjets
    Inherits DevExpress.XtraReports.UI.XtraReport

End Class
