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

        Public Overrides ReadOnly Property CanPage As Boolean
            Get
                Return _owner.AutoPage
            End Get
        End Property

        Public Overrides ReadOnly Property CanSort As Boolean
            Get
                Return _owner.AutoSort
            End Get
        End Property

        Public Overrides ReadOnly Property CanRetrieveTotalRowCount As Boolean
            Get
                Return _owner.AutoPage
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
                Dim where = If(String.IsNullOrEmpty(_owner.Where), "", " WHERE " & _owner.Where)
                Dim parameters = New List(Of ObjectParameter)
                Dim values = _owner.ParameterValues()
                For Each key As String In values.Keys
                    If values(key) IsNot Nothing AndAlso (String.IsNullOrEmpty(_owner.Where) OrElse _owner.Where.Contains("@" & key)) Then
                        parameters.Add(New ObjectParameter(key, values(key)))
                    End If
                Next
                If arguments.RetrieveTotalRowCount Then
                    Dim counter = context.CreateQuery(Of Integer)("SELECT VALUE COUNT(1)" & from & where, parameters.Select(Function(p) New ObjectParameter(p.Name, p.Value)).ToArray())
                    arguments.TotalRowCount = counter.First()
                End If
                Dim order = If(Not String.IsNullOrEmpty(arguments.SortExpression), SortClause(arguments.SortExpression), _owner.OrderBy)
                If String.IsNullOrEmpty(order) AndAlso arguments.MaximumRows > 0 Then order = projection.Split(","c)(0).Split(New String() {" AS "}, StringSplitOptions.None)(0)
                Dim esql = "SELECT " & projection & from & where & If(String.IsNullOrEmpty(order), "", " ORDER BY " & order)
                If arguments.MaximumRows > 0 Then esql &= " SKIP " & arguments.StartRowIndex & " LIMIT " & arguments.MaximumRows
                Return context.CreateQuery(Of DbDataRecord)(esql, parameters.ToArray()).ToList()
            End Using
        End Function

        ''' <summary>GridView's "Name DESC" on a column becomes "it.[Name] DESC".</summary>
        Private Shared Function SortClause(sortExpression As String) As String
            Return String.Join(", ", sortExpression.Split(","c).Select(Function(part)
                                                                           Dim words = part.Trim().Split(" "c)
                                                                           Dim column = If(words(0).Contains("."), words(0), "it.[" & words(0) & "]")
                                                                           Return column & If(words.Length > 1, " " & words(1), "")
                                                                       End Function))
        End Function
    End Class

End Namespace
