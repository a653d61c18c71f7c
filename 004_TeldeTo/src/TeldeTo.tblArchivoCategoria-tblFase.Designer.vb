Imports System
Imports System.ComponentModel
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblArchivoCategoria"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class tblArchivoCategoria
    Inherits EntityObject
    
    '''<summary>
    '''Create a new tblArchivoCategoria object.
    '''</summary>
    '''<param name="nombre">Initial value of the Nombre property.</param>
    Public Shared Function CreatetblArchivoCategoria(ByVal categoriaID As Decimal, ByVal nombre As String, ByVal ordenPresentacion As Decimal) As tblArchivoCategoria
        Dim tblArchivoCategoria As New tblArchivoCategoria
        tblArchivoCategoria.CategoriaID = categoriaID
        tblArchivoCategoria.Nombre = nombre
        tblArchivoCategoria.OrdenPresentacion = ordenPresentacion
        Return tblArchivoCategoria
    End Function
    
    ''''<summary>
    ''''There are no comments for CategoriaID in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CategoriaID() As Decimal
        Get
            Return Me._CategoriaID
        End Get
        Set
            If (Me._CategoriaID <> value) Then
                Me.ReportPropertyChanging("CategoriaID")
                Me._CategoriaID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("CategoriaID")
            End If
        End Set
    End Property
    Private _CategoriaID As Decimal
    
    ''''<summary>
    ''''There are no comments for Nombre in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for Icono in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Icono() As String
        Get
            Return Me._Icono
        End Get
        Set
            Me.ReportPropertyChanging("Icono")
            Me._Icono = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Icono")
        End Set
    End Property
    Private _Icono As String
    
    ''''<summary>
    ''''There are no comments for OrdenPresentacion in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for tblArchivoSubCategoria in the schema.
    ''''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoSubCategoria")>  _
    Public Property tblArchivoSubCategoria() As EntityCollection(Of tblArchivoSubCategoria)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblArchivoSubCategoria)("TeldeTo.FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoSubCategoria")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblArchivoSubCategoria)("TeldeTo.FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoSubCategoria", value)
            End If
        End Set
    End Property
End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblArchivoSubCategoria"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class tblArchivoSubCategoria
    Inherits EntityObject
    
    '''<summary>
    '''Create a new tblArchivoSubCategoria object.
    '''</summary>
    '''<param name="nombre">Initial value of the Nombre property.</param>
    Public Shared Function CreatetblArchivoSubCategoria(ByVal subCategoriaID As Decimal, ByVal categoriaID As Decimal, ByVal nombre As String, ByVal ordenPresentacion As Decimal) As tblArchivoSubCategoria
        Dim tblArchivoSubCategoria As New tblArchivoSubCategoria
        tblArchivoSubCategoria.SubCategoriaID = subCategoriaID
        tblArchivoSubCategoria.CategoriaID = categoriaID
        tblArchivoSubCategoria.Nombre = nombre
        tblArchivoSubCategoria.OrdenPresentacion = ordenPresentacion
        Return tblArchivoSubCategoria
    End Function
    
    ''''<summary>
    ''''There are no comments for SubCategoriaID in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property SubCategoriaID() As Decimal
        Get
            Return Me._SubCategoriaID
        End Get
        Set
            If (Me._SubCategoriaID <> value) Then
                Me.ReportPropertyChanging("SubCategoriaID")
                Me._SubCategoriaID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("SubCategoriaID")
            End If
        End Set
    End Property
    Private _SubCategoriaID As Decimal
    
    ''''<summary>
    ''''There are no comments for CategoriaID in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CategoriaID() As Decimal
        Get
            Return Me._CategoriaID
        End Get
        Set
            Me.ReportPropertyChanging("CategoriaID")
            Me._CategoriaID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CategoriaID")
        End Set
    End Property
    Private _CategoriaID As Decimal
    
    ''''<summary>
    ''''There are no comments for Nombre in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for Icono in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Icono() As String
        Get
            Return Me._Icono
        End Get
        Set
            Me.ReportPropertyChanging("Icono")
            Me._Icono = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Icono")
        End Set
    End Property
    Private _Icono As String
    
    ''''<summary>
    ''''There are no comments for OrdenPresentacion in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for tblArchivo in the schema.
    ''''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblArchivo_tblArchivoSubCategoria", "tblArchivo")>  _
    Public Property tblArchivo() As EntityCollection(Of tblArchivo)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblArchivo)("TeldeTo.FK_tblArchivo_tblArchivoSubCategoria", "tblArchivo")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblArchivo)("TeldeTo.FK_tblArchivo_tblArchivoSubCategoria", "tblArchivo", value)
            End If
        End Set
    End Property
    
    ''''<summary>
    ''''There are no comments for tblArchivoCategoria in the schema.
    ''''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoCategoria")>  _
    Public Property tblArchivoCategoria() As tblArchivoCategoria
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblArchivoCategoria)("TeldeTo.FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoCategoria").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblArchivoCategoria)("TeldeTo.FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoCategoria").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property tblArchivoCategoriaReference() As EntityReference(Of tblArchivoCategoria)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblArchivoCategoria)("TeldeTo.FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoCategoria")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblArchivoCategoria)("TeldeTo.FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoCategoria", value)
            End If
        End Set
    End Property
End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblCliente"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class tblCliente
    Inherits EntityObject
    
    '''<summary>
    '''Create a new tblCliente object.
    '''</summary>
    '''<param name="cIF">Initial value of the CIF property.</param>
    '''<param name="nombre">Initial value of the Nombre property.</param>
    '''<param name="isBaja">Initial value of the IsBaja property.</param>
    Public Shared Function CreatetblCliente(ByVal clienteID As Decimal, ByVal cIF As String, ByVal nombre As String, ByVal isBaja As Boolean) As tblCliente
        Dim tblCliente As New tblCliente
        tblCliente.ClienteID = clienteID
        tblCliente.CIF = cIF
        tblCliente.Nombre = nombre
        tblCliente.IsBaja = isBaja
        Return tblCliente
    End Function
    
    ''''<summary>
    ''''There are no comments for ClienteID in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for CIF in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CIF() As String
        Get
            Return Me._CIF
        End Get
        Set
            Me.ReportPropertyChanging("CIF")
            Me._CIF = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CIF")
        End Set
    End Property
    Private _CIF As String
    
    ''''<summary>
    ''''There are no comments for Nombre in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for Direccion in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Direccion() As String
        Get
            Return Me._Direccion
        End Get
        Set
            Me.ReportPropertyChanging("Direccion")
            Me._Direccion = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Direccion")
        End Set
    End Property
    Private _Direccion As String
    
    ''''<summary>
    ''''There are no comments for Poblacion in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Poblacion() As String
        Get
            Return Me._Poblacion
        End Get
        Set
            Me.ReportPropertyChanging("Poblacion")
            Me._Poblacion = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Poblacion")
        End Set
    End Property
    Private _Poblacion As String
    
    ''''<summary>
    ''''There are no comments for CodigoPostal in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CodigoPostal() As String
        Get
            Return Me._CodigoPostal
        End Get
        Set
            Me.ReportPropertyChanging("CodigoPostal")
            Me._CodigoPostal = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("CodigoPostal")
        End Set
    End Property
    Private _CodigoPostal As String
    
    ''''<summary>
    ''''There are no comments for PersonaContacto in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PersonaContacto() As String
        Get
            Return Me._PersonaContacto
        End Get
        Set
            Me.ReportPropertyChanging("PersonaContacto")
            Me._PersonaContacto = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("PersonaContacto")
        End Set
    End Property
    Private _PersonaContacto As String
    
    ''''<summary>
    ''''There are no comments for Telefono in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Telefono() As String
        Get
            Return Me._Telefono
        End Get
        Set
            Me.ReportPropertyChanging("Telefono")
            Me._Telefono = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Telefono")
        End Set
    End Property
    Private _Telefono As String
    
    ''''<summary>
    ''''There are no comments for Fax in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set
            Me.ReportPropertyChanging("Fax")
            Me._Fax = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Fax")
        End Set
    End Property
    Private _Fax As String
    
    ''''<summary>
    ''''There are no comments for Email in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set
            Me.ReportPropertyChanging("Email")
            Me._Email = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Email")
        End Set
    End Property
    Private _Email As String
    
    ''''<summary>
    ''''There are no comments for IsBaja in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for tblProyecto in the schema.
    ''''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblProyecto_tblCliente", "tblProyecto")>  _
    Public Property tblProyecto() As EntityCollection(Of tblProyecto)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblProyecto)("TeldeTo.FK_tblProyecto_tblCliente", "tblProyecto")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblProyecto)("TeldeTo.FK_tblProyecto_tblCliente", "tblProyecto", value)
            End If
        End Set
    End Property
End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblEstado"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class tblEstado
    Inherits EntityObject
    
    '''<summary>
    '''Create a new tblEstado object.
    '''</summary>
    '''<param name="nombre">Initial value of the Nombre property.</param>
    '''<param name="tipo">Initial value of the Tipo property.</param>
    Public Shared Function CreatetblEstado(ByVal estadoID As Decimal, ByVal nombre As String, ByVal tipo As String) As tblEstado
        Dim tblEstado As New tblEstado
        tblEstado.EstadoID = estadoID
        tblEstado.Nombre = nombre
        tblEstado.Tipo = tipo
        Return tblEstado
    End Function
    
    ''''<summary>
    ''''There are no comments for EstadoID in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for Nombre in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for Tipo in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Tipo() As String
        Get
            Return Me._Tipo
        End Get
        Set
            Me.ReportPropertyChanging("Tipo")
            Me._Tipo = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Tipo")
        End Set
    End Property
    Private _Tipo As String
    
    ''''<summary>
    ''''There are no comments for tblProyecto in the schema.
    ''''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblProyecto_tblEstado", "tblProyecto")>  _
    Public Property tblProyecto() As EntityCollection(Of tblProyecto)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblProyecto)("TeldeTo.FK_tblProyecto_tblEstado", "tblProyecto")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblProyecto)("TeldeTo.FK_tblProyecto_tblEstado", "tblProyecto", value)
            End If
        End Set
    End Property
    
    ''''<summary>
    ''''There are no comments for tblTarea in the schema.
    ''''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblTarea_tblEstado", "tblTarea")>  _
    Public Property tblTarea() As EntityCollection(Of tblTarea)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblEstado", "tblTarea")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblEstado", "tblTarea", value)
            End If
        End Set
    End Property
End Class

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblFase"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class tblFase
    Inherits EntityObject
    
    '''<summary>
    '''Create a new tblFase object.
    '''</summary>
    '''<param name="nombre">Initial value of the Nombre property.</param>
    Public Shared Function CreatetblFase(ByVal faseID As Decimal, ByVal proyectoID As Decimal, ByVal nombre As String, ByVal horas As Decimal, ByVal ordenPresentacion As Decimal) As tblFase
        Dim tblFase As New tblFase
        tblFase.FaseID = faseID
        tblFase.ProyectoID = proyectoID
        tblFase.Nombre = nombre
        tblFase.Horas = horas
        tblFase.OrdenPresentacion = ordenPresentacion
        Return tblFase
    End Function
    
    ''''<summary>
    ''''There are no comments for FaseID in the schema.
    ''''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property FaseID() As Decimal
        Get
            Return Me._FaseID
        End Get
        Set
            If (Me._FaseID <> value) Then
                Me.ReportPropertyChanging("FaseID")
                Me._FaseID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("FaseID")
            End If
        End Set
    End Property
    Private _FaseID As Decimal
    
    ''''<summary>
    ''''There are no comments for ProyectoID in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for Nombre in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for Horas in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for OrdenPresentacion in the schema.
    ''''</summary>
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
    
    ''''<summary>
    ''''There are no comments for tblProyecto in the schema.
    ''''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblFase_tblProyecto", "tblProyecto")>  _
    Public Property tblProyecto() As tblProyecto
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblFase_tblProyecto", "tblProyecto").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblFase_tblProyecto", "tblProyecto").Value = value
        End Set
    End Property
    
    <DataMemberAttribute(),  _
     BrowsableAttribute(false)>  _
    Public Property tblProyectoReference() As EntityReference(Of tblProyecto)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblFase_tblProyecto", "tblProyecto")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblProyecto)("TeldeTo.FK_tblFase_tblProyecto", "tblProyecto", value)
            End If
        End Set
    End Property
    
    ''''<summary>
    ''''There are no comments for tblTarea in the schema.
    ''''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblTarea_tblFase", "tblTarea")>  _
    Public Property tblTarea() As EntityCollection(Of tblTarea)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblFase", "tblTarea")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of tblTarea)("TeldeTo.FK_tblTarea_tblFase", "tblTarea", value)
            End If
        End Set
    End Property
End Class
