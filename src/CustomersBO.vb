' The business object over the Customers table: cust_FirstName, cust_MiddleName,
' cust_LastName and cust_Email.
Public Class CustomersBO
    Inherits MicroFour.StrataFrame.Business.BusinessLayer

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyBase.New(container, "Customers")
    End Sub
End Class
