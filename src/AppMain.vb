Module AppMain

    Sub Main()
        LoadData()
        Application.Run(New Form1())
    End Sub

    ' Reads the Customers table, shipped beside the program, into the data layer.
    Sub LoadData()
        MicroFour.StrataFrame.Business.BusinessLayer.DataLayer.ReadXml(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Customers.xml"))
    End Sub
End Module
