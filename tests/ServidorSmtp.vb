Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' A one-message SMTP server on a free local port: it answers every command and keeps the message
''' that DATA brings.
''' </summary>
Public Class ServidorSmtp
    Implements IDisposable

    ''' <summary>
    ''' Port 0 lets the system pick a free loopback port.
    ''' </summary>
    Private ReadOnly Escuta As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly Tarefa As Task
    Private Recebido As String = ""
    Public ReadOnly Porta As Integer

    Public Sub New()
        Escuta.Start()
        ' Read after Start, once the port is bound, and before any client can connect.
        Porta = CType(Escuta.LocalEndpoint, IPEndPoint).Port
        ' Serves a single client on the thread pool; only one connection is ever accepted.
        Tarefa = Task.Run(AddressOf Atender)
    End Sub

    Private Sub Atender()
        ' CRLF line ends and AutoFlush, so each reply reaches the client at once.
        Using Cliente As TcpClient = Escuta.AcceptTcpClient(), Leitor As New StreamReader(Cliente.GetStream()), Escritor As New StreamWriter(Cliente.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
            Escritor.WriteLine("220 localhost")
            Dim NaMensagem As Boolean = False
            Do
                Dim Linha As String = Leitor.ReadLine()
                ' A closed stream or QUIT ends the session.
                If Linha Is Nothing OrElse Linha.StartsWith("QUIT") Then Exit Do
                If NaMensagem Then
                    ' A lone "." ends the message and is answered 250; other lines are kept with
                    ' LF ends.
                    NaMensagem = Linha <> "."
                    If NaMensagem Then Recebido &= Linha & vbLf Else Escritor.WriteLine("250 OK")
                Else
                    ' DATA gets 354 and switches to collecting lines; every other command gets
                    ' 250.
                    NaMensagem = Linha.StartsWith("DATA")
                    Escritor.WriteLine(If(NaMensagem, "354 Go on", "250 OK"))
                End If
            Loop
        End Using
    End Sub

    ''' <summary>
    ''' The message's headers and its body, decoded when it came in Base64.
    ''' </summary>
    Public Function Mensagem() As String
        ' Waits up to 10 seconds for the session to end before reading.
        Tarefa.Wait(10000)
        ' Headers and body split at the first blank line; a base64 body is joined into one line
        ' and decoded as UTF-8.
        Dim Partes() As String = Recebido.Split({vbLf & vbLf}, 2, StringSplitOptions.None)
        If Partes(0).Contains("base64") Then Partes(1) = Text.Encoding.UTF8.GetString(Convert.FromBase64String(Partes(1).Replace(vbLf, "")))
        Return String.Join(vbLf & vbLf, Partes)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Escuta.Stop()
    End Sub

End Class
