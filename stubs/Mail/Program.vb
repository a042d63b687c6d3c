' Stand-in for the mail server mail.hostalmiravista.example (SMTP on port 25), which the program
' reaches from ReservaRest through System.Net.Mail.SmtpClient with STARTTLS and credentials.
' It is not the real server: it accepts the message over STARTTLS, checks the credentials and
' stores each message, as received, in a .eml file in the folder named on the command line.
' The protocol work is done by the SmtpServer package.
'
' Usage: Mail <folder> <certificate.pem> <key.pem> [port]
' The accepted account comes from SMTP_USER and SMTP_PASSWORD, by default the ones the program sends.
Imports System.Buffers
Imports System.IO
Imports System.Net
Imports System.Security.Authentication
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading
Imports SmtpServer
Imports SmtpServer.Authentication
Imports SmtpServer.Mail
Imports SmtpServer.ComponentModel
Imports SmtpServer.Protocol
Imports SmtpServer.Storage

Module Program

    Function Main(args As String()) As Integer
        If args.Length < 3 Then
            Console.Error.WriteLine("Usage: Mail <folder> <certificate.pem> <key.pem> [port]")
            Return 2
        End If
        Dim carpeta = Path.GetFullPath(args(0))
        Directory.CreateDirectory(carpeta)
        Dim puerto = If(args.Length > 3, Integer.Parse(args(3)), 25)
        Dim usuario = If(Environment.GetEnvironmentVariable("SMTP_USER"), "reservas@hostalmiravista.example")
        Dim clave = If(Environment.GetEnvironmentVariable("SMTP_PASSWORD"), "SMTP_PASSWORD")
        Dim certificado = X509Certificate2.CreateFromPemFile(args(1), args(2))

        Dim opciones = New SmtpServerOptionsBuilder() _
            .ServerName("mail.hostalmiravista.example") _
            .Endpoint(Sub(b) b.Endpoint(New IPEndPoint(IPAddress.Loopback, puerto)) _
                              .Certificate(certificado) _
                              .SupportedSslProtocols(SslProtocols.Tls Or SslProtocols.Tls11 Or SslProtocols.Tls12 Or SslProtocols.Tls13) _
                              .AllowUnsecureAuthentication(False) _
                              .AuthenticationRequired(True)) _
            .Build()

        Dim servicios As New ServiceProvider()
        servicios.Add(New DelegatingUserAuthenticator(Function(u As String, p As String) u = usuario AndAlso p = clave))
        servicios.Add(New AlmacenEml(carpeta))

        Dim servidor As New SmtpServer.SmtpServer(opciones, servicios)
        Console.WriteLine("Mail stand-in on 127.0.0.1:" & puerto & ", messages in " & carpeta)
        servidor.StartAsync(CancellationToken.None).GetAwaiter().GetResult()
        Return 0
    End Function

    ''' <summary>Writes each accepted message to its own .eml file.</summary>
    Private Class AlmacenEml
        Inherits MessageStore

        Private ReadOnly _carpeta As String
        Private _numero As Integer

        Public Sub New(carpeta As String)
            _carpeta = carpeta
        End Sub

        Public Overrides Async Function SaveAsync(context As ISessionContext, transaction As IMessageTransaction,
                                                  buffer As ReadOnlySequence(Of Byte), cancellationToken As CancellationToken) As Task(Of SmtpResponse)
            ' The envelope goes in front of the headers, as a delivering server adds it, because Bcc
            ' recipients appear nowhere else.
            Dim sobre = "Return-Path: <" & transaction.From.AsAddress() & ">" & vbCrLf &
                        "X-Envelope-To: " & String.Join(", ", transaction.To.Select(Function(m) m.AsAddress())) & vbCrLf
            Dim nombre = Path.Combine(_carpeta, Date.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" &
                                      Interlocked.Increment(_numero).ToString("D4") & ".eml")
            Dim temporal = nombre & ".tmp"
            Using fichero = File.Create(temporal)
                Dim cabecera = System.Text.Encoding.ASCII.GetBytes(sobre)
                Await fichero.WriteAsync(cabecera, cancellationToken)
                For Each trozo In buffer
                    Await fichero.WriteAsync(trozo, cancellationToken)
                Next
            End Using
            ' Renamed once complete, so that a reader never sees half a message.
            File.Move(temporal, nombre)
            Console.WriteLine("Stored " & nombre)
            Return SmtpResponse.Ok
        End Function
    End Class

End Module
