Option Strict On
Option Explicit On



<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Web.Application.StronglyTypedResourceProxyBuilder", "10.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
Friend Class Interfaz
    
    Private Shared resourceMan As Global.System.Resources.ResourceManager
    
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Sub New()
        MyBase.New
    End Sub
    
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources.Interfaz", Global.System.Reflection.Assembly.Load("App_GlobalResources"))
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    '<summary>
    ''  Anula la propiedad CurrentUICulture del subproceso actual para todas las
    ''  búsquedas de recursos mediante esta clase de recursos fuertemente tipados.
    '</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            resourceCulture = value
        End Set
    End Property
    
    Friend Shared ReadOnly Property AlternateTextActivarGrid() As String
        Get
            Return ResourceManager.GetString("AlternateTextActivarGrid", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property AlternateTextDeleteGrid() As String
        Get
            Return ResourceManager.GetString("AlternateTextDeleteGrid", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property AlternateTextDesactivarGrid() As String
        Get
            Return ResourceManager.GetString("AlternateTextDesactivarGrid", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property AlternateTextDownloadGrid() As String
        Get
            Return ResourceManager.GetString("AlternateTextDownloadGrid", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property AlternateTextUpdateGrid() As String
        Get
            Return ResourceManager.GetString("AlternateTextUpdateGrid", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Apellido1() As String
        Get
            Return ResourceManager.GetString("Apellido1", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Apellido1Required() As String
        Get
            Return ResourceManager.GetString("Apellido1Required", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Apellido2() As String
        Get
            Return ResourceManager.GetString("Apellido2", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Archivo() As String
        Get
            Return ResourceManager.GetString("Archivo", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ArchivoRequired() As String
        Get
            Return ResourceManager.GetString("ArchivoRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Asunto() As String
        Get
            Return ResourceManager.GetString("Asunto", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property AsuntoRequired() As String
        Get
            Return ResourceManager.GetString("AsuntoRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Añadir() As String
        Get
            Return ResourceManager.GetString("Añadir", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property AñadirArchivo() As String
        Get
            Return ResourceManager.GetString("AñadirArchivo", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property AñadirFases() As String
        Get
            Return ResourceManager.GetString("AñadirFases", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property AñadirGasto() As String
        Get
            Return ResourceManager.GetString("AñadirGasto", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property AñadirGastos() As String
        Get
            Return ResourceManager.GetString("AñadirGastos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property AñadirHora() As String
        Get
            Return ResourceManager.GetString("AñadirHora", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property AñadirRecursos() As String
        Get
            Return ResourceManager.GetString("AñadirRecursos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Baja() As String
        Get
            Return ResourceManager.GetString("Baja", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property BotonBuscar() As String
        Get
            Return ResourceManager.GetString("BotonBuscar", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property BotonCancelar() As String
        Get
            Return ResourceManager.GetString("BotonCancelar", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property BotonFiltrar() As String
        Get
            Return ResourceManager.GetString("BotonFiltrar", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property BotonGuardar() As String
        Get
            Return ResourceManager.GetString("BotonGuardar", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property BotonModificar() As String
        Get
            Return ResourceManager.GetString("BotonModificar", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property BotonResetear() As String
        Get
            Return ResourceManager.GetString("BotonResetear", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CabFiltros() As String
        Get
            Return ResourceManager.GetString("CabFiltros", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CambioPassword() As String
        Get
            Return ResourceManager.GetString("CambioPassword", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CambioUsuario() As String
        Get
            Return ResourceManager.GetString("CambioUsuario", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CamposFiltro() As String
        Get
            Return ResourceManager.GetString("CamposFiltro", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Categoria() As String
        Get
            Return ResourceManager.GetString("Categoria", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CategoriaRequired() As String
        Get
            Return ResourceManager.GetString("CategoriaRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CIF() As String
        Get
            Return ResourceManager.GetString("CIF", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CIFRequired() As String
        Get
            Return ResourceManager.GetString("CIFRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Cliente() As String
        Get
            Return ResourceManager.GetString("Cliente", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ClienteRequired() As String
        Get
            Return ResourceManager.GetString("ClienteRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Color() As String
        Get
            Return ResourceManager.GetString("Color", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ColorRequired() As String
        Get
            Return ResourceManager.GetString("ColorRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Concepto() As String
        Get
            Return ResourceManager.GetString("Concepto", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConceptoRequired() As String
        Get
            Return ResourceManager.GetString("ConceptoRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConfirmarPassword() As String
        Get
            Return ResourceManager.GetString("ConfirmarPassword", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConfirmarPasswordCompare() As String
        Get
            Return ResourceManager.GetString("ConfirmarPasswordCompare", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConfirmarPasswordRequired() As String
        Get
            Return ResourceManager.GetString("ConfirmarPasswordRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConfirmDeleteGrid() As String
        Get
            Return ResourceManager.GetString("ConfirmDeleteGrid", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConfirmUpdateArchivos() As String
        Get
            Return ResourceManager.GetString("ConfirmUpdateArchivos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConfirmUpdateClientes() As String
        Get
            Return ResourceManager.GetString("ConfirmUpdateClientes", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConfirmUpdateGastos() As String
        Get
            Return ResourceManager.GetString("ConfirmUpdateGastos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConfirmUpdateHoras() As String
        Get
            Return ResourceManager.GetString("ConfirmUpdateHoras", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConfirmUpdateProyectos() As String
        Get
            Return ResourceManager.GetString("ConfirmUpdateProyectos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConfirmUpdateRecurso() As String
        Get
            Return ResourceManager.GetString("ConfirmUpdateRecurso", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConfirmUpdateTareas() As String
        Get
            Return ResourceManager.GetString("ConfirmUpdateTareas", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CosteHora() As String
        Get
            Return ResourceManager.GetString("CosteHora", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CosteHoraRequired() As String
        Get
            Return ResourceManager.GetString("CosteHoraRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CP() As String
        Get
            Return ResourceManager.GetString("CP", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CuentaUsuario() As String
        Get
            Return ResourceManager.GetString("CuentaUsuario", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property DatosEmpresa() As String
        Get
            Return ResourceManager.GetString("DatosEmpresa", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property DatosPassword() As String
        Get
            Return ResourceManager.GetString("DatosPassword", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property DatosPersonales() As String
        Get
            Return ResourceManager.GetString("DatosPersonales", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property DatosPrincipales() As String
        Get
            Return ResourceManager.GetString("DatosPrincipales", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property DefaultTitulo() As String
        Get
            Return ResourceManager.GetString("DefaultTitulo", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Descripcion() As String
        Get
            Return ResourceManager.GetString("Descripcion", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Direccion() As String
        Get
            Return ResourceManager.GetString("Direccion", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property DNI() As String
        Get
            Return ResourceManager.GetString("DNI", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property DNIRequired() As String
        Get
            Return ResourceManager.GetString("DNIRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Email() As String
        Get
            Return ResourceManager.GetString("Email", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property EmailFormat() As String
        Get
            Return ResourceManager.GetString("EmailFormat", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property EmailRequired() As String
        Get
            Return ResourceManager.GetString("EmailRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property EmptyDataText() As String
        Get
            Return ResourceManager.GetString("EmptyDataText", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ErrorCambioPasswords() As String
        Get
            Return ResourceManager.GetString("ErrorCambioPasswords", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ErrorConfirmarPasswords() As String
        Get
            Return ResourceManager.GetString("ErrorConfirmarPasswords", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ErrorDesactivarUsuarioConectado() As String
        Get
            Return ResourceManager.GetString("ErrorDesactivarUsuarioConectado", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ErrorEliminarUsuarioConectado() As String
        Get
            Return ResourceManager.GetString("ErrorEliminarUsuarioConectado", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ErrorLogin() As String
        Get
            Return ResourceManager.GetString("ErrorLogin", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Estado() As String
        Get
            Return ResourceManager.GetString("Estado", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property EstadoRequired() As String
        Get
            Return ResourceManager.GetString("EstadoRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Fase() As String
        Get
            Return ResourceManager.GetString("Fase", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property FaseHoras() As String
        Get
            Return ResourceManager.GetString("FaseHoras", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property FaseRequired() As String
        Get
            Return ResourceManager.GetString("FaseRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Fases() As String
        Get
            Return ResourceManager.GetString("Fases", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Fax() As String
        Get
            Return ResourceManager.GetString("Fax", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Fecha() As String
        Get
            Return ResourceManager.GetString("Fecha", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property FechaCerrado() As String
        Get
            Return ResourceManager.GetString("FechaCerrado", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property FechaFin() As String
        Get
            Return ResourceManager.GetString("FechaFin", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property FechaFinRequired() As String
        Get
            Return ResourceManager.GetString("FechaFinRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property FechaInicio() As String
        Get
            Return ResourceManager.GetString("FechaInicio", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property FechaInicioRequired() As String
        Get
            Return ResourceManager.GetString("FechaInicioRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property FechaPrevisionFin() As String
        Get
            Return ResourceManager.GetString("FechaPrevisionFin", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property FechaPrevisionFinRequired() As String
        Get
            Return ResourceManager.GetString("FechaPrevisionFinRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property FechaRequired() As String
        Get
            Return ResourceManager.GetString("FechaRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Filtros() As String
        Get
            Return ResourceManager.GetString("Filtros", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Gasto() As String
        Get
            Return ResourceManager.GetString("Gasto", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Gastos() As String
        Get
            Return ResourceManager.GetString("Gastos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Hasta() As String
        Get
            Return ResourceManager.GetString("Hasta", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Hora() As String
        Get
            Return ResourceManager.GetString("Hora", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property HoraRequired() As String
        Get
            Return ResourceManager.GetString("HoraRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Horas() As String
        Get
            Return ResourceManager.GetString("Horas", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property HorasRequired() As String
        Get
            Return ResourceManager.GetString("HorasRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Importe() As String
        Get
            Return ResourceManager.GetString("Importe", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ImporteRequired() As String
        Get
            Return ResourceManager.GetString("ImporteRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ListaTareasCab() As String
        Get
            Return ResourceManager.GetString("ListaTareasCab", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property LoginIniciar() As String
        Get
            Return ResourceManager.GetString("LoginIniciar", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property LoginPassword() As String
        Get
            Return ResourceManager.GetString("LoginPassword", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property LoginTitulo() As String
        Get
            Return ResourceManager.GetString("LoginTitulo", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property LoginUser() As String
        Get
            Return ResourceManager.GetString("LoginUser", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapAddCliente() As String
        Get
            Return ResourceManager.GetString("MapAddCliente", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapAddProyecto() As String
        Get
            Return ResourceManager.GetString("MapAddProyecto", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapAddRecurso() As String
        Get
            Return ResourceManager.GetString("MapAddRecurso", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapAddTarea() As String
        Get
            Return ResourceManager.GetString("MapAddTarea", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapAllProyectos() As String
        Get
            Return ResourceManager.GetString("MapAllProyectos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapArchivos() As String
        Get
            Return ResourceManager.GetString("MapArchivos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapClientes() As String
        Get
            Return ResourceManager.GetString("MapClientes", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapFichaProyecto() As String
        Get
            Return ResourceManager.GetString("MapFichaProyecto", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapGastos() As String
        Get
            Return ResourceManager.GetString("MapGastos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapGraficoCumplimiento() As String
        Get
            Return ResourceManager.GetString("MapGraficoCumplimiento", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapHoras() As String
        Get
            Return ResourceManager.GetString("MapHoras", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapInicio() As String
        Get
            Return ResourceManager.GetString("MapInicio", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapListaDesviaciones() As String
        Get
            Return ResourceManager.GetString("MapListaDesviaciones", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapListaDocumentosProyecto() As String
        Get
            Return ResourceManager.GetString("MapListaDocumentosProyecto", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapListaProyectos() As String
        Get
            Return ResourceManager.GetString("MapListaProyectos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapListaTareas() As String
        Get
            Return ResourceManager.GetString("MapListaTareas", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapMisProyectos() As String
        Get
            Return ResourceManager.GetString("MapMisProyectos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapMisTareas() As String
        Get
            Return ResourceManager.GetString("MapMisTareas", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapProyectos() As String
        Get
            Return ResourceManager.GetString("MapProyectos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapRecursos() As String
        Get
            Return ResourceManager.GetString("MapRecursos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapReporting() As String
        Get
            Return ResourceManager.GetString("MapReporting", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MapTareasEquipo() As String
        Get
            Return ResourceManager.GetString("MapTareasEquipo", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MenuArchivos() As String
        Get
            Return ResourceManager.GetString("MenuArchivos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MenuCabAyuda() As String
        Get
            Return ResourceManager.GetString("MenuCabAyuda", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MenuCabInicio() As String
        Get
            Return ResourceManager.GetString("MenuCabInicio", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MenuCabSalir() As String
        Get
            Return ResourceManager.GetString("MenuCabSalir", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MenuDefiniciones() As String
        Get
            Return ResourceManager.GetString("MenuDefiniciones", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MenuHoras() As String
        Get
            Return ResourceManager.GetString("MenuHoras", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MenuProyectos() As String
        Get
            Return ResourceManager.GetString("MenuProyectos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MenuRecursos() As String
        Get
            Return ResourceManager.GetString("MenuRecursos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MenuReporting() As String
        Get
            Return ResourceManager.GetString("MenuReporting", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MenuTareas() As String
        Get
            Return ResourceManager.GetString("MenuTareas", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Nombre() As String
        Get
            Return ResourceManager.GetString("Nombre", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property NombreRequired() As String
        Get
            Return ResourceManager.GetString("NombreRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property NombreUsuario() As String
        Get
            Return ResourceManager.GetString("NombreUsuario", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property NombreUsuarioRequired() As String
        Get
            Return ResourceManager.GetString("NombreUsuarioRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Observaciones() As String
        Get
            Return ResourceManager.GetString("Observaciones", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Password() As String
        Get
            Return ResourceManager.GetString("Password", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PasswordActual() As String
        Get
            Return ResourceManager.GetString("PasswordActual", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PasswordActualRequired() As String
        Get
            Return ResourceManager.GetString("PasswordActualRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PasswordAnterior() As String
        Get
            Return ResourceManager.GetString("PasswordAnterior", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PasswordAnteriorRequired() As String
        Get
            Return ResourceManager.GetString("PasswordAnteriorRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PasswordConfirmar() As String
        Get
            Return ResourceManager.GetString("PasswordConfirmar", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PasswordConfirmarRequired() As String
        Get
            Return ResourceManager.GetString("PasswordConfirmarRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PasswordRequired() As String
        Get
            Return ResourceManager.GetString("PasswordRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PasswordRequiredForm() As String
        Get
            Return ResourceManager.GetString("PasswordRequiredForm", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Perfil() As String
        Get
            Return ResourceManager.GetString("Perfil", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PersonaContacto() As String
        Get
            Return ResourceManager.GetString("PersonaContacto", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Personal() As String
        Get
            Return ResourceManager.GetString("Personal", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Planificacion() As String
        Get
            Return ResourceManager.GetString("Planificacion", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Poblacion() As String
        Get
            Return ResourceManager.GetString("Poblacion", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Prioridad() As String
        Get
            Return ResourceManager.GetString("Prioridad", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PrioridadRequired() As String
        Get
            Return ResourceManager.GetString("PrioridadRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Progreso() As String
        Get
            Return ResourceManager.GetString("Progreso", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Proyecto() As String
        Get
            Return ResourceManager.GetString("Proyecto", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ProyectoRequired() As String
        Get
            Return ResourceManager.GetString("ProyectoRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Recurso() As String
        Get
            Return ResourceManager.GetString("Recurso", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property RecursoRequired() As String
        Get
            Return ResourceManager.GetString("RecursoRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Recursos() As String
        Get
            Return ResourceManager.GetString("Recursos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Responsable() As String
        Get
            Return ResourceManager.GetString("Responsable", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property SearchExtenderClientes() As String
        Get
            Return ResourceManager.GetString("SearchExtenderClientes", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property SearchExtenderProyectos() As String
        Get
            Return ResourceManager.GetString("SearchExtenderProyectos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property SearchExtenderRecursos() As String
        Get
            Return ResourceManager.GetString("SearchExtenderRecursos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Situacion() As String
        Get
            Return ResourceManager.GetString("Situacion", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property SubCategoria() As String
        Get
            Return ResourceManager.GetString("SubCategoria", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property SubCategoriaRequired() As String
        Get
            Return ResourceManager.GetString("SubCategoriaRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Tareas() As String
        Get
            Return ResourceManager.GetString("Tareas", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property TareasRequired() As String
        Get
            Return ResourceManager.GetString("TareasRequired", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Telefono() As String
        Get
            Return ResourceManager.GetString("Telefono", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property TodosProyectos() As String
        Get
            Return ResourceManager.GetString("TodosProyectos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property TodosRecursos() As String
        Get
            Return ResourceManager.GetString("TodosRecursos", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property UserRequired() As String
        Get
            Return ResourceManager.GetString("UserRequired", resourceCulture)
        End Get
    End Property
End Class
