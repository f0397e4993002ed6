' Declares an empty class; the imported DevExpress reporting and filtering namespaces are unused
' here.
Imports DevExpress.XtraReports.UI
Imports DevExpress.Data.Filtering

Public Class XR_SommaireClient


End Class
