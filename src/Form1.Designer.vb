<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.StandardForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim BrowseColumnItem1 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem
        Dim BrowseResultsPopulationSettings1 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseResultsPopulationSettings = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseResultsPopulationSettings
        BrowseColumnItem1 = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem
        Dim SearchFieldItem1 As MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem = New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem
        Dim SearchFieldItem2 As MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem = New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem
        Me.MaintenanceFormToolStrip1 = New MicroFour.StrataFrame.UI.Windows.Forms.MaintenanceFormToolStrip
        Me.BrowseDialog1 = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialog(Me.components)
        Me.CustomersBO1 = New BOSearching.CustomersBO(Me.components)
        Me.BusinessBindingSource1 = New MicroFour.StrataFrame.Business.BusinessBindingSource(Me.components)
        Me.Textbox1 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.Label1 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'MaintenanceFormToolStrip1
        '
        Me.MaintenanceFormToolStrip1.AllowMerge = False
        Me.MaintenanceFormToolStrip1.BrowseDialog = Me.BrowseDialog1
        Me.MaintenanceFormToolStrip1.BrowseDialogButtonEnabled = True
        Me.MaintenanceFormToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MaintenanceFormToolStrip1.IncludeDeleteButton = False
        Me.MaintenanceFormToolStrip1.IncludeEditButton = False
        Me.MaintenanceFormToolStrip1.IncludeNewButton = False
        Me.MaintenanceFormToolStrip1.IncludeSaveAndUndoButtons = False
        Me.MaintenanceFormToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MaintenanceFormToolStrip1.Name = "MaintenanceFormToolStrip1"
        Me.MaintenanceFormToolStrip1.ParentContainer = Me
        Me.MaintenanceFormToolStrip1.ShowBrowseBeforeNew = True
        Me.MaintenanceFormToolStrip1.Size = New System.Drawing.Size(736, 25)
        Me.MaintenanceFormToolStrip1.TabIndex = 0
        Me.MaintenanceFormToolStrip1.Text = "MaintenanceFormToolStrip1"
        Me.MaintenanceFormToolStrip1.UseAlternateThemeColors = True
        '
        'BrowseDialog1
        '
        BrowseColumnItem1.ColumnHeaderText = "Name"
        BrowseColumnItem1.ColumnHeaderWidth = 200
        BrowseColumnItem1.ColumnTextAlignment = System.Windows.Forms.HorizontalAlignment.Left
        BrowseColumnItem1.DefaultSort = System.Windows.Forms.SortOrder.Ascending
        BrowseColumnItem1.FormatString = "{2} , {0} {1}"
        BrowseColumnItem1.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        BrowseColumnItem1.RegExPattern = ""
        BrowseColumnItem1.RegExReplacementValue = ""
        BrowseResultsPopulationSettings1.BrowseColumns.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem() {BrowseColumnItem1})
        BrowseResultsPopulationSettings1.DisplayFieldNames.AddRange(New String() {"cust_FirstName", "cust_MiddleName", "cust_LastName"})
        Me.BrowseDialog1.BrowseResultsLayout = BrowseResultsPopulationSettings1
        Me.BrowseDialog1.BusinessObjectToPopulate = Me.CustomersBO1
        Me.BrowseDialog1.BusinessObjectType = "BOSearching.CustomersBO"
        SearchFieldItem1.AllowAdvanced = True
        SearchFieldItem1.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.BeginsWith
        SearchFieldItem1.EnumType = ""
        SearchFieldItem1.FieldLabelText = "LastName"
        SearchFieldItem1.FieldMask = ""
        SearchFieldItem1.FieldName = "cust_LastName"
        SearchFieldItem1.InitialValue = ""
        SearchFieldItem1.PopulationDataSourceSettings = Nothing
        SearchFieldItem1.SecurityKey = ""
        SearchFieldItem1.Visible = True
        SearchFieldItem2.AllowAdvanced = True
        SearchFieldItem2.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.BeginsWith
        SearchFieldItem2.EnumType = ""
        SearchFieldItem2.FieldLabelText = "FirstName"
        SearchFieldItem2.FieldMask = ""
        SearchFieldItem2.FieldName = "cust_FirstName"
        SearchFieldItem2.InitialValue = ""
        SearchFieldItem2.PopulationDataSourceSettings = Nothing
        SearchFieldItem2.SecurityKey = ""
        SearchFieldItem2.Visible = True
        Me.BrowseDialog1.SearchFields.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem() {SearchFieldItem1, SearchFieldItem2})
        '
        'CustomersBO1
        '
        Me.CustomersBO1.ParentContainer = Me
        Me.CustomersBO1.SynchronizingObject = Me
        '
        'BusinessBindingSource1
        '
        Me.BusinessBindingSource1.BusinessObject = Me.CustomersBO1
        Me.BusinessBindingSource1.ParentForm = Me
        '
        'Textbox1
        '
        Me.Textbox1.BindingEditable = True
        Me.Textbox1.BindingField = "cust_Email"
        Me.Textbox1.BusinessObject = Me.CustomersBO1
        Me.Textbox1.BusinessObjectEvaluated = True
        Me.Textbox1.Location = New System.Drawing.Point(164, 128)
        Me.Textbox1.Name = "Textbox1"
        Me.Textbox1.Size = New System.Drawing.Size(424, 20)
        Me.Textbox1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.IgnoreManageReadOnlyState = True
        Me.Label1.Location = New System.Drawing.Point(126, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.ParentContainer = Me
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Email"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 591)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Textbox1)
        Me.Controls.Add(Me.MaintenanceFormToolStrip1)
        Me.Name = "Form1"
        Me.PrimaryBusinessObject = Me.CustomersBO1
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MaintenanceFormToolStrip1 As MicroFour.StrataFrame.UI.Windows.Forms.MaintenanceFormToolStrip
    Friend WithEvents BusinessBindingSource1 As MicroFour.StrataFrame.Business.BusinessBindingSource
    Friend WithEvents CustomersBO1 As BOSearching.CustomersBO
    Friend WithEvents BrowseDialog1 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialog
    Friend WithEvents Label1 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox1 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox

End Class
