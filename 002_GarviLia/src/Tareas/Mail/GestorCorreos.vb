Imports System.Net.Mail
Imports TeldeTo

Namespace Tareas.Mail
    Public Class GestorCorreos

        ''' <summary>
        ''' Returns True on success; any failure is thrown, so False is never returned.
        ''' </summary>
        Public Function Enviar(Para As String, Asunto As String, Cuerpo As String) As Boolean
            ' With no arguments, host, port and sender come from the mailSettings section of the
            ' configuration file, since no From address is set here.
            Dim client As New SmtpClient()
            ' Mono's SmtpClient does not take the delivery method or pickup folder from mailSettings, so they are set here
            Dim smtp = CType(System.Configuration.ConfigurationManager.GetSection("system.net/mailSettings/smtp"), System.Net.Configuration.SmtpSection)
            If smtp IsNot Nothing AndAlso smtp.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory Then client.DeliveryMethod = smtp.DeliveryMethod : client.PickupDirectoryLocation = smtp.SpecifiedPickupDirectory.PickupDirectoryLocation
            Try
                Using correo As New MailMessage()
                    'Destino del Correo
                    correo.To.Add(Para)
                    ' objeto que lleva el asunto del correo
                    correo.Subject = Asunto
                    ' objeto que envia el cuerpo del mensaje de correo
                    correo.Body = Cuerpo
                    correo.IsBodyHtml = True
                    'Prioridad del correo
                    correo.Priority = MailPriority.Normal

                    'Envia el correo
                    client.Send(correo)
                End Using

                Return True
            Catch ex As Exception
                Throw New Exception("Tareas/Mail/Exception: " & ex.Message())
            Finally
                client.Dispose()
            End Try
        End Function

    End Class

End Namespace
