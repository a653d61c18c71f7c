Option Strict On
Option Explicit On
Imports System
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


   '''<summary>
   '''No Metadocumentation available.
   '''</summary>
<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblProyecto"),  _
 DataContract(IsReference:=true)>  _
Public Class tblProyecto
	Inherits EntityObject
	
#Region "Factory Method"
   	
	'''<summary>
	'''Create a new tblProyecto object.
	'''</summary>
	'''<param name="proyectoID">Initial value of the ProyectoID property.</param>
	'''<param name="nombre">Initial value of the Nombre property.</param>
	'''<param name="estadoID">Initial value of the EstadoID property.</param>
	'''<param name="clienteID">Initial value of the ClienteID property.</param>
	'''<param name="fechaInicio">Initial value of the FechaInicio property.</param>
	'''<param name="fechaFin">Initial value of the FechaFin property.</param>
	'''<param name="importeTotal">Initial value of the ImporteTotal property.</param>
	'''<param name="fechaAlta">Initial value of the FechaAlta property.</param>
	'''<param name="isBaja">Initial value of the IsBaja property.</param>
	Public Shared Function CreatetblProyecto(ByVal proyectoID As Decimal, ByVal nombre As String, ByVal estadoID As Decimal, ByVal clienteID As Decimal, ByVal fechaInicio As Date, ByVal fechaFin As Date, ByVal importeTotal As Decimal, ByVal fechaAlta As Date, ByVal isBaja As Boolean) As tblProyecto
		Dim tblProyecto As New tblProyecto
		tblProyecto.ProyectoID = proyectoID
		tblProyecto.Nombre = nombre
		tblProyecto.EstadoID = estadoID
		tblProyecto.ClienteID = clienteID
		tblProyecto.FechaInicio = fechaInicio
		tblProyecto.FechaFin = fechaFin
		tblProyecto.ImporteTotal = importeTotal
		tblProyecto.FechaAlta = fechaAlta
		tblProyecto.IsBaja = isBaja
		Return tblProyecto
	End Function
   	
#End Region
   		
#Region "Simple Properties"
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), DataMemberAttribute()>  _
	Public Property ProyectoID() As Decimal
		Get
			Return Me._ProyectoID
		End Get
		Set
			If (Me._ProyectoID <> Value) Then
				Me.ReportPropertyChanging("ProyectoID")
				Me._ProyectoID = StructuralObject.SetValidValue(Value)
				Me.ReportPropertyChanged("ProyectoID")
			End If
		End Set
	End Property
	Private _ProyectoID As Decimal
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property Nombre() As String
		Get
			Return Me._Nombre
		End Get
		Set
			Me.ReportPropertyChanging("Nombre")
			Me._Nombre = StructuralObject.SetValidValue(Value, false)
			Me.ReportPropertyChanged("Nombre")
		End Set
	End Property
	Private _Nombre As String
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
	Public Property Descripcion() As String
		Get
			Return Me._Descripcion
		End Get
		Set
			Me.ReportPropertyChanging("Descripcion")
			Me._Descripcion = StructuralObject.SetValidValue(Value, true)
			Me.ReportPropertyChanged("Descripcion")
		End Set
	End Property
	Private _Descripcion As String
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property EstadoID() As Decimal
		Get
			Return Me._EstadoID
		End Get
		Set
			Me.ReportPropertyChanging("EstadoID")
			Me._EstadoID = StructuralObject.SetValidValue(Value)
			Me.ReportPropertyChanged("EstadoID")
		End Set
	End Property
	Private _EstadoID As Decimal
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property ClienteID() As Decimal
		Get
			Return Me._ClienteID
		End Get
		Set
			Me.ReportPropertyChanging("ClienteID")
			Me._ClienteID = StructuralObject.SetValidValue(Value)
			Me.ReportPropertyChanged("ClienteID")
		End Set
	End Property
	Private _ClienteID As Decimal
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property FechaInicio() As Date
		Get
			Return Me._FechaInicio
		End Get
		Set
			Me.ReportPropertyChanging("FechaInicio")
			Me._FechaInicio = StructuralObject.SetValidValue(Value)
			Me.ReportPropertyChanged("FechaInicio")
		End Set
	End Property
	Private _FechaInicio As Date
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property FechaFin() As Date
		Get
			Return Me._FechaFin
		End Get
		Set
			Me.ReportPropertyChanging("FechaFin")
			Me._FechaFin = StructuralObject.SetValidValue(Value)
			Me.ReportPropertyChanged("FechaFin")
		End Set
	End Property
	Private _FechaFin As Date
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property ImporteTotal() As Decimal
		Get
			Return Me._ImporteTotal
		End Get
		Set
			Me.ReportPropertyChanging("ImporteTotal")
			Me._ImporteTotal = StructuralObject.SetValidValue(Value)
			Me.ReportPropertyChanged("ImporteTotal")
		End Set
	End Property
	Private _ImporteTotal As Decimal
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
	Public Property FechaCerrado() As Global.System.Nullable(Of Date)
		Get
			Return Me._FechaCerrado
		End Get
		Set
			Me.ReportPropertyChanging("FechaCerrado")
			Me._FechaCerrado = StructuralObject.SetValidValue(Value)
			Me.ReportPropertyChanged("FechaCerrado")
		End Set
	End Property
	Private _FechaCerrado As Global.System.Nullable(Of Date)
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property FechaAlta() As Date
		Get
			Return Me._FechaAlta
		End Get
		Set
			Me.ReportPropertyChanging("FechaAlta")
			Me._FechaAlta = StructuralObject.SetValidValue(Value)
			Me.ReportPropertyChanged("FechaAlta")
		End Set
	End Property
	Private _FechaAlta As Date
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property IsBaja() As Boolean
		Get
			Return Me._IsBaja
		End Get
		Set
			Me.ReportPropertyChanging("IsBaja")
			Me._IsBaja = StructuralObject.SetValidValue(Value)
			Me.ReportPropertyChanged("IsBaja")
		End Set
	End Property
	Private _IsBaja As Boolean
   	
#End Region
   		
#Region "Navigation Properties"
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblArchivo_tblProyecto", "tblArchivo")>  _
	Public Property tblArchivo() As EntityCollection(Of tblArchivo)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblArchivo)("TeldeTo.FK_tblArchivo_tblProyecto", "tblArchivo")
		End Get
		Set
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblArchivo)("TeldeTo.FK_tblArchivo_tblProyecto", "tblArchivo", value)
			End If
		End Set
	End Property
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblProyecto_tblCliente", "tblCliente")>  _
	Public Property tblCliente() As tblCliente
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblCliente)("TeldeTo.FK_tblProyecto_tblCliente", "tblCliente").Value
		End Get
		Set
			CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblCliente)("TeldeTo.FK_tblProyecto_tblCliente", "tblCliente").Value = value
		End Set
	End Property
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<BrowsableAttribute(false),  _
	 DataMemberAttribute()>  _
	Public Property tblClienteReference() As EntityReference(Of tblCliente)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblCliente)("TeldeTo.FK_tblProyecto_tblCliente", "tblCliente")
		End Get
		Set
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblCliente)("TeldeTo.FK_tblProyecto_tblCliente", "tblCliente", value)
			End If
		End Set
	End Property
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblProyecto_tblEstado", "tblEstado")>  _
	Public Property tblEstado() As tblEstado
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblEstado)("TeldeTo.FK_tblProyecto_tblEstado", "tblEstado").Value
		End Get
		Set
			CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblEstado)("TeldeTo.FK_tblProyecto_tblEstado", "tblEstado").Value = value
		End Set
	End Property
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<BrowsableAttribute(false),  _
	 DataMemberAttribute()>  _
	Public Property tblEstadoReference() As EntityReference(Of tblEstado)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblEstado)("TeldeTo.FK_tblProyecto_tblEstado", "tblEstado")
		End Get
		Set
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblEstado)("TeldeTo.FK_tblProyecto_tblEstado", "tblEstado", value)
			End If
		End Set
	End Property
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblFase_tblProyecto", "tblFase")>  _
	Public Property tblFase() As EntityCollection(Of tblFase)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblFase)("TeldeTo.FK_tblFase_tblProyecto", "tblFase")
		End Get
		Set
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblFase)("TeldeTo.FK_tblFase_tblProyecto", "tblFase", value)
			End If
		End Set
	End Property
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblGasto_tblProyecto", "tblGasto")>  _
	Public Property tblGasto() As EntityCollection(Of tblGasto)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblGasto)("TeldeTo.FK_tblGasto_tblProyecto", "tblGasto")
		End Get
		Set
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblGasto)("TeldeTo.FK_tblGasto_tblProyecto", "tblGasto", value)
			End If
		End Set
	End Property
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "tblProyectoRecurso", "tblRecurso")>  _
	Public Property tblRecurso() As EntityCollection(Of tblRecurso)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblRecurso)("TeldeTo.tblProyectoRecurso", "tblRecurso")
		End Get
		Set
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblRecurso)("TeldeTo.tblProyectoRecurso", "tblRecurso", value)
			End If
		End Set
	End Property
   	
#End Region
End Class

   '''<summary>
   '''No Metadocumentation available.
   '''</summary>
<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblRecurso"),  _
 DataContract(IsReference:=true)>  _
Public Class tblRecurso
	Inherits EntityObject
	
#Region "Factory Method"
   	
	'''<summary>
	'''Create a new tblRecurso object.
	'''</summary>
	'''<param name="recursoID">Initial value of the RecursoID property.</param>
	'''<param name="dNI">Initial value of the DNI property.</param>
	'''<param name="nombre">Initial value of the Nombre property.</param>
	'''<param name="primerApellido">Initial value of the PrimerApellido property.</param>
	'''<param name="email">Initial value of the Email property.</param>
	'''<param name="costeHora">Initial value of the CosteHora property.</param>
	'''<param name="colorID">Initial value of the ColorID property.</param>
	'''<param name="isBaja">Initial value of the IsBaja property.</param>
	Public Shared Function CreatetblRecurso(ByVal recursoID As Global.System.Guid, ByVal dNI As String, ByVal nombre As String, ByVal primerApellido As String, ByVal email As String, ByVal costeHora As Decimal, ByVal colorID As String, ByVal isBaja As Boolean) As tblRecurso
		Dim tblRecurso As New tblRecurso
		tblRecurso.RecursoID = recursoID
		tblRecurso.DNI = dNI
		tblRecurso.Nombre = nombre
		tblRecurso.PrimerApellido = primerApellido
		tblRecurso.Email = email
		tblRecurso.CosteHora = costeHora
		tblRecurso.ColorID = colorID
		tblRecurso.IsBaja = isBaja
		Return tblRecurso
	End Function
   	
#End Region
   		
#Region "Simple Properties"
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), DataMemberAttribute()>  _
	Public Property RecursoID() As Global.System.Guid
		Get
			Return Me._RecursoID
		End Get
		Set
			If (Me._RecursoID <> Value) Then
				Me.ReportPropertyChanging("RecursoID")
				Me._RecursoID = StructuralObject.SetValidValue(Value)
				Me.ReportPropertyChanged("RecursoID")
			End If
		End Set
	End Property
	Private _RecursoID As Global.System.Guid
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property DNI() As String
		Get
			Return Me._DNI
		End Get
		Set
			Me.ReportPropertyChanging("DNI")
			Me._DNI = StructuralObject.SetValidValue(Value, false)
			Me.ReportPropertyChanged("DNI")
		End Set
	End Property
	Private _DNI As String
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property Nombre() As String
		Get
			Return Me._Nombre
		End Get
		Set
			Me.ReportPropertyChanging("Nombre")
			Me._Nombre = StructuralObject.SetValidValue(Value, false)
			Me.ReportPropertyChanged("Nombre")
		End Set
	End Property
	Private _Nombre As String
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property PrimerApellido() As String
		Get
			Return Me._PrimerApellido
		End Get
		Set
			Me.ReportPropertyChanging("PrimerApellido")
			Me._PrimerApellido = StructuralObject.SetValidValue(Value, false)
			Me.ReportPropertyChanged("PrimerApellido")
		End Set
	End Property
	Private _PrimerApellido As String
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
	Public Property SegundoApellido() As String
		Get
			Return Me._SegundoApellido
		End Get
		Set
			Me.ReportPropertyChanging("SegundoApellido")
			Me._SegundoApellido = StructuralObject.SetValidValue(Value, true)
			Me.ReportPropertyChanged("SegundoApellido")
		End Set
	End Property
	Private _SegundoApellido As String
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
	Public Property Direccion() As String
		Get
			Return Me._Direccion
		End Get
		Set
			Me.ReportPropertyChanging("Direccion")
			Me._Direccion = StructuralObject.SetValidValue(Value, true)
			Me.ReportPropertyChanged("Direccion")
		End Set
	End Property
	Private _Direccion As String
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
	Public Property Poblacion() As String
		Get
			Return Me._Poblacion
		End Get
		Set
			Me.ReportPropertyChanging("Poblacion")
			Me._Poblacion = StructuralObject.SetValidValue(Value, true)
			Me.ReportPropertyChanged("Poblacion")
		End Set
	End Property
	Private _Poblacion As String
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
	Public Property CodigoPostal() As String
		Get
			Return Me._CodigoPostal
		End Get
		Set
			Me.ReportPropertyChanging("CodigoPostal")
			Me._CodigoPostal = StructuralObject.SetValidValue(Value, true)
			Me.ReportPropertyChanged("CodigoPostal")
		End Set
	End Property
	Private _CodigoPostal As String
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
	Public Property Telefono() As String
		Get
			Return Me._Telefono
		End Get
		Set
			Me.ReportPropertyChanging("Telefono")
			Me._Telefono = StructuralObject.SetValidValue(Value, true)
			Me.ReportPropertyChanged("Telefono")
		End Set
	End Property
	Private _Telefono As String
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property Email() As String
		Get
			Return Me._Email
		End Get
		Set
			Me.ReportPropertyChanging("Email")
			Me._Email = StructuralObject.SetValidValue(Value, false)
			Me.ReportPropertyChanged("Email")
		End Set
	End Property
	Private _Email As String
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property CosteHora() As Decimal
		Get
			Return Me._CosteHora
		End Get
		Set
			Me.ReportPropertyChanging("CosteHora")
			Me._CosteHora = StructuralObject.SetValidValue(Value)
			Me.ReportPropertyChanged("CosteHora")
		End Set
	End Property
	Private _CosteHora As Decimal
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property ColorID() As String
		Get
			Return Me._ColorID
		End Get
		Set
			Me.ReportPropertyChanging("ColorID")
			Me._ColorID = StructuralObject.SetValidValue(Value, false)
			Me.ReportPropertyChanged("ColorID")
		End Set
	End Property
	Private _ColorID As String
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
	Public Property IsBaja() As Boolean
		Get
			Return Me._IsBaja
		End Get
		Set
			Me.ReportPropertyChanging("IsBaja")
			Me._IsBaja = StructuralObject.SetValidValue(Value)
			Me.ReportPropertyChanged("IsBaja")
		End Set
	End Property
	Private _IsBaja As Boolean
   	
#End Region
   		
#Region "Navigation Properties"
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblGastoRecurso_tblRecurso", "tblGastoRecurso")>  _
	Public Property tblGastoRecurso() As EntityCollection(Of tblGastoRecurso)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblGastoRecurso)("TeldeTo.FK_tblGastoRecurso_tblRecurso", "tblGastoRecurso")
		End Get
		Set
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblGastoRecurso)("TeldeTo.FK_tblGastoRecurso_tblRecurso", "tblGastoRecurso", value)
			End If
		End Set
	End Property
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblHora_tblRecurso", "tblHora")>  _
	Public Property tblHora() As EntityCollection(Of tblHora)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblHora)("TeldeTo.FK_tblHora_tblRecurso", "tblHora")
		End Get
		Set
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblHora)("TeldeTo.FK_tblHora_tblRecurso", "tblHora", value)
			End If
		End Set
	End Property
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblTarea_tblRecurso", "tblTarea")>  _
	Public Property tblTarea() As EntityCollection(Of tblTarea)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblRecurso", "tblTarea")
		End Get
		Set
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblRecurso", "tblTarea", value)
			End If
		End Set
	End Property
   	
	'''<summary>
	'''No Metadocumentation available.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("TeldeTo", "tblProyectoRecurso", "tblProyecto")>  _
	Public Property tblProyecto() As EntityCollection(Of tblProyecto)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblProyecto)("TeldeTo.tblProyectoRecurso", "tblProyecto")
		End Get
		Set
			If (Not (value) Is Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblProyecto)("TeldeTo.tblProyectoRecurso", "tblProyecto", value)
			End If
		End Set
	End Property
   	
#End Region
End Class
