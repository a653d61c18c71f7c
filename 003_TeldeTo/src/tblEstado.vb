Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
''' No Metadoc Comments available for TeldeTo.tblEstado.
'''</summary>
<Serializable(), _
 DataContractAttribute(IsReference:=True), _
 EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblEstado")> _
Public Class tblEstado
	Inherits EntityObject
	'''<summary>
	''' Create a new tblEstado object.
	'''</summary>
	'''<param name="estadoID">Initial value of the EstadoID property.</param>
	'''<param name="nombre">Initial value of the Nombre property.</param>
	'''<param name="tipo">Initial value of the Tipo property.</param>
	Public Shared Function CreatetblEstado(estadoID As Decimal, nombre As String, tipo As String) As tblEstado
		' Both nombre and tipo are required. Nothing in either makes its setter throw before the
		' object is returned.
		Dim tblEstado As New tblEstado()
		tblEstado.EstadoID = estadoID
		tblEstado.Nombre = nombre
		tblEstado.Tipo = tipo
		Return tblEstado
	End Function
	'''<summary>
	''' No Metadoc Comments available for EstadoID.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property EstadoID() As Decimal
		Get
			Return Me._EstadoID
		End Get
		Set(value As Decimal)
			' The equality check lets the key be assigned its current value. A real change
			' reported on a tracked entity's key makes Entity Framework throw.
			If (Me._EstadoID <> value) Then
				Me.ReportPropertyChanging("EstadoID")
				Me._EstadoID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("EstadoID")
			End If
		End Set
	End Property
	Private _EstadoID As Decimal
	'''<summary>
	''' No Metadoc Comments available for Nombre.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Nombre() As String
		Get
			Return Me._Nombre
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("Nombre")
			Me._Nombre = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Nombre")
		End Set
	End Property
	Private _Nombre As String
	'''<summary>
	''' No Metadoc Comments available for Tipo.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Tipo() As String
		Get
			Return Me._Tipo
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("Tipo")
			' Tipo is checked only for Nothing. Any other string, including an empty one, is
			' accepted.
			Me._Tipo = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Tipo")
		End Set
	End Property
	Private _Tipo As String

#Region "Relationship Properties"

	'''<summary>
	''' No Metadoc Comments available for tblProyecto.
	'''</summary>
	<EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblProyecto_tblEstado", "tblProyecto"), _
	 DataMemberAttribute(), _
	 XmlIgnoreAttribute(), _
	 SoapIgnoreAttribute()> _
	Public Property tblProyecto() As EntityCollection(Of tblProyecto)
		Get
			' A status is used by projects and tasks through two separate associations. The same
			' status can appear in both collections at once. An empty collection may only mean it
			' was not loaded.
			Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblProyecto)("TeldeTo.FK_tblProyecto_tblEstado", "tblProyecto")
		End Get
		Set(value As EntityCollection(Of tblProyecto))
			If value IsNot Nothing Then
				DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblProyecto)("TeldeTo.FK_tblProyecto_tblEstado", "tblProyecto", value)
			End If
		End Set
	End Property

	'''<summary>
	''' No Metadoc Comments available for tblTarea.
	'''</summary>
	<EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblTarea_tblEstado", "tblTarea"), _
	 DataMemberAttribute(), _
	 XmlIgnoreAttribute(), _
	 SoapIgnoreAttribute()> _
	Public Property tblTarea() As EntityCollection(Of tblTarea)
		Get
			' This collection is independent of tblProyecto above. Changes here do not affect the
			' project association.
			Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblEstado", "tblTarea")
		End Get
		Set(value As EntityCollection(Of tblTarea))
			If value IsNot Nothing Then
				DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblEstado", "tblTarea", value)
			End If
		End Set
	End Property

#End Region

End Class
