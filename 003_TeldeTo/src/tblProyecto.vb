''' <summary>
''' The namespace and name in this attribute must match the TeldeTo conceptual model, because the
''' context maps this class to the model type by them.
''' </summary>
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblProyecto")>  _
<Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
<Global.System.Serializable()>  _
Public Class tblProyecto
    Inherits Global.System.Data.Objects.DataClasses.EntityObject
#Region "Factory Method"
    
    '''<summary>
    ''' Crear un nuevo objeto tblProyecto.
    '''</summary>
    '''<param name="proyectoID">Valor inicial de la propiedad ProyectoID.</param>
    '''<param name="nombre">Valor inicial de la propiedad Nombre.</param>
    '''<param name="estadoID">Valor inicial de la propiedad EstadoID.</param>
    '''<param name="clienteID">Valor inicial de la propiedad ClienteID.</param>
    '''<param name="fechaInicio">Valor inicial de la propiedad FechaInicio.</param>
    '''<param name="fechaFin">Valor inicial de la propiedad FechaFin.</param>
    '''<param name="importeTotal">Valor inicial de la propiedad ImporteTotal.</param>
    '''<param name="fechaAlta">Valor inicial de la propiedad FechaAlta.</param>
    '''<param name="isBaja">Valor inicial de la propiedad IsBaja.</param>
    Public Shared Function CreatetblProyecto(ByVal proyectoID As Global.System.Decimal, ByVal nombre As Global.System.String, ByVal estadoID As Global.System.Decimal, ByVal clienteID As Global.System.Decimal, ByVal fechaInicio As Global.System.DateTime, ByVal fechaFin As Global.System.DateTime, ByVal importeTotal As Global.System.Decimal, ByVal fechaAlta As Global.System.DateTime, ByVal isBaja As Global.System.Boolean) As tblProyecto
        ' Builds the entity through its public setters rather than its fields, so each value
        ' passes the same SetValidValue checks as later edits. A Nothing nombre therefore fails
        ' here with a ConstraintException instead of producing an entity without its required
        ' name. Descripcion and FechaCerrado are not parameters, so they stay Nothing until set.
        Dim tblProyecto As New tblProyecto()
        ' The key setter reports only when the value differs, and a new instance starts at 0. So
        ' CreatetblProyecto(0, ...) leaves ProyectoID at 0 without raising either notification,
        ' while a value such as 5 passes the comparison and is reported.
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
#Region "Propiedades primitivas"
    
    ''' <summary>
    ''' EntityKeyProperty:=true makes ProyectoID the identity the object context uses for this
    ''' entity, and DataMember includes it, like every primitive property below, in DataContract
    ''' serialization.
    ''' </summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ProyectoID() As Global.System.Decimal
        Get
            Return Me._ProyectoID
        End Get
        Set
            ' Only the key setter compares before reporting, so assigning the current key does
            ' nothing. Entity Framework refuses a real change to the key of an entity the context
            ' already tracks as unchanged or modified, and it does so when ReportPropertyChanging
            ' runs.
            If (Me._ProyectoID <> value) Then
                ' The Changing call comes before the field write and the Changed call after it, so
                ' the change tracker and any property-change listeners see the value on both sides
                ' of the assignment.
                Me.ReportPropertyChanging("ProyectoID")
                ' For a non-nullable Decimal, SetValidValue hands back the value it is given. It
                ' is called so that every property goes through the same path.
                Me._ProyectoID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ProyectoID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This is the backing field. Writing it directly skips both notifications, so the context
    ''' would not learn of the change.
    ''' </summary>
    Private _ProyectoID As Global.System.Decimal
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Nombre() As Global.System.String
        Get
            Return Me._Nombre
        End Get
        Set
            ' There is no equality check here, so assigning the same name again still raises both
            ' notifications.
            Me.ReportPropertyChanging("Nombre")
            ' The false argument makes SetValidValue throw a ConstraintException when value is
            ' Nothing, which matches IsNullable:=false in the attribute above.
            Me._Nombre = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Nombre")
        End Set
    End Property
    Private _Nombre As Global.System.String
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Descripcion() As Global.System.String
        Get
            Return Me._Descripcion
        End Get
        Set
            Me.ReportPropertyChanging("Descripcion")
            ' Passing true accepts Nothing, so a project may have no description. It is the only
            ' nullable string on this entity.
            Me._Descripcion = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Descripcion")
        End Set
    End Property
    Private _Descripcion As Global.System.String
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property EstadoID() As Global.System.Decimal
        Get
            Return Me._EstadoID
        End Get
        Set
            ' EstadoID is a plain scalar kept apart from the tblEstado navigation property. This
            ' setter changes only the number and does not itself call the relationship manager.
            Me.ReportPropertyChanging("EstadoID")
            Me._EstadoID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("EstadoID")
        End Set
    End Property
    Private _EstadoID As Global.System.Decimal
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ClienteID() As Global.System.Decimal
        Get
            Return Me._ClienteID
        End Get
        Set
            ' As with EstadoID, this setter only stores the number. Linking a client object goes
            ' through tblCliente or tblClienteReference below.
            Me.ReportPropertyChanging("ClienteID")
            Me._ClienteID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ClienteID")
        End Set
    End Property
    Private _ClienteID As Global.System.Decimal
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FechaInicio() As Global.System.DateTime
        Get
            Return Me._FechaInicio
        End Get
        Set
            Me.ReportPropertyChanging("FechaInicio")
            Me._FechaInicio = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FechaInicio")
        End Set
    End Property
    ''' <summary>
    ''' A non-nullable DateTime defaults to DateTime.MinValue when the entity is built with New
    ''' instead of through CreatetblProyecto.
    ''' </summary>
    Private _FechaInicio As Global.System.DateTime
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FechaFin() As Global.System.DateTime
        Get
            Return Me._FechaFin
        End Get
        Set
            Me.ReportPropertyChanging("FechaFin")
            Me._FechaFin = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FechaFin")
        End Set
    End Property
    Private _FechaFin As Global.System.DateTime
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ImporteTotal() As Global.System.Decimal
        Get
            Return Me._ImporteTotal
        End Get
        Set
            Me.ReportPropertyChanging("ImporteTotal")
            ' SetValidValue passes the Decimal through exactly as given, without rounding or range
            ' checks.
            Me._ImporteTotal = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ImporteTotal")
        End Set
    End Property
    Private _ImporteTotal As Global.System.Decimal
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FechaCerrado() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._FechaCerrado
        End Get
        Set
            Me.ReportPropertyChanging("FechaCerrado")
            ' Nothing is a valid value here, and it is the state the factory leaves this property
            ' in.
            Me._FechaCerrado = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FechaCerrado")
        End Set
    End Property
    Private _FechaCerrado As Global.System.Nullable(Of Global.System.DateTime)
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FechaAlta() As Global.System.DateTime
        Get
            Return Me._FechaAlta
        End Get
        Set
            Me.ReportPropertyChanging("FechaAlta")
            Me._FechaAlta = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FechaAlta")
        End Set
    End Property
    Private _FechaAlta As Global.System.DateTime
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property IsBaja() As Global.System.Boolean
        Get
            Return Me._IsBaja
        End Get
        Set
            Me.ReportPropertyChanging("IsBaja")
            ' Like the other non-key setters, this one reports even when IsBaja already holds the
            ' same Boolean.
            Me._IsBaja = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsBaja")
        End Set
    End Property
    Private _IsBaja As Global.System.Boolean
#End Region
#Region "Propiedades de navegación"
    
    ''' <summary>
    ''' The attribute names the association and the role at the far end. DataMember puts this
    ''' collection into DataContract graphs, while XmlIgnore and SoapIgnore keep it out of XML and
    ''' SOAP serialization. Because the class uses IsReference:=true, an object reached twice is
    ''' written once, so the tblProyecto to tblRecurso links in both directions do not loop.
    ''' </summary>
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblArchivo_tblProyecto", "tblArchivo")>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    <Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property tblArchivo() As Global.System.Data.Objects.DataClasses.EntityCollection(Of tblArchivo)
        Get
            ' Returns the collection held by the relationship manager, not a copy. The association
            ' and role names must match the model exactly, including the TeldeTo prefix.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblArchivo)("TeldeTo.FK_tblArchivo_tblProyecto", "tblArchivo")
        End Get
        Set
            ' The setter exists so DataContract deserialization can hand over a collection.
            ' Assigning Nothing is ignored and leaves the current collection in place.
            If (Not value Is Nothing) Then
                CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblArchivo)("TeldeTo.FK_tblArchivo_tblProyecto", "tblArchivo", value)
            End If
        End Set
    End Property
    
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblProyecto_tblCliente", "tblCliente")>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
     Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property tblCliente() As tblCliente
        Get
            ' Value is Nothing when the reference holds no related client. The association name
            ' must carry the TeldeTo prefix, as in the collection getters.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblCliente)("TeldeTo.FK_tblProyecto_tblCliente", "tblCliente").Value
        End Get
        Set
            ' Assigning Value replaces the related client in the relationship manager, and
            ' assigning Nothing removes the link. ClienteID is not set by this line.
            CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblCliente)("TeldeTo.FK_tblProyecto_tblCliente", "tblCliente").Value = value
        End Set
    End Property
    
    ''' <summary>
    ''' This property exposes the EntityReference object itself, as opposed to the related entity.
    ''' Browsable(false) hides it from property grids and designers, while DataMember still
    ''' serializes it.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public Property tblClienteReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of tblCliente)
        Get
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblCliente)("TeldeTo.FK_tblProyecto_tblCliente", "tblCliente")
        End Get
        Set
            ' This is the same Nothing guard as on the collections. A non-Nothing reference is
            ' attached under the FK_tblProyecto_tblCliente association.
            If (Not value Is Nothing) Then
                CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblCliente)("TeldeTo.FK_tblProyecto_tblCliente", "tblCliente", value)
            End If
        End Set
    End Property
    
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblProyecto_tblEstado", "tblEstado")>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
     Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property tblEstado() As tblEstado
        Get
            ' This follows the same reference pattern as tblCliente but through
            ' FK_tblProyecto_tblEstado. It yields Nothing when no state is related.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblEstado)("TeldeTo.FK_tblProyecto_tblEstado", "tblEstado").Value
        End Get
        Set
            CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblEstado)("TeldeTo.FK_tblProyecto_tblEstado", "tblEstado").Value = value
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public Property tblEstadoReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of tblEstado)
        Get
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblEstado)("TeldeTo.FK_tblProyecto_tblEstado", "tblEstado")
        End Get
        Set
            ' Assigning Nothing is ignored, so this setter cannot detach the state reference.
            If (Not value Is Nothing) Then
                CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblEstado)("TeldeTo.FK_tblProyecto_tblEstado", "tblEstado", value)
            End If
        End Set
    End Property
    
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblFase_tblProyecto", "tblFase")>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
     Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property tblFase() As Global.System.Data.Objects.DataClasses.EntityCollection(Of tblFase)
        Get
            ' This returns the relationship manager's collection for the phases of this project.
            ' Items added here are related through FK_tblFase_tblProyecto.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblFase)("TeldeTo.FK_tblFase_tblProyecto", "tblFase")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblFase)("TeldeTo.FK_tblFase_tblProyecto", "tblFase", value)
            End If
        End Set
    End Property
    
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblGasto_tblProyecto", "tblGasto")>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
     Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property tblGasto() As Global.System.Data.Objects.DataClasses.EntityCollection(Of tblGasto)
        Get
            ' This collection is backed by FK_tblGasto_tblProyecto in the same way as tblFase and
            ' tblArchivo.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblGasto)("TeldeTo.FK_tblGasto_tblProyecto", "tblGasto")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblGasto)("TeldeTo.FK_tblGasto_tblProyecto", "tblGasto", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' tblProyectoRecurso has no FK_ prefix, and tblRecurso.tblProyecto uses it with the opposite
    ''' role. A resource added here therefore appears in that resource's tblProyecto collection
    ''' through the shared relationship.
    ''' </summary>
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("TeldeTo", "tblProyectoRecurso", "tblRecurso")>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
     Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property tblRecurso() As Global.System.Data.Objects.DataClasses.EntityCollection(Of tblRecurso)
        Get
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblRecurso)("TeldeTo.tblProyectoRecurso", "tblRecurso")
        End Get
        Set
            ' Assigning Nothing is ignored, the same as for the other collection setters.
            If (Not value Is Nothing) Then
                CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblRecurso)("TeldeTo.tblProyectoRecurso", "tblRecurso", value)
            End If
        End Set
    End Property
#End Region
End Class
