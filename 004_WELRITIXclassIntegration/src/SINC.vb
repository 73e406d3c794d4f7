Namespace SINC

    ''' <summary>
    ''' Copies the catalogue from the cloud into the local database.
    ''' </summary>
    Public Class Down

        Private Shared ReadOnly Tabelas() As String = {"Linha", "Montadora", "Modelo", "Motor", "Produto", "Aplicacao", "Similar", "Caracteristica", "Imagem", "DadosExtras", "SMTP", "Departamento", "Pais", "Estado", "Ramo"}

        ''' <summary>
        ''' Copies only the rows changed since the last copy, by the cloud's own Alterado times, and
        ''' records the newest of them for the next copy. Nothing runs when _Stop is set.
        ''' </summary>
        Public Sub CheckUpdate(ByRef _Stop As Boolean)
            If _Stop Then Return
            Using c As SqliteConnection = AbrirComNuvem()
                Using t As SqliteTransaction = c.BeginTransaction()
                    Dim Ultima As String = If(Valor(c, "SELECT Valor FROM main.Controle WHERE Chave = @p0", "UltimaCopia"), "")
                    Dim Nova As String = Ultima
                    For Each Nome As String In Tabelas
                        Dim Colunas As String = String.Join(", ", From r As DataRow In Tabela(c, "PRAGMA nuvem.table_info(" & Nome & ")").Rows Select CStr(r("name")))
                        Executar(c, "INSERT OR REPLACE INTO main." & Nome & " (" & Colunas & ") SELECT " & Colunas & " FROM nuvem." & Nome & " WHERE Alterado > @p0", Ultima)
                        Dim Maior As String = If(Valor(c, "SELECT MAX(Alterado) FROM nuvem." & Nome), "")
                        If String.CompareOrdinal(Maior, Nova) > 0 Then Nova = Maior
                    Next
                    Executar(c, "INSERT OR REPLACE INTO main.Controle (Chave, Valor) VALUES (@p0, @p1)", "UltimaCopia", Nova)
                    t.Commit()
                End Using
            End Using
        End Sub

    End Class

    ''' <summary>
    ''' Sends to the cloud what the local database gathered.
    ''' </summary>
    Public Class Up

        ''' <summary>
        ''' Sends the clicks not yet sent and the registered company's changes, then marks them
        ''' sent, all in one transaction. Nothing runs when _Stop is set.
        ''' </summary>
        Public Sub CheckUpdate(ByRef _Stop As Boolean)
            If _Stop Then Return
            Using c As SqliteConnection = AbrirComNuvem()
                Using t As SqliteTransaction = c.BeginTransaction()
                    Executar(c, "INSERT INTO nuvem.Clique (IdEmpresa, CodigoDS, Data) SELECT IFNULL((SELECT MAX(Id) FROM main.Empresa), 0), CodigoDS, Data FROM main.Clique WHERE NOT Enviado ORDER BY Id")
                    Executar(c, "UPDATE main.Clique SET Enviado = @p0 WHERE NOT Enviado", True)
                    Executar(c, "UPDATE nuvem.Empresa AS n SET Pais = e.Pais, Estado = e.Estado, Cidade = e.Cidade, Ramo = e.Ramo, Empresa = e.Empresa, Usuario = e.Usuario, Email = e.Email, Telefone = e.Telefone, Fax = e.Fax " &
                             "FROM main.Empresa AS e WHERE e.Id = n.Id AND NOT e.Enviado")
                    Executar(c, "UPDATE main.Empresa SET Enviado = @p0 WHERE Id > 0 AND NOT Enviado", True)
                    t.Commit()
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' Saves this installation's company in the local database, to be sent up. Id 0 marks a
        ''' company the cloud has not registered yet (see Install.checkCompany).
        ''' </summary>
        Public Function setCompany(IdCompany As Long, Pais As String, Estado As Long, Cidade As String, Ramo As Integer, Empresa As String, Usuario As String, Email As String, Telefone As String, Fax As String) As Boolean
            Using c As SqliteConnection = Abrir(Local)
                Using t As SqliteTransaction = c.BeginTransaction()
                    Executar(c, "DELETE FROM Empresa")
                    Executar(c, "INSERT INTO Empresa (Id, Pais, Estado, Cidade, Ramo, Empresa, Usuario, Email, Telefone, Fax) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9)",
                             IdCompany, Pais, Estado, Cidade, Ramo, Empresa, Usuario, Email, Telefone, Fax)
                    t.Commit()
                End Using
            End Using
            Return True
        End Function

    End Class

    ''' <summary>
    ''' Marks the local products whose codes the cloud lists as deleted; no query returns them after.
    ''' </summary>
    Public Class Deleted

        Public Sub setDelete()
            Using c As SqliteConnection = AbrirComNuvem()
                Executar(c, "UPDATE main.Produto SET Deletado = @p0 WHERE CodigoDS IN (SELECT CodigoDS FROM nuvem.Deletado)", True)
            End Using
        End Sub

    End Class

    ''' <summary>
    ''' Offers the newest version of the program in the cloud.
    ''' </summary>
    Public Class Update

        ''' <summary>
        ''' True, with the outputs filled, when the cloud has a version newer than VersaoAtual (the
        ''' version's digits without dots).
        ''' </summary>
        Public Function getUpgrade(VersaoAtual As String, ByRef IdAppUpdate As Long, ByRef LinkUPG As String, ByRef MSG As String, Idioma As String, ByRef UpdateMODE As Integer, ByRef Versao As String,
                                   ByRef hashMD5APP As String, ByRef NAM As String, ByRef PWD As Boolean, ByRef SRV As String, ByRef PAST As String) As Boolean
            Dim dt As DataTable = Tabela(Nuvem, "SELECT Id, Link, MSG_" & Sufixo(Idioma) & " AS MSG, UpdateMode, Versao, HashMD5, NAM, PWD, SRV, PAST FROM AppVersao WHERE VersaoNum > @p0 ORDER BY VersaoNum DESC LIMIT 1", CLng(VersaoAtual))
            If dt.Rows.Count = 0 Then Return False
            With dt.Rows(0)
                IdAppUpdate = .Item("Id")
                LinkUPG = .Item("Link").ToString
                MSG = .Item("MSG").ToString
                UpdateMODE = .Item("UpdateMode")
                Versao = .Item("Versao").ToString
                hashMD5APP = .Item("HashMD5").ToString
                NAM = .Item("NAM").ToString
                PWD = .Item("PWD")
                SRV = .Item("SRV").ToString
                PAST = .Item("PAST").ToString
            End With
            Return True
        End Function

    End Class

End Namespace
