Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
''' No Metadoc Comments available for TeldeTo.tblCliente.
'''</summary>
<Serializable(), _
 DataContractAttribute(IsReference:=True), _
 EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblCliente")> _
Public Class tblCliente
	Inherits EntityObject
	'''<summary>
	''' Create a new tblCliente object.
	'''</summary>
	'''<param name="clienteID">Initial value of the ClienteID property.</param>
	'''<param name="cIF">Initial value of the CIF property.</param>
	'''<param name="nombre">Initial value of the Nombre property.</param>
	Public Shared Function CreatetblCliente(clienteID As Decimal, cIF As String, nombre As String, isBaja As Boolean) As tblCliente
		' Among the data fields, only CIF, Nombre and IsBaja are required. Direccion, Poblacion,
		' CodigoPostal, PersonaContacto, Telefono, Fax and Email are nullable and start as
		' Nothing.
		Dim tblCliente As New tblCliente()
		tblCliente.ClienteID = clienteID
		tblCliente.CIF = cIF
		tblCliente.Nombre = nombre
		tblCliente.IsBaja = isBaja
		Return tblCliente
	End Function
	'''<summary>
	''' No Metadoc Comments available for ClienteID.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property ClienteID() As Decimal
		Get
			Return Me._ClienteID
		End Get
		Set(value As Decimal)
			' The equality check lets the key be assigned its current value. A real change
			' reported on a tracked entity's key makes Entity Framework throw.
			If (Me._ClienteID <> value) Then
				Me.ReportPropertyChanging("ClienteID")
				Me._ClienteID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("ClienteID")
			End If
		End Set
	End Property
	Private _ClienteID As Decimal
	'''<summary>
	''' No Metadoc Comments available for CIF.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property CIF() As String
		Get
			Return Me._CIF
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("CIF")
			' False makes Nothing raise a ConstraintException, leaving the field unchanged. No
			' other check is made on the value here, so an empty string is accepted.
			Me._CIF = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("CIF")
		End Set
	End Property
	Private _CIF As String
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
	''' No Metadoc Comments available for Direccion.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
	 DataMemberAttribute()> _
	Public Property Direccion() As String
		Get
			Return Me._Direccion
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("Direccion")
			' True lets Nothing through, and it is stored as a database null. The same applies to
			' the other contact fields below.
			Me._Direccion = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("Direccion")
		End Set
	End Property
	Private _Direccion As String
	'''<summary>
	''' No Metadoc Comments available for Poblacion.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
	 DataMemberAttribute()> _
	Public Property Poblacion() As String
		Get
			Return Me._Poblacion
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("Poblacion")
			Me._Poblacion = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("Poblacion")
		End Set
	End Property
	Private _Poblacion As String
	'''<summary>
	''' No Metadoc Comments available for CodigoPostal.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
	 DataMemberAttribute()> _
	Public Property CodigoPostal() As String
		Get
			Return Me._CodigoPostal
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("CodigoPostal")
			Me._CodigoPostal = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("CodigoPostal")
		End Set
	End Property
	Private _CodigoPostal As String
	'''<summary>
	''' No Metadoc Comments available for PersonaContacto.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
	 DataMemberAttribute()> _
	Public Property PersonaContacto() As String
		Get
			Return Me._PersonaContacto
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("PersonaContacto")
			Me._PersonaContacto = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("PersonaContacto")
		End Set
	End Property
	Private _PersonaContacto As String
	'''<summary>
	''' No Metadoc Comments available for Telefono.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
	 DataMemberAttribute()> _
	Public Property Telefono() As String
		Get
			Return Me._Telefono
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("Telefono")
			Me._Telefono = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("Telefono")
		End Set
	End Property
	Private _Telefono As String
	'''<summary>
	''' No Metadoc Comments available for Fax.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
	 DataMemberAttribute()> _
	Public Property Fax() As String
		Get
			Return Me._Fax
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("Fax")
			Me._Fax = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("Fax")
		End Set
	End Property
	Private _Fax As String
	'''<summary>
	''' No Metadoc Comments available for Email.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
	 DataMemberAttribute()> _
	Public Property Email() As String
		Get
			Return Me._Email
		End Get
		Set(value As String)
			Me.ReportPropertyChanging("Email")
			Me._Email = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("Email")
		End Set
	End Property
	Private _Email As String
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
			' There is no equality check, so assigning the current value still reports a change.
			Me._IsBaja = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("IsBaja")
		End Set
	End Property
	Private _IsBaja As Boolean

#Region "Relationship Properties"

	'''<summary>
	''' No Metadoc Comments available for tblProyecto.
	'''</summary>
	<XmlIgnoreAttribute(), _
	 SoapIgnoreAttribute(), _
	 DataMemberAttribute(), _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblProyecto_tblCliente", "tblProyecto")> _
	Public Property tblProyecto() As EntityCollection(Of tblProyecto)
		Get
			' Holds the projects of this client, as the inverse end of FK_tblProyecto_tblCliente.
			' Adding a project here sets that project's reference to this client. An empty
			' collection may only mean it was not loaded.
			Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblProyecto)("TeldeTo.FK_tblProyecto_tblCliente", "tblProyecto")
		End Get
		Set(value As EntityCollection(Of tblProyecto))
			' Nothing is ignored, so the existing collection stays in place.
			If value IsNot Nothing Then
				DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblProyecto)("TeldeTo.FK_tblProyecto_tblCliente", "tblProyecto", value)
			End If
		End Set
	End Property

#End Region

End Class
