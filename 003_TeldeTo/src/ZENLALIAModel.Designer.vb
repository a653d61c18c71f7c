Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<Serializable(), _
    System.Runtime.Serialization.DataContract(IsReference:=True), _
    EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblFase")> _
Public Class tblFase
    Inherits EntityObject

    Public Shared Function CreatetblFase(ByVal faseID As Decimal, ByVal proyectoID As Decimal, ByVal nombre As String, ByVal horas As Decimal, ByVal ordenPresentacion As Decimal) As tblFase
        Dim tblFase As New tblFase
        tblFase.FaseID = faseID
        tblFase.ProyectoID = proyectoID
        tblFase.Nombre = nombre
        tblFase.Horas = horas
        tblFase.OrdenPresentacion = ordenPresentacion
        Return tblFase
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property FaseID() As Decimal
        Get
            Return Me._FaseID
        End Get
        Set(ByVal value As Decimal)
            If Me._FaseID <> value Then
                Me.ReportPropertyChanging("FaseID")
                Me._FaseID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("FaseID")
            End If
        End Set
    End Property
    Private _FaseID As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property ProyectoID() As Decimal
        Get
            Return Me._ProyectoID
        End Get
        Set(ByVal value As Decimal)
            Me.ReportPropertyChanging("ProyectoID")
            Me._ProyectoID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ProyectoID")
        End Set
    End Property
    Private _ProyectoID As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property Nombre() As String
        Get
            Return Me._Nombre
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Nombre")
            Me._Nombre = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("Nombre")
        End Set
    End Property
    Private _Nombre As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property Horas() As Decimal
        Get
            Return Me._Horas
        End Get
        Set(ByVal value As Decimal)
            Me.ReportPropertyChanging("Horas")
            Me._Horas = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Horas")
        End Set
    End Property
    Private _Horas As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property OrdenPresentacion() As Decimal
        Get
            Return Me._OrdenPresentacion
        End Get
        Set(ByVal value As Decimal)
            Me.ReportPropertyChanging("OrdenPresentacion")
            Me._OrdenPresentacion = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("OrdenPresentacion")
        End Set
    End Property
    Private _OrdenPresentacion As Decimal

    <XmlIgnoreAttribute(), _
        SoapIgnoreAttribute(), _
        DataMemberAttribute(), _
        EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblFase_tblProyecto", "tblProyecto")> _
    Public Property tblProyecto() As tblProyecto
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblFase_tblProyecto", "tblProyecto").Value
        End Get
        Set(ByVal value As tblProyecto)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblFase_tblProyecto", "tblProyecto").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), _
        DataMemberAttribute()> _
    Public Property tblProyectoReference() As EntityReference(Of tblProyecto)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblFase_tblProyecto", "tblProyecto")
        End Get
        Set(ByVal value As EntityReference(Of tblProyecto))
            If Not (value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblProyecto)("TeldeTo.FK_tblFase_tblProyecto", "tblProyecto", value)
            End If
        End Set
    End Property

    <XmlIgnoreAttribute(), _
        SoapIgnoreAttribute(), _
        DataMemberAttribute(), _
        EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblTarea_tblFase", "tblTarea")> _
    Public Property tblTarea() As EntityCollection(Of tblTarea)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblFase", "tblTarea")
        End Get
        Set(ByVal value As EntityCollection(Of tblTarea))
            If Not (value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblFase", "tblTarea", value)
            End If
        End Set
    End Property

End Class

<Serializable(), _
    System.Runtime.Serialization.DataContract(IsReference:=True), _
    EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblGasto")> _
Public Class tblGasto
    Inherits EntityObject

    Public Shared Function CreatetblGasto(ByVal gastoID As Decimal, ByVal proyectoID As Decimal, ByVal nombre As String, ByVal ordenPresentacion As Decimal) As tblGasto
        Dim tblGasto As New tblGasto
        tblGasto.GastoID = gastoID
        tblGasto.ProyectoID = proyectoID
        tblGasto.Nombre = nombre
        tblGasto.OrdenPresentacion = ordenPresentacion
        Return tblGasto
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property GastoID() As Decimal
        Get
            Return Me._GastoID
        End Get
        Set(ByVal value As Decimal)
            If Me._GastoID <> value Then
                Me.ReportPropertyChanging("GastoID")
                Me._GastoID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("GastoID")
            End If
        End Set
    End Property
    Private _GastoID As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property ProyectoID() As Decimal
        Get
            Return Me._ProyectoID
        End Get
        Set(ByVal value As Decimal)
            Me.ReportPropertyChanging("ProyectoID")
            Me._ProyectoID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ProyectoID")
        End Set
    End Property
    Private _ProyectoID As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property Nombre() As String
        Get
            Return Me._Nombre
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Nombre")
            Me._Nombre = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("Nombre")
        End Set
    End Property
    Private _Nombre As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property OrdenPresentacion() As Decimal
        Get
            Return Me._OrdenPresentacion
        End Get
        Set(ByVal value As Decimal)
            Me.ReportPropertyChanging("OrdenPresentacion")
            Me._OrdenPresentacion = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("OrdenPresentacion")
        End Set
    End Property
    Private _OrdenPresentacion As Decimal

    <XmlIgnoreAttribute(), _
        SoapIgnoreAttribute(), _
        DataMemberAttribute(), _
        EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblGasto_tblProyecto", "tblProyecto")> _
    Public Property tblProyecto() As tblProyecto
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblGasto_tblProyecto", "tblProyecto").Value
        End Get
        Set(ByVal value As tblProyecto)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblGasto_tblProyecto", "tblProyecto").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), _
        DataMemberAttribute()> _
    Public Property tblProyectoReference() As EntityReference(Of tblProyecto)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblGasto_tblProyecto", "tblProyecto")
        End Get
        Set(ByVal value As EntityReference(Of tblProyecto))
            If Not (value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblProyecto)("TeldeTo.FK_tblGasto_tblProyecto", "tblProyecto", value)
            End If
        End Set
    End Property

    <XmlIgnoreAttribute(), _
        SoapIgnoreAttribute(), _
        DataMemberAttribute(), _
        EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblGastoRecurso_tblGasto", "tblGastoRecurso")> _
    Public Property tblGastoRecurso() As EntityCollection(Of tblGastoRecurso)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblGastoRecurso)("TeldeTo.FK_tblGastoRecurso_tblGasto", "tblGastoRecurso")
        End Get
        Set(ByVal value As EntityCollection(Of tblGastoRecurso))
            If Not (value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblGastoRecurso)("TeldeTo.FK_tblGastoRecurso_tblGasto", "tblGastoRecurso", value)
            End If
        End Set
    End Property

End Class

<Serializable(), _
    System.Runtime.Serialization.DataContract(IsReference:=True), _
    EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblGastoRecurso")> _
Public Class tblGastoRecurso
    Inherits EntityObject

    Public Shared Function CreatetblGastoRecurso(ByVal gastoID As Decimal, ByVal recursoID As Global.System.Guid, ByVal fecha As Date, ByVal importe As Decimal, ByVal isPersonal As Boolean) As tblGastoRecurso
        Dim tblGastoRecurso As New tblGastoRecurso
        tblGastoRecurso.GastoID = gastoID
        tblGastoRecurso.RecursoID = recursoID
        tblGastoRecurso.Fecha = fecha
        tblGastoRecurso.Importe = importe
        tblGastoRecurso.IsPersonal = isPersonal
        Return tblGastoRecurso
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property GastoID() As Decimal
        Get
            Return Me._GastoID
        End Get
        Set(ByVal value As Decimal)
            If Me._GastoID <> value Then
                Me.ReportPropertyChanging("GastoID")
                Me._GastoID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("GastoID")
            End If
        End Set
    End Property
    Private _GastoID As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property RecursoID() As Global.System.Guid
        Get
            Return Me._RecursoID
        End Get
        Set(ByVal value As Global.System.Guid)
            If Not Me._RecursoID = value Then
                Me.ReportPropertyChanging("RecursoID")
                Me._RecursoID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("RecursoID")
            End If
        End Set
    End Property
    Private _RecursoID As Global.System.Guid

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property Fecha() As Date
        Get
            Return Me._Fecha
        End Get
        Set(ByVal value As Date)
            If Me._Fecha <> value Then
                Me.ReportPropertyChanging("Fecha")
                Me._Fecha = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Fecha")
            End If
        End Set
    End Property
    Private _Fecha As Date

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property Importe() As Decimal
        Get
            Return Me._Importe
        End Get
        Set(ByVal value As Decimal)
            Me.ReportPropertyChanging("Importe")
            Me._Importe = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Importe")
        End Set
    End Property
    Private _Importe As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
        DataMemberAttribute()> _
    Public Property Observaciones() As String
        Get
            Return Me._Observaciones
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Observaciones")
            Me._Observaciones = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Observaciones")
        End Set
    End Property
    Private _Observaciones As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property IsPersonal() As Boolean
        Get
            Return Me._IsPersonal
        End Get
        Set(ByVal value As Boolean)
            Me.ReportPropertyChanging("IsPersonal")
            Me._IsPersonal = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsPersonal")
        End Set
    End Property
    Private _IsPersonal As Boolean

    <XmlIgnoreAttribute(), _
        SoapIgnoreAttribute(), _
        DataMemberAttribute(), _
        EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblGastoRecurso_tblGasto", "tblGasto")> _
    Public Property tblGasto() As tblGasto
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblGasto)("TeldeTo.FK_tblGastoRecurso_tblGasto", "tblGasto").Value
        End Get
        Set(ByVal value As tblGasto)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblGasto)("TeldeTo.FK_tblGastoRecurso_tblGasto", "tblGasto").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), _
        DataMemberAttribute()> _
    Public Property tblGastoReference() As EntityReference(Of tblGasto)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblGasto)("TeldeTo.FK_tblGastoRecurso_tblGasto", "tblGasto")
        End Get
        Set(ByVal value As EntityReference(Of tblGasto))
            If Not (value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblGasto)("TeldeTo.FK_tblGastoRecurso_tblGasto", "tblGasto", value)
            End If
        End Set
    End Property

    <XmlIgnoreAttribute(), _
        SoapIgnoreAttribute(), _
        DataMemberAttribute(), _
        EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblGastoRecurso_tblRecurso", "tblRecurso")> _
    Public Property tblRecurso() As tblRecurso
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblGastoRecurso_tblRecurso", "tblRecurso").Value
        End Get
        Set(ByVal value As tblRecurso)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblGastoRecurso_tblRecurso", "tblRecurso").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), _
        DataMemberAttribute()> _
    Public Property tblRecursoReference() As EntityReference(Of tblRecurso)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblGastoRecurso_tblRecurso", "tblRecurso")
        End Get
        Set(ByVal value As EntityReference(Of tblRecurso))
            If Not (value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblRecurso)("TeldeTo.FK_tblGastoRecurso_tblRecurso", "tblRecurso", value)
            End If
        End Set
    End Property

End Class

<Serializable(), _
    System.Runtime.Serialization.DataContract(IsReference:=True), _
    EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblHora")> _
Public Class tblHora
    Inherits EntityObject

    Public Shared Function CreatetblHora(ByVal horaID As Decimal, ByVal fecha As Date, ByVal tareaID As Decimal, ByVal recursoID As Global.System.Guid, ByVal horas As Decimal) As tblHora
        Dim tblHora As New tblHora
        tblHora.HoraID = horaID
        tblHora.Fecha = fecha
        tblHora.TareaID = tareaID
        tblHora.RecursoID = recursoID
        tblHora.Horas = horas
        Return tblHora
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property HoraID() As Decimal
        Get
            Return Me._HoraID
        End Get
        Set(ByVal value As Decimal)
            If Me._HoraID <> value Then
                Me.ReportPropertyChanging("HoraID")
                Me._HoraID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("HoraID")
            End If
        End Set
    End Property
    Private _HoraID As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property Fecha() As Date
        Get
            Return Me._Fecha
        End Get
        Set(ByVal value As Date)
            Me.ReportPropertyChanging("Fecha")
            Me._Fecha = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Fecha")
        End Set
    End Property
    Private _Fecha As Date

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property TareaID() As Decimal
        Get
            Return Me._TareaID
        End Get
        Set(ByVal value As Decimal)
            Me.ReportPropertyChanging("TareaID")
            Me._TareaID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("TareaID")
        End Set
    End Property
    Private _TareaID As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property RecursoID() As Global.System.Guid
        Get
            Return Me._RecursoID
        End Get
        Set(ByVal value As Global.System.Guid)
            Me.ReportPropertyChanging("RecursoID")
            Me._RecursoID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RecursoID")
        End Set
    End Property
    Private _RecursoID As Global.System.Guid

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property Horas() As Decimal
        Get
            Return Me._Horas
        End Get
        Set(ByVal value As Decimal)
            Me.ReportPropertyChanging("Horas")
            Me._Horas = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Horas")
        End Set
    End Property
    Private _Horas As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
        DataMemberAttribute()> _
    Public Property Observaciones() As String
        Get
            Return Me._Observaciones
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Observaciones")
            Me._Observaciones = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Observaciones")
        End Set
    End Property
    Private _Observaciones As String

    <XmlIgnoreAttribute(), _
        SoapIgnoreAttribute(), _
        DataMemberAttribute(), _
        EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblHora_tblRecurso", "tblRecurso")> _
    Public Property tblRecurso() As tblRecurso
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblHora_tblRecurso", "tblRecurso").Value
        End Get
        Set(ByVal value As tblRecurso)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblHora_tblRecurso", "tblRecurso").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), _
        DataMemberAttribute()> _
    Public Property tblRecursoReference() As EntityReference(Of tblRecurso)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblRecurso)("TeldeTo.FK_tblHora_tblRecurso", "tblRecurso")
        End Get
        Set(ByVal value As EntityReference(Of tblRecurso))
            If Not (value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblRecurso)("TeldeTo.FK_tblHora_tblRecurso", "tblRecurso", value)
            End If
        End Set
    End Property

    <XmlIgnoreAttribute(), _
        SoapIgnoreAttribute(), _
        DataMemberAttribute(), _
        EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblHora_tblTarea", "tblTarea")> _
    Public Property tblTarea() As tblTarea
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblTarea)("TeldeTo.FK_tblHora_tblTarea", "tblTarea").Value
        End Get
        Set(ByVal value As tblTarea)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblTarea)("TeldeTo.FK_tblHora_tblTarea", "tblTarea").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), _
        DataMemberAttribute()> _
    Public Property tblTareaReference() As EntityReference(Of tblTarea)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblTarea)("TeldeTo.FK_tblHora_tblTarea", "tblTarea")
        End Get
        Set(ByVal value As EntityReference(Of tblTarea))
            If Not (value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblTarea)("TeldeTo.FK_tblHora_tblTarea", "tblTarea", value)
            End If
        End Set
    End Property

End Class

<Serializable(), _
    System.Runtime.Serialization.DataContract(IsReference:=True), _
    EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblPrioridad")> _
Public Class tblPrioridad
    Inherits EntityObject

    Public Shared Function CreatetblPrioridad(ByVal prioridadID As Decimal, ByVal nombre As String, ByVal diasPrevision As Decimal) As tblPrioridad
        Dim tblPrioridad As New tblPrioridad
        tblPrioridad.PrioridadID = prioridadID
        tblPrioridad.Nombre = nombre
        tblPrioridad.DiasPrevision = diasPrevision
        Return tblPrioridad
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property PrioridadID() As Decimal
        Get
            Return Me._PrioridadID
        End Get
        Set(ByVal value As Decimal)
            If Me._PrioridadID <> value Then
                Me.ReportPropertyChanging("PrioridadID")
                Me._PrioridadID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("PrioridadID")
            End If
        End Set
    End Property
    Private _PrioridadID As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property Nombre() As String
        Get
            Return Me._Nombre
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Nombre")
            Me._Nombre = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("Nombre")
        End Set
    End Property
    Private _Nombre As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
        DataMemberAttribute()> _
    Public Property DiasPrevision() As Decimal
        Get
            Return Me._DiasPrevision
        End Get
        Set(ByVal value As Decimal)
            Me.ReportPropertyChanging("DiasPrevision")
            Me._DiasPrevision = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("DiasPrevision")
        End Set
    End Property
    Private _DiasPrevision As Decimal

    <XmlIgnoreAttribute(), _
        SoapIgnoreAttribute(), _
        DataMemberAttribute(), _
        EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblTarea_tblPrioridad", "tblTarea")> _
    Public Property tblTarea() As EntityCollection(Of tblTarea)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblPrioridad", "tblTarea")
        End Get
        Set(ByVal value As EntityCollection(Of tblTarea))
            If Not (value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblPrioridad", "tblTarea", value)
            End If
        End Set
    End Property

End Class
