Imports System.IO

''' <summary>
''' Registration at setup, which runs before the first copy of the catalogue, so it talks to the
''' cloud directly.
''' </summary>
Public Class Install

    Public Function getRamo(Idioma As String) As DataTable
        Return Lista(Nuvem, "Ramo", "Ramo", Idioma)
    End Function

    Public Function getCountry(Idioma As String) As DataTable
        Return Lista(Nuvem, "Pais", "Pais", Idioma)
    End Function

    Public Function getState(Id As String, Idioma As String) As DataTable
        Return Lista(Nuvem, "Estado", "Estado", Idioma, "IdPais", Id)
    End Function

    ''' <summary>
    ''' Registers the company in the cloud and returns its new Id, 0 when the cloud cannot be
    ''' reached.
    ''' </summary>
    Public Function setCompany(Pais As String, Estado As Long, Cidade As String, Ramo As Integer, Empresa As String, Usuario As String, Email As String, Telefone As String, Fax As String) As Long
        If Not File.Exists(Nuvem) Then Return 0
        Using c As SqliteConnection = Abrir(Nuvem)
            Executar(c, "INSERT INTO Empresa (Pais, Estado, Cidade, Ramo, Empresa, Usuario, Email, Telefone, Fax) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
                     Pais, Estado, Cidade, Ramo, Empresa, Usuario, Email, Telefone, Fax)
            Return CLng(Valor(c, "SELECT last_insert_rowid()"))
        End Using
    End Function

    ''' <summary>
    ''' 1 when the company IdCliente is registered in the cloud. A company saved locally but never
    ''' registered (Id 0) is registered now, and IdCliente gets its new Id; otherwise 0.
    ''' </summary>
    Public Function checkCompany(ByRef IdCliente As Long) As Integer
        Using c As SqliteConnection = AbrirComNuvem()
            If CLng(Valor(c, "SELECT COUNT(*) FROM nuvem.Empresa WHERE Id = @p0", IdCliente)) > 0 Then Return 1
            Using t As SqliteTransaction = c.BeginTransaction()
                If Executar(c, "INSERT INTO nuvem.Empresa (Pais, Estado, Cidade, Ramo, Empresa, Usuario, Email, Telefone, Fax) SELECT Pais, Estado, Cidade, Ramo, Empresa, Usuario, Email, Telefone, Fax FROM main.Empresa WHERE Id = 0") = 0 Then Return 0
                IdCliente = CLng(Valor(c, "SELECT last_insert_rowid()"))
                Executar(c, "UPDATE main.Empresa SET Id = @p0, Enviado = @p1 WHERE Id = 0", IdCliente, True)
                t.Commit()
            End Using
        End Using
        Return 1
    End Function

    Public Sub setVersionApp(IdCompany As Long, VersionAPP As String)
        Executar(Nuvem, "INSERT INTO VersaoInstalada (IdEmpresa, Versao) VALUES (@p0, @p1)", IdCompany, VersionAPP)
    End Sub

End Class
