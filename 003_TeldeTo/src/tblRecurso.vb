''' <summary>
''' Maps the TeldeTo.tblRecurso entity type, with a Guid key, several required and optional contact
''' strings, an hourly cost, a color string, a baja flag and four related collections.
''' CreatetblRecurso fills the required values through the same setters used for later edits, so
''' each value passes SetValidValue and is reported to the change tracker. Every setter wraps its
''' field write in ReportPropertyChanging and ReportPropertyChanged, and only the key setter skips
''' both when the value is unchanged. The tblProyecto collection shares the tblProyectoRecurso
''' association with tblProyecto.tblRecurso, so a link made from either side shows on both.
''' </summary>
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblRecurso")>  _
<Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
<Global.System.Serializable()>  _
Public Class tblRecurso
    Inherits Global.System.Data.Objects.DataClasses.EntityObject
#Region "Factory Method"
    
    '''<summary>
    ''' Crear un nuevo objeto tblRecurso.
    '''</summary>
    '''<param name="recursoID">Valor inicial de la propiedad RecursoID.</param>
    '''<param name="dNI">Valor inicial de la propiedad DNI.</param>
    '''<param name="nombre">Valor inicial de la propiedad Nombre.</param>
    '''<param name="primerApellido">Valor inicial de la propiedad PrimerApellido.</param>
    '''<param name="email">Valor inicial de la propiedad Email.</param>
    '''<param name="costeHora">Valor inicial de la propiedad CosteHora.</param>
    '''<param name="colorID">Valor inicial de la propiedad ColorID.</param>
    '''<param name="isBaja">Valor inicial de la propiedad IsBaja.</param>
    Public Shared Function CreatetblRecurso(ByVal recursoID As Global.System.Guid, ByVal dNI As Global.System.String, ByVal nombre As Global.System.String, ByVal primerApellido As Global.System.String, ByVal email As Global.System.String, ByVal costeHora As Global.System.Decimal, ByVal colorID As Global.System.String, ByVal isBaja As Global.System.Boolean) As tblRecurso
        ' SegundoApellido, Direccion, Poblacion, CodigoPostal and Telefono are not parameters, so
        ' they stay Nothing. If dNI, nombre, primerApellido, email or colorID is Nothing, the
        ' setter throws a ConstraintException before the entity is returned.
        Dim tblRecurso As New tblRecurso()
        ' This class does not generate the key. A resource created with the same recursoID as
        ' another carries the same key, and passing Guid.Empty matches the field's default, so no
        ' notification is raised.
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
#Region "Propiedades primitivas"
    
    ''' <summary>
    ''' EntityKeyProperty:=true makes RecursoID the identity of this entity in the context. Its type
    ''' is Guid, whereas tblProyecto uses a Decimal key.
    ''' </summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property RecursoID() As Global.System.Guid
        Get
            Return Me._RecursoID
        End Get
        Set
            ' Guid compares by value, so assigning an equal Guid from a different variable does
            ' nothing. A real change to the key of a tracked, unchanged or modified resource is
            ' refused when ReportPropertyChanging runs.
            If (Me._RecursoID <> value) Then
                Me.ReportPropertyChanging("RecursoID")
                Me._RecursoID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("RecursoID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The field defaults to Guid.Empty until a key is assigned.
    ''' </summary>
    Private _RecursoID As Global.System.Guid
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DNI() As Global.System.String
        Get
            Return Me._DNI
        End Get
        Set
            Me.ReportPropertyChanging("DNI")
            ' The false argument rejects Nothing with a ConstraintException, as IsNullable:=false
            ' requires. Nombre, PrimerApellido, Email and ColorID below use the same check.
            Me._DNI = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("DNI")
        End Set
    End Property
    Private _DNI As Global.System.String
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Nombre() As Global.System.String
        Get
            Return Me._Nombre
        End Get
        Set
            Me.ReportPropertyChanging("Nombre")
            ' Each assignment reports both notifications, even when the name is unchanged.
            Me._Nombre = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Nombre")
        End Set
    End Property
    Private _Nombre As Global.System.String
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PrimerApellido() As Global.System.String
        Get
            Return Me._PrimerApellido
        End Get
        Set
            Me.ReportPropertyChanging("PrimerApellido")
            Me._PrimerApellido = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("PrimerApellido")
        End Set
    End Property
    Private _PrimerApellido As Global.System.String
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SegundoApellido() As Global.System.String
        Get
            Return Me._SegundoApellido
        End Get
        Set
            Me.ReportPropertyChanging("SegundoApellido")
            ' Passing true accepts Nothing. Direccion, Poblacion, CodigoPostal and Telefono are
            ' nullable in the same way.
            Me._SegundoApellido = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("SegundoApellido")
        End Set
    End Property
    Private _SegundoApellido As Global.System.String
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Direccion() As Global.System.String
        Get
            Return Me._Direccion
        End Get
        Set
            Me.ReportPropertyChanging("Direccion")
            Me._Direccion = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Direccion")
        End Set
    End Property
    Private _Direccion As Global.System.String
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Poblacion() As Global.System.String
        Get
            Return Me._Poblacion
        End Get
        Set
            Me.ReportPropertyChanging("Poblacion")
            Me._Poblacion = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Poblacion")
        End Set
    End Property
    Private _Poblacion As Global.System.String
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CodigoPostal() As Global.System.String
        Get
            Return Me._CodigoPostal
        End Get
        Set
            Me.ReportPropertyChanging("CodigoPostal")
            ' The value is kept as a String, so a code such as "01001" keeps its leading zero.
            Me._CodigoPostal = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("CodigoPostal")
        End Set
    End Property
    Private _CodigoPostal As Global.System.String
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Telefono() As Global.System.String
        Get
            Return Me._Telefono
        End Get
        Set
            Me.ReportPropertyChanging("Telefono")
            Me._Telefono = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Telefono")
        End Set
    End Property
    Private _Telefono As Global.System.String
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Email() As Global.System.String
        Get
            Return Me._Email
        End Get
        Set
            Me.ReportPropertyChanging("Email")
            ' Email is required and is not checked for format here. Only Nothing is rejected.
            Me._Email = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Email")
        End Set
    End Property
    Private _Email As Global.System.String
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CosteHora() As Global.System.Decimal
        Get
            Return Me._CosteHora
        End Get
        Set
            Me.ReportPropertyChanging("CosteHora")
            ' SetValidValue passes the Decimal through unchanged. Without the factory, CosteHora
            ' stays 0.
            Me._CosteHora = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CosteHora")
        End Set
    End Property
    Private _CosteHora As Global.System.Decimal
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ColorID() As Global.System.String
        Get
            Return Me._ColorID
        End Get
        Set
            Me.ReportPropertyChanging("ColorID")
            ' Despite the ID suffix, ColorID is a required String and not a number. Nothing is
            ' rejected here with a ConstraintException.
            Me._ColorID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("ColorID")
        End Set
    End Property
    Private _ColorID As Global.System.String
    
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property IsBaja() As Global.System.Boolean
        Get
            Return Me._IsBaja
        End Get
        Set
            Me.ReportPropertyChanging("IsBaja")
            ' This setter reports a change even when the same Boolean is assigned again.
            Me._IsBaja = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsBaja")
        End Set
    End Property
    Private _IsBaja As Global.System.Boolean
#End Region
#Region "Propiedades de navegación"
    
    ''' <summary>
    ''' DataMember serializes this collection in DataContract graphs, while XmlIgnore and SoapIgnore
    ''' leave it out of XML and SOAP output. IsReference:=true on the class keeps cycles back to
    ''' this resource from repeating.
    ''' </summary>
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblGastoRecurso_tblRecurso", "tblGastoRecurso")>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
     Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property tblGastoRecurso() As Global.System.Data.Objects.DataClasses.EntityCollection(Of tblGastoRecurso)
        Get
            ' This returns the collection held by the relationship manager for the
            ' FK_tblGastoRecurso_tblRecurso association, so changes to it change the relationship.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblGastoRecurso)("TeldeTo.FK_tblGastoRecurso_tblRecurso", "tblGastoRecurso")
        End Get
        Set
            ' The setter is for deserialization. A Nothing value is ignored and leaves the
            ' existing collection in place.
            If (Not value Is Nothing) Then
                CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblGastoRecurso)("TeldeTo.FK_tblGastoRecurso_tblRecurso", "tblGastoRecurso", value)
            End If
        End Set
    End Property
    
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblHora_tblRecurso", "tblHora")>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
     Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property tblHora() As Global.System.Data.Objects.DataClasses.EntityCollection(Of tblHora)
        Get
            ' This is backed by FK_tblHora_tblRecurso, in the same pattern as tblGastoRecurso.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblHora)("TeldeTo.FK_tblHora_tblRecurso", "tblHora")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblHora)("TeldeTo.FK_tblHora_tblRecurso", "tblHora", value)
            End If
        End Set
    End Property
    
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblTarea_tblRecurso", "tblTarea")>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
     Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property tblTarea() As Global.System.Data.Objects.DataClasses.EntityCollection(Of tblTarea)
        Get
            ' Tasks related through FK_tblTarea_tblRecurso are read and changed through this
            ' collection.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblRecurso", "tblTarea")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblRecurso", "tblTarea", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This is the other end of the tblProyectoRecurso association that tblProyecto.tblRecurso
    ''' uses. The role named here is tblProyecto, whereas that side names tblRecurso.
    ''' </summary>
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("TeldeTo", "tblProyectoRecurso", "tblProyecto")>  _
    <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
     Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property tblProyecto() As Global.System.Data.Objects.DataClasses.EntityCollection(Of tblProyecto)
        Get
            ' Adding a project here also makes this resource appear in that project's tblRecurso
            ' collection, because both collections read the same relationship.
            Return CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblProyecto)("TeldeTo.tblProyectoRecurso", "tblProyecto")
        End Get
        Set
            ' Assigning Nothing is ignored, as in every collection setter of this class.
            If (Not value Is Nothing) Then
                CType(Me,Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblProyecto)("TeldeTo.tblProyectoRecurso", "tblProyecto", value)
            End If
        End Set
    End Property
#End Region
End Class
