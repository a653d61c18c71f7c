' Stand-in for System.Web.Entity's EntityDataSource, which Mono lacks: a data source control that
' runs Entity SQL through the model's ObjectContext (Select, Where, OrderBy, WhereParameters,
' paging and sorting as GridView and DropDownList ask for them).
Imports System.Collections
Imports System.Data.Objects
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace System.Web.UI.WebControls

    ''' <summary>
    ''' Only selection is provided here; the real EntityDataSource can also insert, update and
    ''' delete rows when EnableInsert, EnableUpdate or EnableDelete is set.
    ''' </summary>
    <PersistChildren(False), ParseChildren(True)>
    Public Class EntityDataSource
        Inherits DataSourceControl

        Private ReadOnly _whereParameters As New ParameterCollection()
        Private _view As EntityDataSourceView

        Public Property ConnectionString As String
        Public Property DefaultContainerName As String
        Public Property EntitySetName As String
        Public Property [Select] As String

        ' Where and OrderBy live in view state, as the parameters do, so later postbacks keep the query.
        Public Property Where As String
            Get
                Return CStr(ViewState("Where"))
            End Get
            Set(value As String)
                ViewState("Where") = value
                RaiseDataSourceChangedEvent(EventArgs.Empty)
            End Set
        End Property

        Public Property OrderBy As String
            Get
                Return CStr(ViewState("OrderBy"))
            End Get
            Set(value As String)
                ViewState("OrderBy") = value
                RaiseDataSourceChangedEvent(EventArgs.Empty)
            End Set
        End Property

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

        Protected Overrides Sub TrackViewState()
            MyBase.TrackViewState()
            CType(_whereParameters, IStateManager).TrackViewState()
        End Sub

        Protected Overrides Function SaveViewState() As Object
            Return New Pair(MyBase.SaveViewState(), CType(_whereParameters, IStateManager).SaveViewState())
        End Function

        Protected Overrides Sub LoadViewState(savedState As Object)
            Dim estado = CType(savedState, Pair)
            MyBase.LoadViewState(estado.First)
            If estado.Second IsNot Nothing Then CType(_whereParameters, IStateManager).LoadViewState(estado.Second)
        End Sub

        Friend Function CreateContext() As ObjectContext
            Dim contexto As New ObjectContext(ConnectionString) With {.DefaultContainerName = DefaultContainerName}
            ' Los tipos del modelo se cargan de los ensamblados que lo declaran
            For Each ensamblado In AppDomain.CurrentDomain.GetAssemblies()
                If ensamblado.IsDefined(GetType(System.Data.Objects.DataClasses.EdmSchemaAttribute), False) Then contexto.MetadataWorkspace.LoadFromAssembly(ensamblado)
            Next
            Return contexto
        End Function

        Friend Function ParameterValues() As Collections.Specialized.IOrderedDictionary
            Return _whereParameters.GetValues(Context, Me)
        End Function
    End Class

End Namespace
