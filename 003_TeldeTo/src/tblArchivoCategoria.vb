Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
''' No Metadoc Comments available for TeldeTo.tblArchivoCategoria.
'''</summary>
<Serializable(), _
 DataContractAttribute(IsReference:=True), _
 EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblArchivoCategoria")> _
Public Class tblArchivoCategoria
	Inherits EntityObject
	'''<summary>
	''' Create a new tblArchivoCategoria object.
	'''</summary>
	'''<param name="categoriaID">Initial value of the CategoriaID property.</param>
	'''<param name="nombre">Initial value of the Nombre property.</param>
	'''<param name="ordenPresentacion">Initial value of the OrdenPresentacion property.</param>
	Public Shared Function CreatetblArchivoCategoria(categoriaID As Decimal, nombre As String, ordenPresentacion As Decimal) As tblArchivoCategoria
		' Icono is not a parameter because its column allows null, so it starts as Nothing.
		' Nothing for nombre throws before the object is returned.
		Dim tblArchivoCategoria As New tblArchivoCategoria()
		tblArchivoCategoria.CategoriaID = categoriaID
		tblArchivoCategoria.Nombre = nombre
		tblArchivoCategoria.OrdenPresentacion = ordenPresentacion
		Return tblArchivoCategoria
	End Function
	'''<summary>
	''' No Metadoc Comments available for CategoriaID.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property CategoriaID() As Decimal
		Get
			Return Me._CategoriaID
		End Get
		Set(value As Decimal)
			' The equality check lets the key be assigned its current value. A real change
			' reported on a tracked entity's key makes Entity Framework throw.
			If (Me._CategoriaID <> value) Then
				Me.ReportPropertyChanging("CategoriaID")
				Me._CategoriaID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("CategoriaID")
			End If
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
			' OrdenPresentacion is Decimal, so ordering follows decimal comparison. For example,
			' 1.5 sorts between 1 and 2.
			Me._OrdenPresentacion = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("OrdenPresentacion")
		End Set
	End Property
	Private _OrdenPresentacion As Decimal

#Region "Relationship Properties"

	'''<summary>
	''' No Metadoc Comments available for tblArchivoSubCategoria.
	'''</summary>
	<XmlIgnoreAttribute(), _
	 SoapIgnoreAttribute(), _
	 DataMemberAttribute(), _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoSubCategoria")> _
	Public Property tblArchivoSubCategoria() As EntityCollection(Of tblArchivoSubCategoria)
		Get
			' This is the inverse of tblArchivoSubCategoria.tblArchivoCategoria, since both sides
			' name the same association. Adding a subcategory here also sets its reference to this
			' category. An empty collection may only mean it was not loaded.
			Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblArchivoSubCategoria)("TeldeTo.FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoSubCategoria")
		End Get
		Set(value As EntityCollection(Of tblArchivoSubCategoria))
			' Nothing is ignored, so the existing collection stays in place.
			If value IsNot Nothing Then
				DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblArchivoSubCategoria)("TeldeTo.FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoSubCategoria", value)
			End If
		End Set
	End Property

#End Region

End Class
