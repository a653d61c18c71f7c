' Stand-in for System.Web.Entity: the view of EntityDataSource that builds and runs the Entity SQL.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Data.Metadata.Edm
Imports System.Data.Objects
Imports System.Linq
Imports System.Web.UI

Namespace System.Web.UI.WebControls

    Public Class EntityDataSourceView
        Inherits DataSourceView

        Private ReadOnly _owner As EntityDataSource

        Public Sub New(owner As EntityDataSource)
            MyBase.New(owner, "DefaultView")
            _owner = owner
        End Sub

        ''' <summary>
        ''' Paging, sorting and the total row count are always reported as available here, whereas
        ''' the real view ties paging and sorting to the control's AutoPage and AutoSort properties.
        ''' </summary>
        Public Overrides ReadOnly Property CanPage As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property CanSort As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property CanRetrieveTotalRowCount As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Function ExecuteSelect(arguments As DataSourceSelectArguments) As IEnumerable
            Using context = _owner.CreateContext()
                Dim container = If(String.IsNullOrEmpty(_owner.DefaultContainerName), context.DefaultContainerName, _owner.DefaultContainerName)
                Dim projection = _owner.Select
                If String.IsNullOrEmpty(projection) Then
                    Dim entitySet = context.MetadataWorkspace.GetEntityContainer(container, DataSpace.CSpace).GetEntitySetByName(_owner.EntitySetName, False)
                    projection = String.Join(", ", entitySet.ElementType.Properties.Select(Function(p) "it.[" & p.Name & "]"))
                End If
                Dim from = " FROM [" & container & "].[" & _owner.EntitySetName & "] AS it"
                Dim values = _owner.ParameterValues()
                Dim condition = _owner.Where
                Dim where = If(String.IsNullOrEmpty(condition), "", " WHERE " & condition)
                ' Only the parameters the condition names go to the query; a typed one with no value (an
                ' empty list) goes as a typed null, which matches no row
                Dim parameters = values.Keys.Cast(Of String).Where(Function(k) (values(k) IsNot Nothing OrElse _owner.WhereParameters(k).Type <> TypeCode.Empty) AndAlso where.Contains("@" & k)).ToList()
                Dim build = Function() parameters.Select(Function(k) If(values(k) Is Nothing, New ObjectParameter(k, Type.GetType("System." & _owner.WhereParameters(k).Type.ToString())), New ObjectParameter(k, values(k)))).ToArray()
                If arguments.RetrieveTotalRowCount Then
                    arguments.TotalRowCount = context.CreateQuery(Of Integer)("SELECT VALUE COUNT(1)" & from & where, build()).First()
                    ' A page past the end (a new search from a later page) gives the last page, where GridView moves its index
                    If arguments.MaximumRows > 0 AndAlso arguments.StartRowIndex >= arguments.TotalRowCount AndAlso arguments.TotalRowCount > 0 Then
                        arguments.StartRowIndex = (arguments.TotalRowCount - 1) \ arguments.MaximumRows * arguments.MaximumRows
                    End If
                End If
                Dim order = If(Not String.IsNullOrEmpty(arguments.SortExpression), SortClause(arguments.SortExpression, String.IsNullOrEmpty(_owner.Select)), _owner.OrderBy)
                If String.IsNullOrEmpty(order) AndAlso arguments.MaximumRows > 0 Then order = projection.Split(","c)(0).Split(New String() {" AS "}, StringSplitOptions.None)(0)
                Dim esql = "SELECT " & projection & from & where & If(String.IsNullOrEmpty(order), "", " ORDER BY " & order)
                If arguments.MaximumRows > 0 Then esql &= " SKIP " & arguments.StartRowIndex & " LIMIT " & arguments.MaximumRows
                Return context.CreateQuery(Of DbDataRecord)(esql, build()).ToList()
            End Using
        End Function

        ''' <summary>GridView's "Name DESC" on a column becomes "it.[Name] DESC" (or "[Name] DESC", the
        ''' column of the Select).</summary>
        Private Shared Function SortClause(sortExpression As String, entityColumns As Boolean) As String
            Return String.Join(", ", sortExpression.Split(","c).Select(Function(part)
                                                                           Dim words = part.Trim().Split(" "c)
                                                                           Dim column = If(words(0).Contains("."), words(0), If(entityColumns, "it.", "") & "[" & words(0) & "]")
                                                                           Return column & If(words.Length > 1, " " & words(1), "")
                                                                       End Function))
        End Function
    End Class

End Namespace
