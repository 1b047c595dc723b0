''' <summary>
''' The report of one customer's or one dealer's outstanding invoices, one row per invoice.
''' </summary>
Public Class CrCustWise
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
