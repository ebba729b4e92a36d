''' <summary>Billing rules; the page only creates it.</summary>
Public Class BillingBLL
End Class
