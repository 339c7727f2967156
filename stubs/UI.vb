' Stand-in for the Windows Forms layer of the framework that src/ imports: the maintenance
' form, its toolstrip's browse button, the browse dialog that searches a business object's
' table, and the bound controls. Only the members that src/ uses.
Imports MicroFour.StrataFrame.Business

Namespace MicroFour.StrataFrame.UI

    Public Enum ListViewColumnPopulationType
        FormattedString
    End Enum

    Public Enum BrowseDialogAllSearchTypes
        BeginsWith
    End Enum
End Namespace

Namespace MicroFour.StrataFrame.UI.Windows.Forms

    Public Class StandardForm
        Inherits Form

        Public Property PrimaryBusinessObject As BusinessLayer
    End Class

    Public Class MaintenanceFormToolStrip
        Inherits ToolStrip

        Private ReadOnly BrowseButton As New ToolStripButton("Browse")

        Public Property BrowseDialog As BrowseDialog
        Public Property IncludeDeleteButton As Boolean
        Public Property IncludeEditButton As Boolean
        Public Property IncludeNewButton As Boolean
        Public Property IncludeSaveAndUndoButtons As Boolean
        Public Property ParentContainer As ContainerControl
        Public Property ShowBrowseBeforeNew As Boolean
        Public Property UseAlternateThemeColors As Boolean

        Public Sub New()
            MyBase.New()
            Items.Add(BrowseButton)
            AddHandler BrowseButton.Click, Sub() BrowseDialog.ShowDialog()
        End Sub

        Public Property BrowseDialogButtonEnabled As Boolean
            Get
                Return BrowseButton.Enabled
            End Get
            Set(ByVal value As Boolean)
                BrowseButton.Enabled = value
            End Set
        End Property
    End Class

    Public Class SearchFieldItem
        Public Property AllowAdvanced As Boolean
        Public Property DefaultSearchStyle As BrowseDialogAllSearchTypes
        Public Property EnumType As String
        Public Property FieldLabelText As String
        Public Property FieldMask As String
        Public Property FieldName As String
        Public Property InitialValue As String
        Public Property PopulationDataSourceSettings As Object
        Public Property SecurityKey As String
        Public Property Visible As Boolean
    End Class

    Public Class BrowseColumnItem
        Public Property ColumnHeaderText As String
        Public Property ColumnHeaderWidth As Integer
        Public Property ColumnTextAlignment As HorizontalAlignment
        Public Property DefaultSort As SortOrder
        Public Property FormatString As String
        Public Property PopulationType As ListViewColumnPopulationType
        Public Property RegExPattern As String
        Public Property RegExReplacementValue As String
    End Class

    Public Class BrowseResultsPopulationSettings
        Public ReadOnly Property BrowseColumns As New List(Of BrowseColumnItem)
        Public ReadOnly Property DisplayFieldNames As New List(Of String)
    End Class

    ' One search field's criteria: the field begins with each of the values.
    Public Class WhereStatement
        Public Property FieldName As String
        Public Property SearchStyle As BrowseDialogAllSearchTypes
        Public ReadOnly Property Values As New List(Of Object)

        Public Function Matches(ByVal row As DataRow) As Boolean
            Return Values.All(Function(value) row(FieldName).ToString().StartsWith(value.ToString(), StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Function ToString() As String
            Return String.Join(" AND ", Values.Select(Function(value) $"{FieldName} LIKE '{value.ToString().Replace("'", "''")}%'"))
        End Function
    End Class

    Public Class WhereStatementCollection
        Inherits List(Of WhereStatement)

        Public Overrides Function ToString() As String
            Return String.Join(" AND ", Me.Where(Function(statement) statement.Values.Count > 0))
        End Function
    End Class

    Public Class BrowseDialogSearchingEventArgs
        Inherits EventArgs

        Public ReadOnly Property RawWhereStatementsCollection As WhereStatementCollection
        Public ReadOnly Property WhereClausesByField As Dictionary(Of String, WhereStatement)

        Public Sub New(ByVal statements As WhereStatementCollection)
            RawWhereStatementsCollection = statements
            WhereClausesByField = statements.ToDictionary(Function(statement) statement.FieldName)
        End Sub
    End Class

    Public Class BrowseDialog
        Inherits Component

        Public Event Searching As EventHandler(Of BrowseDialogSearchingEventArgs)

        Public Property BrowseResultsLayout As BrowseResultsPopulationSettings
        Public Property BusinessObjectToPopulate As BusinessLayer
        Public Property BusinessObjectType As String
        Public ReadOnly Property SearchFields As New List(Of SearchFieldItem)

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Function ShowDialog() As DialogResult
            Dim boxes As New Dictionary(Of SearchFieldItem, Textbox)
            Using window As New Form With {.Text = "Browse", .ClientSize = New Size(500, 400)}
                For Each field In SearchFields.Where(Function(item) item.Visible)
                    Dim top = 10 + 28 * boxes.Count
                    window.Controls.Add(New Label With {.Text = field.FieldLabelText, .Location = New Point(10, top + 3), .AutoSize = True})
                    boxes.Add(field, New Textbox With {.Name = field.FieldName, .Text = field.InitialValue, .Location = New Point(110, top), .Width = 200})
                    window.Controls.Add(boxes(field))
                Next
                Dim results As New ListView With {.View = View.Details, .FullRowSelect = True, .MultiSelect = False,
                    .Location = New Point(10, 10 + 28 * boxes.Count), .Size = New Size(480, 320 - 28 * boxes.Count),
                    .Sorting = BrowseResultsLayout.BrowseColumns(0).DefaultSort}
                For Each column In BrowseResultsLayout.BrowseColumns
                    results.Columns.Add(column.ColumnHeaderText, column.ColumnHeaderWidth, column.ColumnTextAlignment)
                Next
                Dim search As New Button With {.Text = "Search", .Location = New Point(320, 10)}
                AddHandler search.Click, Sub() Me.Search(boxes, results)
                window.Controls.AddRange({search, results,
                    New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(330, 365)},
                    New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(415, 365)}})
                ShowDialog = window.ShowDialog()
                If ShowDialog = DialogResult.OK AndAlso results.SelectedItems.Count > 0 Then
                    BusinessObjectToPopulate.CurrentDataTable.Clear()
                    BusinessObjectToPopulate.CurrentDataTable.ImportRow(CType(results.SelectedItems(0).Tag, DataRow))
                End If
            End Using
        End Function

        ' Raises Searching with a where statement for every search field, then lists the rows
        ' of the business object's table that meet the statements as the handler left them.
        Private Sub Search(ByVal boxes As Dictionary(Of SearchFieldItem, Textbox), ByVal results As ListView)
            Dim statements As New WhereStatementCollection()
            For Each pair In boxes
                Dim statement As New WhereStatement With {.FieldName = pair.Key.FieldName, .SearchStyle = pair.Key.DefaultSearchStyle}
                If pair.Value.Text <> "" Then statement.Values.Add(pair.Value.Text)
                statements.Add(statement)
            Next
            RaiseEvent Searching(Me, New BrowseDialogSearchingEventArgs(statements))
            results.Items.Clear()
            For Each row As DataRow In BusinessLayer.DataLayer.Tables(BusinessObjectToPopulate.CurrentDataTable.TableName).Rows
                If statements.All(Function(statement) statement.Matches(row)) Then
                    Dim values = BrowseResultsLayout.DisplayFieldNames.Select(Function(name) row(name)).ToArray()
                    results.Items.Add(New ListViewItem(BrowseResultsLayout.BrowseColumns.Select(Function(column) String.Format(column.FormatString, values)).ToArray()) With {.Tag = row})
                End If
            Next
            ' Sorting alone leaves Mono's Details view in the order the items were added.
            results.Sort()
        End Sub
    End Class

    Public Class Textbox
        Inherits Global.System.Windows.Forms.TextBox

        Private _businessObject As BusinessLayer

        Public Property BindingField As String
        Public Property BusinessObjectEvaluated As Boolean

        Public Property BindingEditable As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = Not value
            End Set
        End Property

        ' Shows and edits BindingField of the business object's current row.
        Public Property BusinessObject As BusinessLayer
            Get
                Return _businessObject
            End Get
            Set(ByVal value As BusinessLayer)
                _businessObject = value
                DataBindings.Add("Text", value.CurrentDataTable, BindingField)
            End Set
        End Property
    End Class

    Public Class Label
        Inherits Global.System.Windows.Forms.Label

        Public Property IgnoreManageReadOnlyState As Boolean
        Public Property ParentContainer As ContainerControl
    End Class
End Namespace
