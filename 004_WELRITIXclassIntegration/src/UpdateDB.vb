''' <summary>
''' Brings the local database's structure up to the program's version.
''' </summary>
Public Class UpdateDB

    ''' <summary>
    ''' Runs, in order, the cloud's update scripts newer than the local database's recorded version
    ''' and not newer than VersaoAtualApp, records that version, and returns True when the local
    ''' database is at it.
    ''' </summary>
    Public Shared Function setUpdateDB(VersaoAtualApp As Long) As Boolean
        Using c As SqliteConnection = Abrir(Local)
            Dim Versao As Long = CLng(If(Valor(c, "SELECT Valor FROM Controle WHERE Chave = @p0", "VersaoDB"), 0))
            If Versao < VersaoAtualApp Then
                Dim Scripts As DataTable = Tabela(Nuvem, "SELECT Script FROM ScriptDB WHERE Versao > @p0 AND Versao <= @p1 ORDER BY Versao, Id", Versao, VersaoAtualApp)
                Using t As SqliteTransaction = c.BeginTransaction()
                    For Each r As DataRow In Scripts.Rows
                        Executar(c, r("Script").ToString)
                    Next
                    Executar(c, "INSERT OR REPLACE INTO Controle (Chave, Valor) VALUES (@p0, @p1)", "VersaoDB", VersaoAtualApp)
                    t.Commit()
                End Using
            End If
            Return CLng(Valor(c, "SELECT Valor FROM Controle WHERE Chave = @p0", "VersaoDB")) = VersaoAtualApp
        End Using
    End Function

End Class
