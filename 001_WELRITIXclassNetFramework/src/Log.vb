' Appends one semicolon-separated line to Log.txt per setLog call, holding the current time
' followed by the seven arguments in order.
Imports System.IO

Public Class Log
    Shared Caminho As String = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\Log"
    Private Shared fluxoTexto As StreamWriter

    Public Enum Tipo
        AVISO
        ERRO
        ERRO_FATAL
        INF
    End Enum

    ''' <summary>
    ''' Creates the Log folder that setLog writes into.
    ''' </summary>
    Public Shared Sub CheckLog()
        Try
            Directory.CreateDirectory(Caminho)
        Catch ex As Exception

        End Try
    End Sub

    Public Shared Sub setLog(ByVal tipo As Tipo, ByVal Soft As String, ByVal Classe As String, ByVal Codigo As Long, ByVal Procedimento As String, ByVal Descricao As String, ByVal exMsg As String)
        Try
            ' Opens the file in append mode and closes it after each line. If the folder is
            ' missing or the write fails, the exception is swallowed and nothing is recorded.
            fluxoTexto = New StreamWriter(Caminho + "\Log.txt", True)
            fluxoTexto.WriteLine(Now() & "; " & tipo.ToString & "; " & Soft & "; " & Classe & "; " & Codigo & "; " & Procedimento & "; " & Descricao & "; " & exMsg)
            fluxoTexto.Close()
        Catch ex As Exception

        End Try

    End Sub

End Class
