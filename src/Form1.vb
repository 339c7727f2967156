Imports MicroFour.StrataFrame.UI.Windows.Forms

Public Class Form1

    Private Sub BrowseDialog1_Searching(ByVal sender As Object, ByVal e As MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogSearchingEventArgs) Handles BrowseDialog1.Searching

        ' Written before the last-name criteria are cleared below; False overwrites the file on every search.
        My.Computer.FileSystem.WriteAllText(IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "whereclause.txt"), e.RawWhereStatementsCollection.ToString, False)
        ' Drops the last-name criteria before the search runs.
        e.WhereClausesByField.Item("cust_LastName").Values.Clear()
        MsgBox("do something")
    End Sub
End Class
