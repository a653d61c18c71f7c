Imports GarviLia.Recursos

Public Class RecursoTests

    <Fact>
    Public Sub ElNombreQueSeMuestraUneNombreYApellidos()
        Dim r As New Recurso With {.Nombre = "Ana", .PrimerApellido = "García", .SegundoApelldio = "López"}
        Assert.Equal("Ana García López", r.ToString())
    End Sub

End Class
