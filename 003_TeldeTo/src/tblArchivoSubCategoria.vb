' Maps one subcategory row of the TeldeTo entity model for an Entity Framework object context. It
' sits between a single parent tblArchivoCategoria, reached through CategoriaID and the
' tblArchivoCategoria reference, and many tblArchivo children in the tblArchivo collection. Each
' scalar setter wraps its field write in ReportPropertyChanging and ReportPropertyChanged so the
' change tracker records the old and new values, and that pair must stay around the assignment.
' The navigation properties keep no fields of their own and go through the RelationshipManager.
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports System.ComponentModel

'''<summary>
''' No Metadoc Comments available for TeldeTo.tblArchivoSubCategoria.
'''</summary>
<Serializable(), _
 DataContractAttribute(IsReference:=True), _
 EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblArchivoSubCategoria")> _
Public Class tblArchivoSubCategoria
	Inherits EntityObject
	'''<summary>
	''' Create a new tblArchivoSubCategoria object.
	'''</summary>
	'''<param name="subCategoriaID">Initial value of the SubCategoriaID property.</param>
	'''<param name="categoriaID">Initial value of the CategoriaID property.</param>
	'''<param name="nombre">Initial value of the Nombre property.</param>
	'''<param name="ordenPresentacion">Initial value of the OrdenPresentacion property.</param>
	Public Shared Function CreatetblArchivoSubCategoria(subCategoriaID As Decimal, categoriaID As Decimal, nombre As String, ordenPresentacion As Decimal) As tblArchivoSubCategoria
		' Fills every non-nullable scalar. Icono is left Nothing, which its nullable setter
		' allows, and no related entity is attached here.
		Dim tblArchivoSubCategoria As New tblArchivoSubCategoria()
		tblArchivoSubCategoria.SubCategoriaID = subCategoriaID
		tblArchivoSubCategoria.CategoriaID = categoriaID
		tblArchivoSubCategoria.Nombre = nombre
		tblArchivoSubCategoria.OrdenPresentacion = ordenPresentacion
		Return tblArchivoSubCategoria
	End Function
	'''<summary>
	''' No Metadoc Comments available for SubCategoriaID.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property SubCategoriaID() As Decimal
		Get
			Return Me._SubCategoriaID
		End Get
		Set(value As Decimal)
			' Only the key skips the notification pair when the value is unchanged. With the field
			' at 5, assigning 5 does nothing, while assigning 7 reports a change. A new object
			' starts at 0, so a factory call passing 0 raises no notification.
			If (Me._SubCategoriaID <> value) Then
				Me.ReportPropertyChanging("SubCategoriaID")
				Me._SubCategoriaID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("SubCategoriaID")
			End If
		End Set
	End Property
	Private _SubCategoriaID As Decimal
	'''<summary>
	''' No Metadoc Comments available for CategoriaID.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property CategoriaID() As Decimal
		Get
			Return Me._CategoriaID
		End Get
		Set(value As Decimal)
			' Unlike the key, non-key setters report a change even when the new value equals the
			' old one.
			Me.ReportPropertyChanging("CategoriaID")
			Me._CategoriaID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("CategoriaID")
		End Set
	End Property
	Private _CategoriaID As Decimal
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
			' Passing False makes SetValidValue reject Nothing, which matches IsNullable:=False on
			' this property.
			Me._Nombre = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Nombre")
		End Set
	End Property
	Private _Nombre As String
	'''<summary>
	''' No Metadoc Comments available for Icono.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
	 DataMemberAttribute()> _
	Public Property Icono() As String
		Get
			Return Me._Icono
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("Icono")
			' Passing True lets Icono be cleared to Nothing.
			Me._Icono = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("Icono")
		End Set
	End Property
	Private _Icono As String
	'''<summary>
	''' No Metadoc Comments available for OrdenPresentacion.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property OrdenPresentacion() As Decimal
		Get
			Return Me._OrdenPresentacion
		End Get
		Set(value As Decimal)
			Me.ReportPropertyChanging("OrdenPresentacion")
			Me._OrdenPresentacion = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("OrdenPresentacion")
		End Set
	End Property
	Private _OrdenPresentacion As Decimal

#Region "Relationship Properties"

	'''<summary>
	''' No Metadoc Comments available for tblArchivo.
	'''</summary>
	<XmlIgnoreAttribute(), _
	 SoapIgnoreAttribute(), _
	 DataMemberAttribute(), _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblArchivo_tblArchivoSubCategoria", "tblArchivo")> _
	Public Property tblArchivo() As EntityCollection(Of tblArchivo)
		Get
			' This is the many side of the association that tblArchivo.tblArchivoSubCategoria
			' reads from the other end, so both the association name and the role name must pair
			' with that side. The RelationshipManager owns the collection, so adding a tblArchivo
			' to it links that tblArchivo to this subcategory.
			Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblArchivo)("TeldeTo.FK_tblArchivo_tblArchivoSubCategoria", "tblArchivo")
		End Get
		Set(value As EntityCollection(Of tblArchivo))
			' Nothing is ignored and the current collection is kept. A non-null value goes to
			' InitializeRelatedCollection, which is the path data contract deserialization uses to
			' restore the set.
			If value IsNot Nothing Then
				DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblArchivo)("TeldeTo.FK_tblArchivo_tblArchivoSubCategoria", "tblArchivo", value)
			End If
		End Set
	End Property

	'''<summary>
	''' No Metadoc Comments available for tblArchivoCategoria.
	'''</summary>
	<DataMemberAttribute(), _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoCategoria"), _
	 XmlIgnoreAttribute(), _
	 SoapIgnoreAttribute()> _
	Public Property tblArchivoCategoria() As tblArchivoCategoria
		Get
			' Reads the single parent through the reference's Value, which is Nothing until the
			' parent is loaded or assigned.
			Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblArchivoCategoria)("TeldeTo.FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoCategoria").Value
		End Get
		Set(value As tblArchivoCategoria)
			DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblArchivoCategoria)("TeldeTo.FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoCategoria").Value = value
		End Set
	End Property
	'''<summary>
	''' No Metadoc Comments available for tblArchivoCategoria.
	'''</summary>
	<BrowsableAttribute(False), _
	 DataMemberAttribute()> _
	Public Property tblArchivoCategoriaReference() As EntityReference(Of tblArchivoCategoria)
		Get
			' Returns the EntityReference itself for Load or EntityKey work. Browsable(False)
			' keeps it out of designer property grids.
			Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblArchivoCategoria)("TeldeTo.FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoCategoria")
		End Get
		Set(value As EntityReference(Of tblArchivoCategoria))
			' As with the collection setter, Nothing leaves the existing reference in place.
			If value IsNot Nothing Then
				DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblArchivoCategoria)("TeldeTo.FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoCategoria", value)
			End If
		End Set
	End Property

#End Region

End Class
