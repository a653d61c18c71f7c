Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblGasto"),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class tblGasto
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new tblGasto object.
    '''</summary>
    '''<param name="gastoID">Initial value of the GastoID property.</param>
    '''<param name="proyectoID">Initial value of the ProyectoID property.</param>
    '''<param name="nombre">Initial value of the Nombre property.</param>
    '''<param name="ordenPresentacion">Initial value of the OrdenPresentacion property.</param>
    Public Shared Function CreatetblGasto(ByVal gastoID As Decimal, ByVal proyectoID As Decimal, ByVal nombre As String, ByVal ordenPresentacion As Decimal) As tblGasto
        Dim tblGasto As tblGasto = New tblGasto()
        tblGasto.GastoID = gastoID
        tblGasto.ProyectoID = proyectoID
        tblGasto.Nombre = nombre
        tblGasto.OrdenPresentacion = ordenPresentacion
        Return tblGasto
    End Function
    #End Region
    
    #Region "Primitive Properties"
    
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property OrdenPresentacion() As Decimal
        Get
            Return Me._OrdenPresentacion
        End Get
        Set
            Me.ReportPropertyChanging("OrdenPresentacion")
            Me._OrdenPresentacion = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("OrdenPresentacion")
        End Set
    End Property
    Private _OrdenPresentacion As Decimal
    
    #End Region
    
    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblGasto_tblProyecto", "tblProyecto")>  _
    Public Property tblProyecto() As tblProyecto
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblGasto_tblProyecto", "tblProyecto").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblGasto_tblProyecto", "tblProyecto").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property tblProyectoReference() As EntityReference(Of tblProyecto)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblGasto_tblProyecto", "tblProyecto")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblProyecto)("TeldeTo.FK_tblGasto_tblProyecto", "tblProyecto", value)
            End If
        End Set
    End Property
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblGastoRecurso_tblGasto", "tblGastoRecurso")>  _
    Public Property tblGastoRecurso() As EntityCollection(Of tblGastoRecurso)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblGastoRecurso)("TeldeTo.FK_tblGastoRecurso_tblGasto", "tblGastoRecurso")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblGastoRecurso)("TeldeTo.FK_tblGastoRecurso_tblGasto", "tblGastoRecurso", value)
            End If
        End Set
    End Property
    
    #End Region
    
End Class

<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblGastoRecurso"),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class tblGastoRecurso
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new tblGastoRecurso object.
    '''</summary>
    '''<param name="gastoID">Initial value of the GastoID property.</param>
    '''<param name="recursoID">Initial value of the RecursoID property.</param>
    '''<param name="fecha">Initial value of the Fecha property.</param>
    '''<param name="importe">Initial value of the Importe property.</param>
    '''<param name="isPersonal">Initial value of the IsPersonal property.</param>
    Public Shared Function CreatetblGastoRecurso(ByVal gastoID As Decimal, ByVal recursoID As Global.System.Guid, ByVal fecha As Date, ByVal importe As Decimal, ByVal isPersonal As Boolean) As tblGastoRecurso
        Dim tblGastoRecurso As tblGastoRecurso = New tblGastoRecurso()
        tblGastoRecurso.GastoID = gastoID
        tblGastoRecurso.RecursoID = recursoID
        tblGastoRecurso.Fecha = fecha
        tblGastoRecurso.Importe = importe
        tblGastoRecurso.IsPersonal = isPersonal
        Return tblGastoRecurso
    End Function
    #End Region
    
    #Region "Primitive Properties"
    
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
    Public Property RecursoID() As Global.System.Guid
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
    Private _RecursoID As Global.System.Guid
    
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
    Public Property IsPersonal() As Boolean
        Get
            Return Me._IsPersonal
        End Get
        Set
            Me.ReportPropertyChanging("IsPersonal")
            Me._IsPersonal = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsPersonal")
        End Set
    End Property
    Private _IsPersonal As Boolean
    
    #End Region
    
    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblGastoRecurso_tblGasto", "tblGasto")>  _
    Public Property tblGasto() As tblGasto
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblGasto)("TeldeTo.FK_tblGastoRecurso_tblGasto", "tblGasto").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblGasto)("TeldeTo.FK_tblGastoRecurso_tblGasto", "tblGasto").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property tblGastoReference() As EntityReference(Of tblGasto)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblGasto)("TeldeTo.FK_tblGastoRecurso_tblGasto", "tblGasto")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblGasto)("TeldeTo.FK_tblGastoRecurso_tblGasto", "tblGasto", value)
            End If
        End Set
    End Property
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblGastoRecurso_tblRecurso", "tblRecurso")>  _
    Public Property tblRecurso() As tblRecurso
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblGastoRecurso_tblRecurso", "tblRecurso").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblGastoRecurso_tblRecurso", "tblRecurso").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property tblRecursoReference() As EntityReference(Of tblRecurso)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblGastoRecurso_tblRecurso", "tblRecurso")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblRecurso)("TeldeTo.FK_tblGastoRecurso_tblRecurso", "tblRecurso", value)
            End If
        End Set
    End Property
    
    #End Region
    
End Class

<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblHora"),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class tblHora
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new tblHora object.
    '''</summary>
    '''<param name="horaID">Initial value of the HoraID property.</param>
    '''<param name="fecha">Initial value of the Fecha property.</param>
    '''<param name="tareaID">Initial value of the TareaID property.</param>
    '''<param name="recursoID">Initial value of the RecursoID property.</param>
    '''<param name="horas">Initial value of the Horas property.</param>
    Public Shared Function CreatetblHora(ByVal horaID As Decimal, ByVal fecha As Date, ByVal tareaID As Decimal, ByVal recursoID As Global.System.Guid, ByVal horas As Decimal) As tblHora
        Dim tblHora As tblHora = New tblHora()
        tblHora.HoraID = horaID
        tblHora.Fecha = fecha
        tblHora.TareaID = tareaID
        tblHora.RecursoID = recursoID
        tblHora.Horas = horas
        Return tblHora
    End Function
    #End Region
    
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property HoraID() As Decimal
        Get
            Return Me._HoraID
        End Get
        Set
            If (Me._HoraID <> value) Then
                Me.ReportPropertyChanging("HoraID")
                Me._HoraID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("HoraID")
            End If
        End Set
    End Property
    Private _HoraID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Fecha() As Date
        Get
            Return Me._Fecha
        End Get
        Set
            Me.ReportPropertyChanging("Fecha")
            Me._Fecha = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Fecha")
        End Set
    End Property
    Private _Fecha As Date
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property TareaID() As Decimal
        Get
            Return Me._TareaID
        End Get
        Set
            Me.ReportPropertyChanging("TareaID")
            Me._TareaID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("TareaID")
        End Set
    End Property
    Private _TareaID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property RecursoID() As Global.System.Guid
        Get
            Return Me._RecursoID
        End Get
        Set
            Me.ReportPropertyChanging("RecursoID")
            Me._RecursoID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RecursoID")
        End Set
    End Property
    Private _RecursoID As Global.System.Guid
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Horas() As Decimal
        Get
            Return Me._Horas
        End Get
        Set
            Me.ReportPropertyChanging("Horas")
            Me._Horas = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Horas")
        End Set
    End Property
    Private _Horas As Decimal
    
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
    
    #End Region
    
    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblHora_tblRecurso", "tblRecurso")>  _
    Public Property tblRecurso() As tblRecurso
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblHora_tblRecurso", "tblRecurso").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblHora_tblRecurso", "tblRecurso").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property tblRecursoReference() As EntityReference(Of tblRecurso)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblHora_tblRecurso", "tblRecurso")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblRecurso)("TeldeTo.FK_tblHora_tblRecurso", "tblRecurso", value)
            End If
        End Set
    End Property
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblHora_tblTarea", "tblTarea")>  _
    Public Property tblTarea() As tblTarea
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblTarea)("TeldeTo.FK_tblHora_tblTarea", "tblTarea").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblTarea)("TeldeTo.FK_tblHora_tblTarea", "tblTarea").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property tblTareaReference() As EntityReference(Of tblTarea)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblTarea)("TeldeTo.FK_tblHora_tblTarea", "tblTarea")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblTarea)("TeldeTo.FK_tblHora_tblTarea", "tblTarea", value)
            End If
        End Set
    End Property
    
    #End Region
    
End Class

<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblPrioridad"),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class tblPrioridad
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new tblPrioridad object.
    '''</summary>
    '''<param name="prioridadID">Initial value of the PrioridadID property.</param>
    '''<param name="nombre">Initial value of the Nombre property.</param>
    '''<param name="diasPrevision">Initial value of the DiasPrevision property.</param>
    Public Shared Function CreatetblPrioridad(ByVal prioridadID As Decimal, ByVal nombre As String, ByVal diasPrevision As Decimal) As tblPrioridad
        Dim tblPrioridad As tblPrioridad = New tblPrioridad()
        tblPrioridad.PrioridadID = prioridadID
        tblPrioridad.Nombre = nombre
        tblPrioridad.DiasPrevision = diasPrevision
        Return tblPrioridad
    End Function
    #End Region
    
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property PrioridadID() As Decimal
        Get
            Return Me._PrioridadID
        End Get
        Set
            If (Me._PrioridadID <> value) Then
                Me.ReportPropertyChanging("PrioridadID")
                Me._PrioridadID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("PrioridadID")
            End If
        End Set
    End Property
    Private _PrioridadID As Decimal
    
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property DiasPrevision() As Decimal
        Get
            Return Me._DiasPrevision
        End Get
        Set
            Me.ReportPropertyChanging("DiasPrevision")
            Me._DiasPrevision = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("DiasPrevision")
        End Set
    End Property
    Private _DiasPrevision As Decimal
    
    #End Region
    
    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblTarea_tblPrioridad", "tblTarea")>  _
    Public Property tblTarea() As EntityCollection(Of tblTarea)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblPrioridad", "tblTarea")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblPrioridad", "tblTarea", value)
            End If
        End Set
    End Property
    
    #End Region
    
End Class
