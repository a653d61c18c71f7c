' Stand-in for System.Web.Entity's EntityDataSource, which Mono lacks: a data source control that
' runs Entity SQL through the model's ObjectContext (Select, Where, OrderBy, WhereParameters,
' paging and sorting as GridView and DropDownList ask for them).
Imports System.Collections
Imports System.Data.Objects
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace System.Web.UI.WebControls

    <PersistChildren(False), ParseChildren(True)>
    Public Class EntityDataSource
        Inherits DataSourceControl

        Private ReadOnly _whereParameters As New ParameterCollection()
        Private _view As EntityDataSourceView

        Public Property ConnectionString As String
        Public Property DefaultContainerName As String
        Public Property ContextTypeName As String
        Public Property EntitySetName As String
        Public Property EntityTypeFilter As String
        Public Property [Select] As String
        Public Property Where As String
        Public Property OrderBy As String
        Public Property AutoGenerateWhereClause As Boolean
        Public Property AutoPage As Boolean = True
        Public Property AutoSort As Boolean = True
        Public Property EnableFlattening As Boolean
        Public Property EnableDelete As Boolean
        Public Property EnableInsert As Boolean
        Public Property EnableUpdate As Boolean

        <PersistenceMode(PersistenceMode.InnerProperty)>
        Public ReadOnly Property WhereParameters As ParameterCollection
            Get
                Return _whereParameters
            End Get
        End Property

        Protected Overrides Function GetView(viewName As String) As DataSourceView
            If _view Is Nothing Then _view = New EntityDataSourceView(Me)
            Return _view
        End Function

        Protected Overrides Function GetViewNames() As ICollection
            Return New String() {"DefaultView"}
        End Function

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler Page.LoadComplete, Sub() _whereParameters.UpdateValues(Context, Me)
            AddHandler _whereParameters.ParametersChanged, Sub() RaiseDataSourceChangedEvent(EventArgs.Empty)
        End Sub

        Friend Function CreateContext() As ObjectContext
            If Not String.IsNullOrEmpty(ContextTypeName) Then
                Return CType(Activator.CreateInstance(System.Web.Compilation.BuildManager.GetType(ContextTypeName, True)), ObjectContext)
            End If
            Return New ObjectContext(ConnectionString) With {.DefaultContainerName = DefaultContainerName}
        End Function

        Friend Function ParameterValues() As Collections.Specialized.IOrderedDictionary
            Return _whereParameters.GetValues(Context, Me)
        End Function
    End Class

End Namespace
