Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vHoras"), _
 Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class vHoras
	Inherits EntityObject

	Public Shared Function CreatevHoras(ByVal fecha As Global.System.DateTime, ByVal cliente As Global.System.String, ByVal proyecto As Global.System.String, ByVal fase As Global.System.String, ByVal tarea As Global.System.String, ByVal horas As Global.System.Decimal, ByVal recursoID As Global.System.Guid, ByVal horaID As Global.System.Decimal) As vHoras
		Dim vHoras As New vHoras()
		vHoras.Fecha = fecha
		vHoras.Cliente = cliente
		vHoras.Proyecto = proyecto
		vHoras.Fase = fase
		vHoras.Tarea = tarea
		vHoras.Horas = horas
		vHoras.RecursoID = recursoID
		vHoras.HoraID = horaID
		Return vHoras
	End Function

	Private _Fecha As Date
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Fecha() As Date
		Get
			Return Me._Fecha
		End Get
		Set(ByVal value As Date)
			Me.OnFechaChanging(value)
			Me.ReportPropertyChanging("Fecha")
			Me._Fecha = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("Fecha")
			Me.OnFechaChanged()
		End Set
	End Property
	Partial Private Sub OnFechaChanging(ByVal value As Date)
	End Sub
	Partial Private Sub OnFechaChanged()
	End Sub

	Private _Cliente As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Cliente() As String
		Get
			Return Me._Cliente
		End Get
		Set(ByVal value As String)
			Me.OnClienteChanging(value)
			Me.ReportPropertyChanging("Cliente")
			Me._Cliente = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Cliente")
			Me.OnClienteChanged()
		End Set
	End Property
	Partial Private Sub OnClienteChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnClienteChanged()
	End Sub

	Private _Proyecto As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Proyecto() As String
		Get
			Return Me._Proyecto
		End Get
		Set(ByVal value As String)
			Me.OnProyectoChanging(value)
			Me.ReportPropertyChanging("Proyecto")
			Me._Proyecto = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Proyecto")
			Me.OnProyectoChanged()
		End Set
	End Property
	Partial Private Sub OnProyectoChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnProyectoChanged()
	End Sub

	Private _Fase As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Fase() As String
		Get
			Return Me._Fase
		End Get
		Set(ByVal value As String)
			Me.OnFaseChanging(value)
			Me.ReportPropertyChanging("Fase")
			Me._Fase = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Fase")
			Me.OnFaseChanged()
		End Set
	End Property
	Partial Private Sub OnFaseChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnFaseChanged()
	End Sub

	Private _Tarea As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Tarea() As String
		Get
			Return Me._Tarea
		End Get
		Set(ByVal value As String)
			Me.OnTareaChanging(value)
			Me.ReportPropertyChanging("Tarea")
			Me._Tarea = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Tarea")
			Me.OnTareaChanged()
		End Set
	End Property
	Partial Private Sub OnTareaChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnTareaChanged()
	End Sub

	Private _Horas As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Horas() As Decimal
		Get
			Return Me._Horas
		End Get
		Set(ByVal value As Decimal)
			Me.OnHorasChanging(value)
			Me.ReportPropertyChanging("Horas")
			Me._Horas = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("Horas")
			Me.OnHorasChanged()
		End Set
	End Property
	Partial Private Sub OnHorasChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnHorasChanged()
	End Sub

	Private _RecursoID As Guid
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property RecursoID() As Guid
		Get
			Return Me._RecursoID
		End Get
		Set(ByVal value As Guid)
			Me.OnRecursoIDChanging(value)
			Me.ReportPropertyChanging("RecursoID")
			Me._RecursoID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("RecursoID")
			Me.OnRecursoIDChanged()
		End Set
	End Property
	Partial Private Sub OnRecursoIDChanging(ByVal value As Guid)
	End Sub
	Partial Private Sub OnRecursoIDChanged()
	End Sub

	Private _HoraID As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property HoraID() As Decimal
		Get
			Return Me._HoraID
		End Get
		Set(ByVal value As Decimal)
			If (Me._HoraID <> value) Then
				Me.OnHoraIDChanging(value)
				Me.ReportPropertyChanging("HoraID")
				Me._HoraID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("HoraID")
				Me.OnHoraIDChanged()
			End If
		End Set
	End Property
	Partial Private Sub OnHoraIDChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnHoraIDChanged()
	End Sub

End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vPrioridadesTareas"), _
 Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class vPrioridadesTareas
	Inherits EntityObject

	Public Shared Function CreatevPrioridadesTareas(ByVal prioridadID As Global.System.Decimal, ByVal nombre As Global.System.String) As vPrioridadesTareas
		Dim vPrioridadesTareas As New vPrioridadesTareas()
		vPrioridadesTareas.PrioridadID = prioridadID
		vPrioridadesTareas.Nombre = nombre
		Return vPrioridadesTareas
	End Function

	Private _PrioridadID As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property PrioridadID() As Decimal
		Get
			Return Me._PrioridadID
		End Get
		Set(ByVal value As Decimal)
			If (Me._PrioridadID <> value) Then
				Me.OnPrioridadIDChanging(value)
				Me.ReportPropertyChanging("PrioridadID")
				Me._PrioridadID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("PrioridadID")
				Me.OnPrioridadIDChanged()
			End If
		End Set
	End Property
	Partial Private Sub OnPrioridadIDChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnPrioridadIDChanged()
	End Sub

	Private _Nombre As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Nombre() As String
		Get
			Return Me._Nombre
		End Get
		Set(ByVal value As String)
			Me.OnNombreChanging(value)
			Me.ReportPropertyChanging("Nombre")
			Me._Nombre = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Nombre")
			Me.OnNombreChanged()
		End Set
	End Property
	Partial Private Sub OnNombreChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnNombreChanged()
	End Sub

End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vProyectoRecursos"), _
 Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class vProyectoRecursos
	Inherits EntityObject

	Public Shared Function CreatevProyectoRecursos(ByVal proyectoID As Global.System.Decimal, ByVal recursoID As Global.System.Guid) As vProyectoRecursos
		Dim vProyectoRecursos As New vProyectoRecursos()
		vProyectoRecursos.ProyectoID = proyectoID
		vProyectoRecursos.RecursoID = recursoID
		Return vProyectoRecursos
	End Function

	Private _ProyectoID As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property ProyectoID() As Decimal
		Get
			Return Me._ProyectoID
		End Get
		Set(ByVal value As Decimal)
			If (Me._ProyectoID <> value) Then
				Me.OnProyectoIDChanging(value)
				Me.ReportPropertyChanging("ProyectoID")
				Me._ProyectoID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("ProyectoID")
				Me.OnProyectoIDChanged()
			End If
		End Set
	End Property
	Partial Private Sub OnProyectoIDChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnProyectoIDChanged()
	End Sub

	Private _Nombre As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
	 DataMemberAttribute()> _
	Public Property Nombre() As String
		Get
			Return Me._Nombre
		End Get
		Set(ByVal value As String)
			Me.OnNombreChanging(value)
			Me.ReportPropertyChanging("Nombre")
			Me._Nombre = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("Nombre")
			Me.OnNombreChanged()
		End Set
	End Property
	Partial Private Sub OnNombreChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnNombreChanged()
	End Sub

	Private _RecursoID As Guid
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property RecursoID() As Guid
		Get
			Return Me._RecursoID
		End Get
		Set(ByVal value As Guid)
			If (Me._RecursoID <> value) Then
				Me.OnRecursoIDChanging(value)
				Me.ReportPropertyChanging("RecursoID")
				Me._RecursoID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("RecursoID")
				Me.OnRecursoIDChanged()
			End If
		End Set
	End Property
	Partial Private Sub OnRecursoIDChanging(ByVal value As Guid)
	End Sub
	Partial Private Sub OnRecursoIDChanged()
	End Sub

End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vProyectos"), _
 Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class vProyectos
	Inherits EntityObject

	Public Shared Function CreatevProyectos(ByVal cliente As Global.System.String, ByVal proyecto As Global.System.String, ByVal estado As Global.System.String, ByVal fechaInicio As Global.System.DateTime, ByVal fechaFin As Global.System.DateTime, ByVal clienteID As Global.System.Decimal, ByVal proyectoID As Global.System.Decimal, ByVal estadoID As Global.System.Decimal, ByVal recursoID As Global.System.Guid, ByVal isBaja As Global.System.Boolean) As vProyectos
		Dim vProyectos As New vProyectos()
		vProyectos.Cliente = cliente
		vProyectos.Proyecto = proyecto
		vProyectos.Estado = estado
		vProyectos.FechaInicio = fechaInicio
		vProyectos.FechaFin = fechaFin
		vProyectos.ClienteID = clienteID
		vProyectos.ProyectoID = proyectoID
		vProyectos.EstadoID = estadoID
		vProyectos.RecursoID = recursoID
		vProyectos.IsBaja = isBaja
		Return vProyectos
	End Function

	Private _Cliente As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Cliente() As String
		Get
			Return Me._Cliente
		End Get
		Set(ByVal value As String)
			Me.OnClienteChanging(value)
			Me.ReportPropertyChanging("Cliente")
			Me._Cliente = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Cliente")
			Me.OnClienteChanged()
		End Set
	End Property
	Partial Private Sub OnClienteChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnClienteChanged()
	End Sub

	Private _Proyecto As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Proyecto() As String
		Get
			Return Me._Proyecto
		End Get
		Set(ByVal value As String)
			Me.OnProyectoChanging(value)
			Me.ReportPropertyChanging("Proyecto")
			Me._Proyecto = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Proyecto")
			Me.OnProyectoChanged()
		End Set
	End Property
	Partial Private Sub OnProyectoChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnProyectoChanged()
	End Sub

	Private _Estado As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Estado() As String
		Get
			Return Me._Estado
		End Get
		Set(ByVal value As String)
			Me.OnEstadoChanging(value)
			Me.ReportPropertyChanging("Estado")
			Me._Estado = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Estado")
			Me.OnEstadoChanged()
		End Set
	End Property
	Partial Private Sub OnEstadoChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnEstadoChanged()
	End Sub

	Private _FechaInicio As Date
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property FechaInicio() As Date
		Get
			Return Me._FechaInicio
		End Get
		Set(ByVal value As Date)
			Me.OnFechaInicioChanging(value)
			Me.ReportPropertyChanging("FechaInicio")
			Me._FechaInicio = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("FechaInicio")
			Me.OnFechaInicioChanged()
		End Set
	End Property
	Partial Private Sub OnFechaInicioChanging(ByVal value As Date)
	End Sub
	Partial Private Sub OnFechaInicioChanged()
	End Sub

	Private _FechaFin As Date
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property FechaFin() As Date
		Get
			Return Me._FechaFin
		End Get
		Set(ByVal value As Date)
			Me.OnFechaFinChanging(value)
			Me.ReportPropertyChanging("FechaFin")
			Me._FechaFin = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("FechaFin")
			Me.OnFechaFinChanged()
		End Set
	End Property
	Partial Private Sub OnFechaFinChanging(ByVal value As Date)
	End Sub
	Partial Private Sub OnFechaFinChanged()
	End Sub

	Private _ClienteID As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property ClienteID() As Decimal
		Get
			Return Me._ClienteID
		End Get
		Set(ByVal value As Decimal)
			Me.OnClienteIDChanging(value)
			Me.ReportPropertyChanging("ClienteID")
			Me._ClienteID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("ClienteID")
			Me.OnClienteIDChanged()
		End Set
	End Property
	Partial Private Sub OnClienteIDChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnClienteIDChanged()
	End Sub

	Private _ProyectoID As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property ProyectoID() As Decimal
		Get
			Return Me._ProyectoID
		End Get
		Set(ByVal value As Decimal)
			If (Me._ProyectoID <> value) Then
				Me.OnProyectoIDChanging(value)
				Me.ReportPropertyChanging("ProyectoID")
				Me._ProyectoID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("ProyectoID")
				Me.OnProyectoIDChanged()
			End If
		End Set
	End Property
	Partial Private Sub OnProyectoIDChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnProyectoIDChanged()
	End Sub

	Private _EstadoID As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property EstadoID() As Decimal
		Get
			Return Me._EstadoID
		End Get
		Set(ByVal value As Decimal)
			Me.OnEstadoIDChanging(value)
			Me.ReportPropertyChanging("EstadoID")
			Me._EstadoID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("EstadoID")
			Me.OnEstadoIDChanged()
		End Set
	End Property
	Partial Private Sub OnEstadoIDChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnEstadoIDChanged()
	End Sub

	Private _RecursoID As Guid
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property RecursoID() As Guid
		Get
			Return Me._RecursoID
		End Get
		Set(ByVal value As Guid)
			Me.OnRecursoIDChanging(value)
			Me.ReportPropertyChanging("RecursoID")
			Me._RecursoID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("RecursoID")
			Me.OnRecursoIDChanged()
		End Set
	End Property
	Partial Private Sub OnRecursoIDChanging(ByVal value As Guid)
	End Sub
	Partial Private Sub OnRecursoIDChanged()
	End Sub

	Private _IsBaja As Boolean
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property IsBaja() As Boolean
		Get
			Return Me._IsBaja
		End Get
		Set(ByVal value As Boolean)
			Me.OnIsBajaChanging(value)
			Me.ReportPropertyChanging("IsBaja")
			Me._IsBaja = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("IsBaja")
			Me.OnIsBajaChanged()
		End Set
	End Property
	Partial Private Sub OnIsBajaChanging(ByVal value As Boolean)
	End Sub
	Partial Private Sub OnIsBajaChanged()
	End Sub

End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vProyectosAll"), _
 Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class vProyectosAll
	Inherits EntityObject

	Public Shared Function CreatevProyectosAll(ByVal cliente As Global.System.String, ByVal proyecto As Global.System.String, ByVal estado As Global.System.String, ByVal fechaInicio As Global.System.DateTime, ByVal fechaFin As Global.System.DateTime, ByVal clienteID As Global.System.Decimal, ByVal proyectoID As Global.System.Decimal, ByVal estadoID As Global.System.Decimal, ByVal isBaja As Global.System.Boolean) As vProyectosAll
		Dim vProyectosAll As New vProyectosAll()
		vProyectosAll.Cliente = cliente
		vProyectosAll.Proyecto = proyecto
		vProyectosAll.Estado = estado
		vProyectosAll.FechaInicio = fechaInicio
		vProyectosAll.FechaFin = fechaFin
		vProyectosAll.ClienteID = clienteID
		vProyectosAll.ProyectoID = proyectoID
		vProyectosAll.EstadoID = estadoID
		vProyectosAll.IsBaja = isBaja
		Return vProyectosAll
	End Function

	Private _Cliente As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Cliente() As String
		Get
			Return Me._Cliente
		End Get
		Set(ByVal value As String)
			Me.OnClienteChanging(value)
			Me.ReportPropertyChanging("Cliente")
			Me._Cliente = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Cliente")
			Me.OnClienteChanged()
		End Set
	End Property
	Partial Private Sub OnClienteChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnClienteChanged()
	End Sub

	Private _Proyecto As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Proyecto() As String
		Get
			Return Me._Proyecto
		End Get
		Set(ByVal value As String)
			Me.OnProyectoChanging(value)
			Me.ReportPropertyChanging("Proyecto")
			Me._Proyecto = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Proyecto")
			Me.OnProyectoChanged()
		End Set
	End Property
	Partial Private Sub OnProyectoChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnProyectoChanged()
	End Sub

	Private _Estado As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Estado() As String
		Get
			Return Me._Estado
		End Get
		Set(ByVal value As String)
			Me.OnEstadoChanging(value)
			Me.ReportPropertyChanging("Estado")
			Me._Estado = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Estado")
			Me.OnEstadoChanged()
		End Set
	End Property
	Partial Private Sub OnEstadoChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnEstadoChanged()
	End Sub

	Private _FechaInicio As Date
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property FechaInicio() As Date
		Get
			Return Me._FechaInicio
		End Get
		Set(ByVal value As Date)
			Me.OnFechaInicioChanging(value)
			Me.ReportPropertyChanging("FechaInicio")
			Me._FechaInicio = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("FechaInicio")
			Me.OnFechaInicioChanged()
		End Set
	End Property
	Partial Private Sub OnFechaInicioChanging(ByVal value As Date)
	End Sub
	Partial Private Sub OnFechaInicioChanged()
	End Sub

	Private _FechaFin As Date
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property FechaFin() As Date
		Get
			Return Me._FechaFin
		End Get
		Set(ByVal value As Date)
			Me.OnFechaFinChanging(value)
			Me.ReportPropertyChanging("FechaFin")
			Me._FechaFin = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("FechaFin")
			Me.OnFechaFinChanged()
		End Set
	End Property
	Partial Private Sub OnFechaFinChanging(ByVal value As Date)
	End Sub
	Partial Private Sub OnFechaFinChanged()
	End Sub

	Private _ClienteID As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property ClienteID() As Decimal
		Get
			Return Me._ClienteID
		End Get
		Set(ByVal value As Decimal)
			Me.OnClienteIDChanging(value)
			Me.ReportPropertyChanging("ClienteID")
			Me._ClienteID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("ClienteID")
			Me.OnClienteIDChanged()
		End Set
	End Property
	Partial Private Sub OnClienteIDChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnClienteIDChanged()
	End Sub

	Private _ProyectoID As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property ProyectoID() As Decimal
		Get
			Return Me._ProyectoID
		End Get
		Set(ByVal value As Decimal)
			If (Me._ProyectoID <> value) Then
				Me.OnProyectoIDChanging(value)
				Me.ReportPropertyChanging("ProyectoID")
				Me._ProyectoID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("ProyectoID")
				Me.OnProyectoIDChanged()
			End If
		End Set
	End Property
	Partial Private Sub OnProyectoIDChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnProyectoIDChanged()
	End Sub

	Private _EstadoID As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property EstadoID() As Decimal
		Get
			Return Me._EstadoID
		End Get
		Set(ByVal value As Decimal)
			Me.OnEstadoIDChanging(value)
			Me.ReportPropertyChanging("EstadoID")
			Me._EstadoID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("EstadoID")
			Me.OnEstadoIDChanged()
		End Set
	End Property
	Partial Private Sub OnEstadoIDChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnEstadoIDChanged()
	End Sub

	Private _IsBaja As Boolean
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property IsBaja() As Boolean
		Get
			Return Me._IsBaja
		End Get
		Set(ByVal value As Boolean)
			Me.OnIsBajaChanging(value)
			Me.ReportPropertyChanging("IsBaja")
			Me._IsBaja = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("IsBaja")
			Me.OnIsBajaChanged()
		End Set
	End Property
	Partial Private Sub OnIsBajaChanging(ByVal value As Boolean)
	End Sub
	Partial Private Sub OnIsBajaChanged()
	End Sub

End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vProyectosTareas"), _
 Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class vProyectosTareas
	Inherits EntityObject

	Public Shared Function CreatevProyectosTareas(ByVal proyectoID As Global.System.Decimal, ByVal nombre As Global.System.String, ByVal recursoID As Global.System.Guid, ByVal clienteID As Global.System.Decimal) As vProyectosTareas
		Dim vProyectosTareas As New vProyectosTareas()
		vProyectosTareas.ProyectoID = proyectoID
		vProyectosTareas.Nombre = nombre
		vProyectosTareas.RecursoID = recursoID
		vProyectosTareas.ClienteID = clienteID
		Return vProyectosTareas
	End Function

	Private _ProyectoID As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property ProyectoID() As Decimal
		Get
			Return Me._ProyectoID
		End Get
		Set(ByVal value As Decimal)
			If (Me._ProyectoID <> value) Then
				Me.OnProyectoIDChanging(value)
				Me.ReportPropertyChanging("ProyectoID")
				Me._ProyectoID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("ProyectoID")
				Me.OnProyectoIDChanged()
			End If
		End Set
	End Property
	Partial Private Sub OnProyectoIDChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnProyectoIDChanged()
	End Sub

	Private _Nombre As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property Nombre() As String
		Get
			Return Me._Nombre
		End Get
		Set(ByVal value As String)
			Me.OnNombreChanging(value)
			Me.ReportPropertyChanging("Nombre")
			Me._Nombre = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("Nombre")
			Me.OnNombreChanged()
		End Set
	End Property
	Partial Private Sub OnNombreChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnNombreChanged()
	End Sub

	Private _RecursoID As Guid
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property RecursoID() As Guid
		Get
			Return Me._RecursoID
		End Get
		Set(ByVal value As Guid)
			If (Me._RecursoID <> value) Then
				Me.OnRecursoIDChanging(value)
				Me.ReportPropertyChanging("RecursoID")
				Me._RecursoID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("RecursoID")
				Me.OnRecursoIDChanged()
			End If
		End Set
	End Property
	Partial Private Sub OnRecursoIDChanging(ByVal value As Guid)
	End Sub
	Partial Private Sub OnRecursoIDChanged()
	End Sub

	Private _ClienteID As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property ClienteID() As Decimal
		Get
			Return Me._ClienteID
		End Get
		Set(ByVal value As Decimal)
			If (Me._ClienteID <> value) Then
				Me.OnClienteIDChanging(value)
				Me.ReportPropertyChanging("ClienteID")
				Me._ClienteID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("ClienteID")
				Me.OnClienteIDChanged()
			End If
		End Set
	End Property
	Partial Private Sub OnClienteIDChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnClienteIDChanged()
	End Sub

End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vRecursosTareas"), _
 Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class vRecursosTareas
	Inherits EntityObject

	Public Shared Function CreatevRecursosTareas(ByVal proyectoID As Global.System.Decimal, ByVal recursoID As Global.System.Guid) As vRecursosTareas
		Dim vRecursosTareas As New vRecursosTareas()
		vRecursosTareas.ProyectoID = proyectoID
		vRecursosTareas.RecursoID = recursoID
		Return vRecursosTareas
	End Function

	Private _ProyectoID As Decimal
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property ProyectoID() As Decimal
		Get
			Return Me._ProyectoID
		End Get
		Set(ByVal value As Decimal)
			If (Me._ProyectoID <> value) Then
				Me.OnProyectoIDChanging(value)
				Me.ReportPropertyChanging("ProyectoID")
				Me._ProyectoID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("ProyectoID")
				Me.OnProyectoIDChanged()
			End If
		End Set
	End Property
	Partial Private Sub OnProyectoIDChanging(ByVal value As Decimal)
	End Sub
	Partial Private Sub OnProyectoIDChanged()
	End Sub

	Private _RecursoID As Guid
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
	 DataMemberAttribute()> _
	Public Property RecursoID() As Guid
		Get
			Return Me._RecursoID
		End Get
		Set(ByVal value As Guid)
			If (Me._RecursoID <> value) Then
				Me.OnRecursoIDChanging(value)
				Me.ReportPropertyChanging("RecursoID")
				Me._RecursoID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("RecursoID")
				Me.OnRecursoIDChanged()
			End If
		End Set
	End Property
	Partial Private Sub OnRecursoIDChanging(ByVal value As Guid)
	End Sub
	Partial Private Sub OnRecursoIDChanged()
	End Sub

	Private _Nombre As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
	 DataMemberAttribute()> _
	Public Property Nombre() As String
		Get
			Return Me._Nombre
		End Get
		Set(ByVal value As String)
			Me.OnNombreChanging(value)
			Me.ReportPropertyChanging("Nombre")
			Me._Nombre = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("Nombre")
			Me.OnNombreChanged()
		End Set
	End Property
	Partial Private Sub OnNombreChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnNombreChanged()
	End Sub

End Class
