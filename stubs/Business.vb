' Stand-in for the business layer of the framework that src/ imports: business objects
' over the tables of one DataSet (the data layer, read from XML), and their binding source.
Namespace MicroFour.StrataFrame.Business

    Public MustInherit Class BusinessLayer
        Inherits Component

        Public Shared ReadOnly DataLayer As New DataSet()

        Public ReadOnly Property CurrentDataTable As DataTable
        Public Property ParentContainer As ContainerControl
        Public Property SynchronizingObject As ISynchronizeInvoke

        Protected Sub New(ByVal container As IContainer, ByVal tableName As String)
            container.Add(Me)
            CurrentDataTable = DataLayer.Tables(tableName).Clone()
        End Sub
    End Class

    Public Class BusinessBindingSource
        Inherits BindingSource

        Private _businessObject As BusinessLayer

        Public Property ParentForm As Form

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property BusinessObject As BusinessLayer
            Get
                Return _businessObject
            End Get
            Set(ByVal value As BusinessLayer)
                _businessObject = value
                DataSource = value.CurrentDataTable
            End Set
        End Property
    End Class
End Namespace
