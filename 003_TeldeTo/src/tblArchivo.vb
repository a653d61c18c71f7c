Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports System.ComponentModel

'''<summary>
''' No Metadoc Comments available for TeldeTo.tblArchivo.
'''</summary>
<Serializable(), _
 DataContractAttribute(IsReference:=True), _
 EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblArchivo")> _
Public Class tblArchivo
	Inherits EntityObject
	'''<summary>
	''' Create a new tblArchivo object.
	'''</summary>
	'''<param name="proyectoID">Initial value of the ProyectoID property.</param>
	'''<param name="subCategoriaID">Initial value of the SubCategoriaID property.</param>
	'''<param name="nombre">Initial value of the Nombre property.</param>
	'''<param name="ubicacion">Initial value of the Ubicacion property.</param>
	'''<param name="fechaAlta">Initial value of the FechaAlta property.</param>
	Public Shared Function CreatetblArchivo(archivoID As Decimal, proyectoID As Decimal, subCategoriaID As Decimal, nombre As String, ubicacion As String, fechaAlta As Date, isBaja As Boolean) As tblArchivo
		' Sets every property mapped as non-nullable. Observaciones is not a parameter because its
		' column allows null, so it starts as Nothing. Passing Nothing for nombre or ubicacion
		' makes their setters throw before the object is returned.
		Dim tblArchivo As New tblArchivo()
		tblArchivo.ArchivoID = archivoID
		tblArchivo.ProyectoID = proyectoID
		tblArchivo.SubCategoriaID = subCategoriaID
		tblArchivo.Nombre = nombre
		tblArchivo.Ubicacion = ubicacion
		tblArchivo.FechaAlta = fechaAlta
		tblArchivo.IsBaja = isBaja
		Return tblArchivo
	End Function
	'''<summary>
	''' No Metadoc Comments available for ArchivoID.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property ArchivoID() As Decimal
		Get
			Return Me._ArchivoID
		End Get
		Set(value As Decimal)
			' The equality check lets the key be assigned its current value without reporting a
			' change. Reporting a change to a key property of an entity the context is tracking
			' makes Entity Framework throw.
			If (Me._ArchivoID <> value) Then
				Me.ReportPropertyChanging("ArchivoID")
				Me._ArchivoID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("ArchivoID")
			End If
		End Set
	End Property
	Private _ArchivoID As Decimal
	'''<summary>
	''' No Metadoc Comments available for ProyectoID.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property ProyectoID() As Decimal
		Get
			Return Me._ProyectoID
		End Get
		Set(value As Decimal)
			' Changing is reported before the field is written and Changed after, so the change
			' tracker can read the original value before it is overwritten. Unlike the key, there
			' is no equality check here, so assigning the current value still reports a change.
			Me.ReportPropertyChanging("ProyectoID")
			Me._ProyectoID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("ProyectoID")
		End Set
	End Property
	Private _ProyectoID As Decimal
	'''<summary>
	''' No Metadoc Comments available for SubCategoriaID.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property SubCategoriaID() As Decimal
		Get
			Return Me._SubCategoriaID
		End Get
		Set(value As Decimal)
			Me.ReportPropertyChanging("SubCategoriaID")
			Me._SubCategoriaID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("SubCategoriaID")
		End Set
	End Property
	Private _SubCategoriaID As Decimal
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
			' False matches IsNullable:=False on the attribute. Nothing raises a
			' ConstraintException and the field keeps its old value, although
			' ReportPropertyChanging has already run. An empty string passes this check.
			Me._Nombre = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Nombre")
		End Set
	End Property
	Private _Nombre As String
	'''<summary>
	''' No Metadoc Comments available for Observaciones.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
	 DataMemberAttribute()> _
	Public Property Observaciones() As String
		Get
			Return Me._Observaciones
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("Observaciones")
			' True allows Nothing, matching IsNullable:=True on the attribute. Keep the two in
			' step if the column changes.
			Me._Observaciones = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("Observaciones")
		End Set
	End Property
	Private _Observaciones As String
	'''<summary>
	''' No Metadoc Comments available for Ubicacion.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Ubicacion() As String
		Get
			Return Me._Ubicacion
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("Ubicacion")
			Me._Ubicacion = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Ubicacion")
		End Set
	End Property
	Private _Ubicacion As String
	'''<summary>
	''' No Metadoc Comments available for FechaAlta.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property FechaAlta() As Date
		Get
			Return Me._FechaAlta
		End Get
		Set(value As Date)
			Me.ReportPropertyChanging("FechaAlta")
			Me._FechaAlta = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("FechaAlta")
		End Set
	End Property
	Private _FechaAlta As Date
	'''<summary>
	''' No Metadoc Comments available for IsBaja.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property IsBaja() As Boolean
		Get
			Return Me._IsBaja
		End Get
		Set(value As Boolean)
			Me.ReportPropertyChanging("IsBaja")
			Me._IsBaja = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("IsBaja")
		End Set
	End Property
	Private _IsBaja As Boolean

#Region "Relationship Properties"

	'''<summary>
	''' No Metadoc Comments available for tblArchivoSubCategoria.
	'''</summary>
	<XmlIgnoreAttribute(), _
	 SoapIgnoreAttribute(), _
	 DataMemberAttribute(), _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblArchivo_tblArchivoSubCategoria", "tblArchivoSubCategoria")> _
	Public Property tblArchivoSubCategoria() As tblArchivoSubCategoria
		Get
			' Navigation properties are skipped by XML and SOAP serialization but kept as data
			' members. IsReference on the class lets the data contract serializer handle the cycle
			' back through tblArchivoSubCategoria.tblArchivo. The association and role strings
			' must match the TeldeTo model exactly, and a mismatch only fails at run time.
			Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblArchivoSubCategoria)("TeldeTo.FK_tblArchivo_tblArchivoSubCategoria", "tblArchivoSubCategoria").Value
		End Get
		Set(value As tblArchivoSubCategoria)
			' Assigning Nothing removes the link to the subcategory. SubCategoriaID is a separate
			' scalar property.
			DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblArchivoSubCategoria)("TeldeTo.FK_tblArchivo_tblArchivoSubCategoria", "tblArchivoSubCategoria").Value = value
		End Set
	End Property
	'''<summary>
	''' No Metadoc Comments available for tblArchivoSubCategoria.
	'''</summary>
	<BrowsableAttribute(False), _
	 DataMemberAttribute()> _
	Public Property tblArchivoSubCategoriaReference() As EntityReference(Of tblArchivoSubCategoria)
		Get
			Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblArchivoSubCategoria)("TeldeTo.FK_tblArchivo_tblArchivoSubCategoria", "tblArchivoSubCategoria")
		End Get
		Set(value As EntityReference(Of tblArchivoSubCategoria))
			' The serializer uses this setter to restore the reference object. Nothing is ignored,
			' so the existing reference stays in place.
			If value IsNot Nothing Then
				DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblArchivoSubCategoria)("TeldeTo.FK_tblArchivo_tblArchivoSubCategoria", "tblArchivoSubCategoria", value)
			End If
		End Set
	End Property

	'''<summary>
	''' No Metadoc Comments available for tblProyecto.
	'''</summary>
	<XmlIgnoreAttribute(), _
	 SoapIgnoreAttribute(), _
	 DataMemberAttribute(), _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblArchivo_tblProyecto", "tblProyecto")> _
	Public Property tblProyecto() As tblProyecto
		Get
			Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblArchivo_tblProyecto", "tblProyecto").Value
		End Get
		Set(value As tblProyecto)
			' Assigning Nothing removes the link to the project. ProyectoID is a separate scalar
			' property.
			DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblArchivo_tblProyecto", "tblProyecto").Value = value
		End Set
	End Property
	'''<summary>
	''' No Metadoc Comments available for tblProyecto.
	'''</summary>
	<BrowsableAttribute(False), _
	 DataMemberAttribute()> _
	Public Property tblProyectoReference() As EntityReference(Of tblProyecto)
		Get
			Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblArchivo_tblProyecto", "tblProyecto")
		End Get
		Set(value As EntityReference(Of tblProyecto))
			If value IsNot Nothing Then
				DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblProyecto)("TeldeTo.FK_tblArchivo_tblProyecto", "tblProyecto", value)
			End If
		End Set
	End Property

#End Region

End Class
