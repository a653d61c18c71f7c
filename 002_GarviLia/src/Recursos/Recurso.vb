' Holds the data of one resource as plain get/set properties with no validation, plus a ToString
' that joins the name parts. GestorRecurso fills it from tblRecurso through the full constructor
' and copies its properties back into a row on insert and update. RecursoID is typed Object, but
' the queries in GestorRecurso and GestorGasto convert it to Guid, so only a Guid value works with
' them.
Namespace Recursos
    Public Class Recurso

#Region "Propiedades"

        ''' <summary>
        ''' Typed Object, so any value is accepted when set; a non-Guid value fails only later, in
        ''' the managers' conversion to Guid.
        ''' </summary>
        Private uRecursoID As Object
        Private sDNI As String
        Private sNombre As String
        Private sPrimerApellido As String
        Private sSegundoApellido As String
        Private sDireccion As String
        Private sPoblacion As String
        Private sCodigoPostal As String
        Private sTelefono As String
        Private sEmail As String
        Private dbCosteHora As Double
        Private sColorID As String
        ''' <summary>
        ''' Backs IsBaja; the constructor parameter that fills it is named Baja.
        ''' </summary>
        Private bBaja As Boolean


        Public Property RecursoID() As Object
            Get
                Return uRecursoID
            End Get
            Set(ByVal value As Object)
                uRecursoID = value
            End Set
        End Property

        Public Property DNI() As String
            Get
                Return sDNI
            End Get
            Set(ByVal value As String)
                sDNI = value
            End Set
        End Property

        Public Property Nombre() As String
            Get
                Return sNombre
            End Get
            Set(ByVal value As String)
                sNombre = value
            End Set
        End Property

        Public Property PrimerApellido() As String
            Get
                Return sPrimerApellido
            End Get
            Set(ByVal value As String)
                sPrimerApellido = value
            End Set
        End Property

        Public Property SegundoApellido() As String
            Get
                Return sSegundoApellido
            End Get
            Set(ByVal value As String)
                sSegundoApellido = value
            End Set
        End Property

        Public Property Direccion() As String
            Get
                Return sDireccion
            End Get
            Set(ByVal value As String)
                sDireccion = value
            End Set
        End Property

        Public Property Poblacion() As String
            Get
                Return sPoblacion
            End Get
            Set(ByVal value As String)
                sPoblacion = value
            End Set
        End Property

        Public Property CodigoPostal() As String
            Get
                Return sCodigoPostal
            End Get
            Set(ByVal value As String)
                sCodigoPostal = value
            End Set
        End Property

        Public Property Telefono() As String
            Get
                Return sTelefono
            End Get
            Set(ByVal value As String)
                sTelefono = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return sEmail
            End Get
            Set(ByVal value As String)
                sEmail = value
            End Set
        End Property

        ''' <summary>
        ''' No range check is made; zero and negative values are kept and written to the row as
        ''' given.
        ''' </summary>
        Public Property CosteHora() As Double
            Get
                Return dbCosteHora
            End Get
            Set(ByVal value As Double)
                dbCosteHora = value
            End Set
        End Property

        Public Property ColorID() As String
            Get
                Return sColorID
            End Get
            Set(ByVal value As String)
                sColorID = value
            End Set
        End Property

        ''' <summary>
        ''' Only stored and copied; none of the queries in GestorRecurso filter rows by this flag.
        ''' </summary>
        Public Property IsBaja() As Boolean
            Get
                Return bBaja
            End Get
            Set(ByVal value As Boolean)
                bBaja = value
            End Set
        End Property

#End Region

#Region "Constructor"

        ''' <summary>
        ''' Leaves every string Nothing, CosteHora 0 and IsBaja False; ToString on such an object
        ''' yields two spaces, and saving it through GestorRecurso would copy Nothing into each
        ''' string column.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' The parameter order differs from the field order: Telefono and Email follow
        ''' PrimerApellido, and SegundoApellido, Direccion, Poblacion and CodigoPostal come last as
        ''' optionals. GestorRecurso.ObtenerRecurso passes them by position, so any reorder here
        ''' must be matched there.
        ''' </summary>
        Public Sub New(ByVal RecursoID As Object, _
                       ByVal DNI As String, _
                       ByVal Nombre As String, _
                       ByVal PrimerApellido As String, _
                       ByVal Telefono As String, _
                       ByVal Email As String, _
                       ByVal CosteHora As Double, _
                       ByVal ColorID As String, _
                       ByVal Baja As Boolean, _
                       Optional ByVal SegundoApellido As String = "", _
                       Optional ByVal Direccion As String = "", _
                       Optional ByVal Poblacion As String = "", _
                       Optional ByVal CodigoPostal As String = "")

            Me.uRecursoID = RecursoID
            Me.sDNI = DNI
            Me.sNombre = Nombre
            Me.sPrimerApellido = PrimerApellido
            ' Omitted optionals arrive as empty strings, so a Recurso built with nine arguments
            ' has no Nothing in these four fields, unlike one from the parameterless constructor.
            Me.sSegundoApellido = SegundoApellido
            Me.sDireccion = Direccion
            Me.sPoblacion = Poblacion
            Me.sCodigoPostal = CodigoPostal
            Me.sTelefono = Telefono
            Me.sEmail = Email
            Me.sColorID = ColorID
            Me.dbCosteHora = CosteHora
            Me.bBaja = Baja

        End Sub

#End Region

#Region "Métodos"
        ''' <summary>
        ''' Joins the three name parts with single spaces. Nothing joins as an empty string, so
        ''' Nombre "A", PrimerApellido "B" and an empty SegundoApellido give "A B " with a trailing
        ''' space.
        ''' </summary>
        Public Overrides Function ToString() As String

            ' No trimming is applied, so an empty Nombre also yields a leading space, and all
            ' three parts set to "X" give "X X X".
            Return Nombre & " " & PrimerApellido & " " & SegundoApellido

        End Function


#End Region

    End Class
End Namespace
