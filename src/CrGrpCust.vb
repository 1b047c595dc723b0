''' <summary>
''' The report of customer balances, one row per customer.
''' </summary>
Public Class CrGrpCust
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
