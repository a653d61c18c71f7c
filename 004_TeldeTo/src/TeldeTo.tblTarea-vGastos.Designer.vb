Imports System
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblTarea"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class tblTarea
    Inherits EntityObject
    
    '''<summary>
    '''Create a new tblTarea object.
    '''</summary>
    '''<param name="tareaID">Initial value of the TareaID property.</param>
    '''<param name="faseID">Initial value of the FaseID property.</param>
    '''<param name="recursoID">Initial value of the RecursoID property.</param>
    '''<param name="asunto">Initial value of the Asunto property.</param>
    '''<param name="prioridadID">Initial value of the PrioridadID property.</param>
    '''<param name="estadoID">Initial value of the EstadoID property.</param>
    '''<param name="progreso">Initial value of the Progreso property.</param>
    '''<param name="fechaInicio">Initial value of the FechaInicio property.</param>
    '''<param name="fechaPrevisionFin">Initial value of the FechaPrevisionFin property.</param>
    '''<param name="isBaja">Initial value of the IsBaja property.</param>
    Public Shared Function CreatetblTarea(ByVal tareaID As Decimal, ByVal faseID As Decimal, ByVal recursoID As System.Guid, ByVal asunto As String, ByVal prioridadID As Decimal, ByVal estadoID As Decimal, ByVal progreso As Decimal, ByVal fechaInicio As Date, ByVal fechaPrevisionFin As Date, ByVal isBaja As Boolean) As tblTarea
        Dim tblTarea As tblTarea = New tblTarea()
        tblTarea.TareaID = tareaID
        tblTarea.FaseID = faseID
        tblTarea.RecursoID = recursoID
        tblTarea.Asunto = asunto
        tblTarea.PrioridadID = prioridadID
        tblTarea.EstadoID = estadoID
        tblTarea.Progreso = progreso
        tblTarea.FechaInicio = fechaInicio
        tblTarea.FechaPrevisionFin = fechaPrevisionFin
        tblTarea.IsBaja = isBaja
        Return tblTarea
    End Function
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property TareaID() As Decimal
        Get
            Return Me._TareaID
        End Get
        Set
            If (Me._TareaID <> value) Then
                Me.ReportPropertyChanging("TareaID")
                Me._TareaID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("TareaID")
            End If
        End Set
    End Property
    Private _TareaID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property FaseID() As Decimal
        Get
            Return Me._FaseID
        End Get
        Set
            Me.ReportPropertyChanging("FaseID")
            Me._FaseID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FaseID")
        End Set
    End Property
    Private _FaseID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property RecursoID() As System.Guid
        Get
            Return Me._RecursoID
        End Get
        Set
            Me.ReportPropertyChanging("RecursoID")
            Me._RecursoID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RecursoID")
        End Set
    End Property
    Private _RecursoID As System.Guid
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Asunto() As String
        Get
            Return Me._Asunto
        End Get
        Set
            Me.ReportPropertyChanging("Asunto")
            Me._Asunto = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Asunto")
        End Set
    End Property
    Private _Asunto As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Observaciones() As String
        Get
            Return Me._Observaciones
        End Get
        Set
            Me.ReportPropertyChanging("Observaciones")
            Me._Observaciones = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Observaciones")
        End Set
    End Property
    Private _Observaciones As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PrioridadID() As Decimal
        Get
            Return Me._PrioridadID
        End Get
        Set
            Me.ReportPropertyChanging("PrioridadID")
            Me._PrioridadID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("PrioridadID")
        End Set
    End Property
    Private _PrioridadID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property EstadoID() As Decimal
        Get
            Return Me._EstadoID
        End Get
        Set
            Me.ReportPropertyChanging("EstadoID")
            Me._EstadoID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("EstadoID")
        End Set
    End Property
    Private _EstadoID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Progreso() As Decimal
        Get
            Return Me._Progreso
        End Get
        Set
            Me.ReportPropertyChanging("Progreso")
            Me._Progreso = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Progreso")
        End Set
    End Property
    Private _Progreso As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property FechaInicio() As Date
        Get
            Return Me._FechaInicio
        End Get
        Set
            Me.ReportPropertyChanging("FechaInicio")
            Me._FechaInicio = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FechaInicio")
        End Set
    End Property
    Private _FechaInicio As Date
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property FechaPrevisionFin() As Date
        Get
            Return Me._FechaPrevisionFin
        End Get
        Set
            Me.ReportPropertyChanging("FechaPrevisionFin")
            Me._FechaPrevisionFin = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FechaPrevisionFin")
        End Set
    End Property
    Private _FechaPrevisionFin As Date
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property FechaFin() As Nullable(Of Date)
        Get
            Return Me._FechaFin
        End Get
        Set
            Me.ReportPropertyChanging("FechaFin")
            Me._FechaFin = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FechaFin")
        End Set
    End Property
    Private _FechaFin As Nullable(Of Date)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property IsBaja() As Boolean
        Get
            Return Me._IsBaja
        End Get
        Set
            Me.ReportPropertyChanging("IsBaja")
            Me._IsBaja = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsBaja")
        End Set
    End Property
    Private _IsBaja As Boolean
    
    <EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblTarea_tblEstado", "tblEstado"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property tblEstado() As tblEstado
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblEstado)("TeldeTo.FK_tblTarea_tblEstado", "tblEstado").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblEstado)("TeldeTo.FK_tblTarea_tblEstado", "tblEstado").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property tblEstadoReference() As EntityReference(Of tblEstado)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblEstado)("TeldeTo.FK_tblTarea_tblEstado", "tblEstado")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblEstado)("TeldeTo.FK_tblTarea_tblEstado", "tblEstado", value)
            End If
        End Set
    End Property
    
    <EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblTarea_tblFase", "tblFase"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property tblFase() As tblFase
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblFase)("TeldeTo.FK_tblTarea_tblFase", "tblFase").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblFase)("TeldeTo.FK_tblTarea_tblFase", "tblFase").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property tblFaseReference() As EntityReference(Of tblFase)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblFase)("TeldeTo.FK_tblTarea_tblFase", "tblFase")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblFase)("TeldeTo.FK_tblTarea_tblFase", "tblFase", value)
            End If
        End Set
    End Property
    
    <EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblHora_tblTarea", "tblHora"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property tblHora() As EntityCollection(Of tblHora)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblHora)("TeldeTo.FK_tblHora_tblTarea", "tblHora")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblHora)("TeldeTo.FK_tblHora_tblTarea", "tblHora", value)
            End If
        End Set
    End Property
    
    <EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblTarea_tblPrioridad", "tblPrioridad"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property tblPrioridad() As tblPrioridad
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblPrioridad)("TeldeTo.FK_tblTarea_tblPrioridad", "tblPrioridad").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblPrioridad)("TeldeTo.FK_tblTarea_tblPrioridad", "tblPrioridad").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property tblPrioridadReference() As EntityReference(Of tblPrioridad)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblPrioridad)("TeldeTo.FK_tblTarea_tblPrioridad", "tblPrioridad")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblPrioridad)("TeldeTo.FK_tblTarea_tblPrioridad", "tblPrioridad", value)
            End If
        End Set
    End Property
    
    <EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblTarea_tblRecurso", "tblRecurso"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property tblRecurso() As tblRecurso
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblTarea_tblRecurso", "tblRecurso").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblTarea_tblRecurso", "tblRecurso").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property tblRecursoReference() As EntityReference(Of tblRecurso)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblTarea_tblRecurso", "tblRecurso")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblRecurso)("TeldeTo.FK_tblTarea_tblRecurso", "tblRecurso", value)
            End If
        End Set
    End Property
End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vArchivos"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class vArchivos
    Inherits EntityObject
    
    '''<summary>
    '''Create a new vArchivos object.
    '''</summary>
    '''<param name="archivoID">Initial value of the ArchivoID property.</param>
    '''<param name="proyectoID">Initial value of the ProyectoID property.</param>
    '''<param name="cliente">Initial value of the Cliente property.</param>
    '''<param name="proyecto">Initial value of the Proyecto property.</param>
    '''<param name="categoria">Initial value of the Categoria property.</param>
    '''<param name="subCategoria">Initial value of the SubCategoria property.</param>
    '''<param name="archivo">Initial value of the Archivo property.</param>
    '''<param name="isBaja">Initial value of the IsBaja property.</param>
    Public Shared Function CreatevArchivos(ByVal archivoID As Decimal, ByVal proyectoID As Decimal, ByVal cliente As String, ByVal proyecto As String, ByVal categoria As String, ByVal subCategoria As String, ByVal archivo As String, ByVal isBaja As Boolean) As vArchivos
        Dim vArchivos As vArchivos = New vArchivos()
        vArchivos.ArchivoID = archivoID
        vArchivos.ProyectoID = proyectoID
        vArchivos.Cliente = cliente
        vArchivos.Proyecto = proyecto
        vArchivos.Categoria = categoria
        vArchivos.SubCategoria = subCategoria
        vArchivos.Archivo = archivo
        vArchivos.IsBaja = isBaja
        Return vArchivos
    End Function
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ArchivoID() As Decimal
        Get
            Return Me._ArchivoID
        End Get
        Set
            If (Me._ArchivoID <> value) Then
                Me.ReportPropertyChanging("ArchivoID")
                Me._ArchivoID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ArchivoID")
            End If
        End Set
    End Property
    Private _ArchivoID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ProyectoID() As Decimal
        Get
            Return Me._ProyectoID
        End Get
        Set
            Me.ReportPropertyChanging("ProyectoID")
            Me._ProyectoID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ProyectoID")
        End Set
    End Property
    Private _ProyectoID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Cliente() As String
        Get
            Return Me._Cliente
        End Get
        Set
            Me.ReportPropertyChanging("Cliente")
            Me._Cliente = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Cliente")
        End Set
    End Property
    Private _Cliente As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Proyecto() As String
        Get
            Return Me._Proyecto
        End Get
        Set
            Me.ReportPropertyChanging("Proyecto")
            Me._Proyecto = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Proyecto")
        End Set
    End Property
    Private _Proyecto As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Categoria() As String
        Get
            Return Me._Categoria
        End Get
        Set
            Me.ReportPropertyChanging("Categoria")
            Me._Categoria = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Categoria")
        End Set
    End Property
    Private _Categoria As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property SubCategoria() As String
        Get
            Return Me._SubCategoria
        End Get
        Set
            Me.ReportPropertyChanging("SubCategoria")
            Me._SubCategoria = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("SubCategoria")
        End Set
    End Property
    Private _SubCategoria As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Archivo() As String
        Get
            Return Me._Archivo
        End Get
        Set
            Me.ReportPropertyChanging("Archivo")
            Me._Archivo = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Archivo")
        End Set
    End Property
    Private _Archivo As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property IsBaja() As Boolean
        Get
            Return Me._IsBaja
        End Get
        Set
            Me.ReportPropertyChanging("IsBaja")
            Me._IsBaja = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsBaja")
        End Set
    End Property
    Private _IsBaja As Boolean
End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vClientesTareas"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class vClientesTareas
    Inherits EntityObject
    
    '''<summary>
    '''Create a new vClientesTareas object.
    '''</summary>
    '''<param name="clienteID">Initial value of the ClienteID property.</param>
    '''<param name="nombre">Initial value of the Nombre property.</param>
    '''<param name="recursoID">Initial value of the RecursoID property.</param>
    Public Shared Function CreatevClientesTareas(ByVal clienteID As Decimal, ByVal nombre As String, ByVal recursoID As System.Guid) As vClientesTareas
        Dim vClientesTareas As vClientesTareas = New vClientesTareas()
        vClientesTareas.ClienteID = clienteID
        vClientesTareas.Nombre = nombre
        vClientesTareas.RecursoID = recursoID
        Return vClientesTareas
    End Function
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ClienteID() As Decimal
        Get
            Return Me._ClienteID
        End Get
        Set
            If (Me._ClienteID <> value) Then
                Me.ReportPropertyChanging("ClienteID")
                Me._ClienteID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ClienteID")
            End If
        End Set
    End Property
    Private _ClienteID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Nombre() As String
        Get
            Return Me._Nombre
        End Get
        Set
            Me.ReportPropertyChanging("Nombre")
            Me._Nombre = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Nombre")
        End Set
    End Property
    Private _Nombre As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property RecursoID() As System.Guid
        Get
            Return Me._RecursoID
        End Get
        Set
            If (Me._RecursoID <> value) Then
                Me.ReportPropertyChanging("RecursoID")
                Me._RecursoID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("RecursoID")
            End If
        End Set
    End Property
    Private _RecursoID As System.Guid
End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vEstadosProyectos"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class vEstadosProyectos
    Inherits EntityObject
    
    '''<summary>
    '''Create a new vEstadosProyectos object.
    '''</summary>
    '''<param name="estadoID">Initial value of the EstadoID property.</param>
    '''<param name="nombre">Initial value of the Nombre property.</param>
    Public Shared Function CreatevEstadosProyectos(ByVal estadoID As Decimal, ByVal nombre As String) As vEstadosProyectos
        Dim vEstadosProyectos As vEstadosProyectos = New vEstadosProyectos()
        vEstadosProyectos.EstadoID = estadoID
        vEstadosProyectos.Nombre = nombre
        Return vEstadosProyectos
    End Function
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property EstadoID() As Decimal
        Get
            Return Me._EstadoID
        End Get
        Set
            If (Me._EstadoID <> value) Then
                Me.ReportPropertyChanging("EstadoID")
                Me._EstadoID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("EstadoID")
            End If
        End Set
    End Property
    Private _EstadoID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Nombre() As String
        Get
            Return Me._Nombre
        End Get
        Set
            Me.ReportPropertyChanging("Nombre")
            Me._Nombre = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Nombre")
        End Set
    End Property
    Private _Nombre As String
End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vEstadosTareas"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class vEstadosTareas
    Inherits EntityObject
    
    '''<summary>
    '''Create a new vEstadosTareas object.
    '''</summary>
    '''<param name="estadoID">Initial value of the EstadoID property.</param>
    '''<param name="nombre">Initial value of the Nombre property.</param>
    Public Shared Function CreatevEstadosTareas(ByVal estadoID As Decimal, ByVal nombre As String) As vEstadosTareas
        Dim vEstadosTareas As vEstadosTareas = New vEstadosTareas()
        vEstadosTareas.EstadoID = estadoID
        vEstadosTareas.Nombre = nombre
        Return vEstadosTareas
    End Function
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property EstadoID() As Decimal
        Get
            Return Me._EstadoID
        End Get
        Set
            If (Me._EstadoID <> value) Then
                Me.ReportPropertyChanging("EstadoID")
                Me._EstadoID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("EstadoID")
            End If
        End Set
    End Property
    Private _EstadoID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Nombre() As String
        Get
            Return Me._Nombre
        End Get
        Set
            Me.ReportPropertyChanging("Nombre")
            Me._Nombre = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Nombre")
        End Set
    End Property
    Private _Nombre As String
End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vGastos"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class vGastos
    Inherits EntityObject
    
    '''<summary>
    '''Create a new vGastos object.
    '''</summary>
    '''<param name="gastoID">Initial value of the GastoID property.</param>
    '''<param name="fecha">Initial value of the Fecha property.</param>
    '''<param name="recursoID">Initial value of the RecursoID property.</param>
    '''<param name="cliente">Initial value of the Cliente property.</param>
    '''<param name="proyecto">Initial value of the Proyecto property.</param>
    '''<param name="gasto">Initial value of the Gasto property.</param>
    '''<param name="importe">Initial value of the Importe property.</param>
    '''<param name="isBaja">Initial value of the IsBaja property.</param>
    Public Shared Function CreatevGastos(ByVal gastoID As Decimal, ByVal fecha As Date, ByVal recursoID As System.Guid, ByVal cliente As String, ByVal proyecto As String, ByVal gasto As String, ByVal importe As Decimal, ByVal isBaja As Boolean) As vGastos
        Dim vGastos As vGastos = New vGastos()
        vGastos.GastoID = gastoID
        vGastos.Fecha = fecha
        vGastos.RecursoID = recursoID
        vGastos.Cliente = cliente
        vGastos.Proyecto = proyecto
        vGastos.Gasto = gasto
        vGastos.Importe = importe
        vGastos.IsBaja = isBaja
        Return vGastos
    End Function
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property GastoID() As Decimal
        Get
            Return Me._GastoID
        End Get
        Set
            If (Me._GastoID <> value) Then
                Me.ReportPropertyChanging("GastoID")
                Me._GastoID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("GastoID")
            End If
        End Set
    End Property
    Private _GastoID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Fecha() As Date
        Get
            Return Me._Fecha
        End Get
        Set
            If (Me._Fecha <> value) Then
                Me.ReportPropertyChanging("Fecha")
                Me._Fecha = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Fecha")
            End If
        End Set
    End Property
    Private _Fecha As Date
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property RecursoID() As System.Guid
        Get
            Return Me._RecursoID
        End Get
        Set
            If (Me._RecursoID <> value) Then
                Me.ReportPropertyChanging("RecursoID")
                Me._RecursoID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("RecursoID")
            End If
        End Set
    End Property
    Private _RecursoID As System.Guid
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Cliente() As String
        Get
            Return Me._Cliente
        End Get
        Set
            Me.ReportPropertyChanging("Cliente")
            Me._Cliente = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Cliente")
        End Set
    End Property
    Private _Cliente As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Proyecto() As String
        Get
            Return Me._Proyecto
        End Get
        Set
            Me.ReportPropertyChanging("Proyecto")
            Me._Proyecto = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Proyecto")
        End Set
    End Property
    Private _Proyecto As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Gasto() As String
        Get
            Return Me._Gasto
        End Get
        Set
            Me.ReportPropertyChanging("Gasto")
            Me._Gasto = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Gasto")
        End Set
    End Property
    Private _Gasto As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Importe() As Decimal
        Get
            Return Me._Importe
        End Get
        Set
            Me.ReportPropertyChanging("Importe")
            Me._Importe = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Importe")
        End Set
    End Property
    Private _Importe As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property IsBaja() As Boolean
        Get
            Return Me._IsBaja
        End Get
        Set
            Me.ReportPropertyChanging("IsBaja")
            Me._IsBaja = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsBaja")
        End Set
    End Property
    Private _IsBaja As Boolean
End Class
