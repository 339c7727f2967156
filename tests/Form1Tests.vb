''' <summary>
''' Drives Form1 through its real controls to check two things: that its email box is bound to the
''' customers business object's cust_Email column, and that browsing filters the customers and loads
''' or skips the chosen one. The shared constructor fills the shared data layer before any form is
''' built. Browse clicks the toolstrip's first item, which blocks in a modal dialog, so a timer
''' ticking inside that dialog's message loop does the typing, searching and closing. The browse
''' tests then check the where clause file, the listed rows and the email box.
''' </summary>
Public Class Form1Tests

    ' Where Form1 writes the where clause: the user's documents folder, which the user may write.
    Private Shared ReadOnly WhereClauseFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "whereclause.txt")

    Shared Sub New()
        ' Must run before any Form1 exists, because each business object clones its table from the
        ' shared DataLayer by name.
        AppMain.LoadData()
    End Sub

    <Fact>
    Public Sub EmailBoxIsBoundToCustomersEmail()
        Using form As New Form1()
            Dim binding = form.Textbox1.DataBindings("Text")
            Assert.Same(form.CustomersBO1.CurrentDataTable, binding.DataSource)
            Assert.Equal("cust_Email", binding.BindingMemberInfo.BindingField)
        End Using
    End Sub

    <Fact>
    Public Sub BrowseListsByFirstInitialOnceLastNameIsClearedAndLoadsTheChosenEmail()
        Using form As New Form1()
            form.Show()
            Dim listed = Browse(form, "Sm", "J", "Brown , Julia May")
            ' Only "J" still filters the list, so Brown and Smith both appear: Julia and John
            ' begin with J, while Emma, Michael and Sarah do not.
            Assert.Equal("cust_LastName LIKE 'Sm%' AND cust_FirstName LIKE 'J%'", File.ReadAllText(WhereClauseFile))
            Assert.Equal({"Brown , Julia May", "Smith , John Adam"}, listed)
            Assert.Equal("julia.brown@example.com", form.Textbox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BlankBrowseListsEveryCustomerAndCancelLoadsNone()
        Using form As New Form1()
            form.Show()
            Dim listed = Browse(form, "", "", Nothing)
            Assert.Equal("", File.ReadAllText(WhereClauseFile))
            Assert.Equal({"Brown , Julia May", "Clark , Emma ", "Jones , Michael Lee", "Smith , John Adam", "Smithers , Sarah Ann"}, listed)
            ' Cancel leaves the business object's table untouched, so the bound box has no row to
            ' show.
            Assert.Equal("", form.Textbox1.Text)
        End Using
    End Sub

    ' Presses browse, types the names, searches, closes "do something", and picks the
    ' listed customer (OK) or, given none, cancels; returns what the list showed.
    Private Shared Function Browse(ByVal form As Form1, ByVal lastName As String, ByVal firstName As String, ByVal pick As String) As String()
        Dim listed As String() = Nothing
        ' Deleting first means a file left by an earlier test cannot satisfy this test's
        ' assertion.
        File.Delete(WhereClauseFile)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    ' The last open form is the innermost modal one: the message box while it is
                    ' up, otherwise the browse window.
                    Dim window = Application.OpenForms.Cast(Of Form)().Last()
                    If window.GetType().Name = "MessageBoxForm" Then
                        window.Close()
                    ElseIf window.Text = "Browse" AndAlso listed Is Nothing Then
                        listed = {}
                        ' The text boxes are found by name, since the browse dialog names each one
                        ' after its search field.
                        window.Controls("cust_LastName").Text = lastName
                        window.Controls("cust_FirstName").Text = firstName
                        Click(window, "Search")
                    ElseIf window.Text = "Browse" Then
                        Dim results = window.Controls.OfType(Of ListView)().Single()
                        listed = results.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text).ToArray()
                        If pick Is Nothing Then
                            Click(window, "Cancel")
                        Else
                            results.Items.Cast(Of ListViewItem)().Single(Function(item) item.Text = pick).Selected = True
                            Click(window, "OK")
                        End If
                    End If
                End Sub
            timer.Start()
            ' PerformClick returns only after the browse dialog closes, so the timer must already
            ' be running.
            form.MaintenanceFormToolStrip1.Items(0).PerformClick()
        End Using
        Return listed
    End Function

    ' Posted, so that the timer goes on ticking while the click opens a modal box.
    Private Shared Sub Click(ByVal window As Form, ByVal text As String)
        window.BeginInvoke(New Action(AddressOf window.Controls.OfType(Of Button)().Single(Function(button) button.Text = text).PerformClick))
    End Sub
End Class
