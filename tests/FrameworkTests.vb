Imports Microsoft.Win32

Public Class FrameworkTests

    ''' <summary>
    ''' The log folder under the program's ApplicationData folder, which CheckLog creates and setLog
    ''' writes into.
    ''' </summary>
    Private ReadOnly PastaLog As String = Path.Combine(AppDados, "Log")

    <Fact>
    Public Sub setLog_LosesTheEntryWithoutTheFolder_AndAppendsOneLineOnceCheckLogMadeIt()
        ' With the folder removed, setLog drops the entry and does not create the folder either.
        If Directory.Exists(PastaLog) Then Directory.Delete(PastaLog, True)
        WELRITIX.classNetFramework.Log.setLog(WELRITIX.classNetFramework.Log.Tipo.ERRO, "Soft", "Classe", 42, "Proc", "Desc", "Msg")
        Assert.False(Directory.Exists(PastaLog))

        ' After CheckLog, one entry gives exactly one line ending with its fields joined by "; ";
        ' what precedes them is not checked.
        WELRITIX.classNetFramework.Log.CheckLog()
        WELRITIX.classNetFramework.Log.setLog(WELRITIX.classNetFramework.Log.Tipo.INF, "Soft", "Classe", 42, "Proc", "Desc", "Msg")

        Dim Linhas() As String = File.ReadAllLines(Path.Combine(PastaLog, "Log.txt"))
        Assert.Single(Linhas)
        Assert.EndsWith("; INF; Soft; Classe; 42; Proc; Desc; Msg", Linhas(0))
    End Sub

    <Fact>
    Public Sub Instalar_Fonts_CopiesAndRegistersTheFonts_AndLogsTheCopiesWhenTheyAreThere()
        ' Each font file holds its own name, so the copies and the registry values can be matched
        ' to their sources.
        Dim Fontes() As String = {"myriadpro-regular-webfont.ttf", "MyriadPro-Bold.otf", "MyriadPro-Semibold.otf"}
        Directory.CreateDirectory(Path.Combine(AppDados, "Install"))
        For Each Fonte As String In Fontes
            File.WriteAllText(Path.Combine(AppDados, "Install", Fonte), Fonte)
        Next
        ' A random temp folder with an empty Fonts subfolder becomes the current directory, and
        ' Instalar_Fonts copies into that Fonts folder.
        Dim Trabalho As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "Fonts")).Parent.FullName
        Dim Antes As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Trabalho
        Try
            WELRITIX.classNetFramework.Log.CheckLog()
            WELRITIX.classNetFramework.Framework.Instalar_Fonts()
            Dim Chave As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Fonts")
            For Each Fonte As String In Fontes
                Assert.Equal(Fonte, File.ReadAllText(Path.Combine(Trabalho, "Fonts", Fonte)))
                Assert.Equal(Fonte, Chave.GetValue(Fonte))
            Next

            Dim Arquivo As String = Path.Combine(PastaLog, "Log.txt")
            ' Counts the lines already there, so only the second run's entries are read.
            Dim Antigas As Integer = If(File.Exists(Arquivo), File.ReadAllLines(Arquivo).Length, 0)
            WELRITIX.classNetFramework.Framework.Instalar_Fonts()
            Dim Novas() As String = File.ReadAllLines(Arquivo).Skip(Antigas).ToArray
            ' With the copies already present, each font logs one line whose fifth field, the one
            ' that held 42 in the first test, is 2005, 2006 and 2007 in turn.
            Assert.Equal({"2005", "2006", "2007"}, Novas.Select(Function(l) l.Split({"; "}, StringSplitOptions.None)(4)))
        Finally
            ' Restored so later tests resolve relative paths as before.
            Environment.CurrentDirectory = Antes
        End Try
    End Sub

End Class
