''' <summary>
''' Stand-in for the external updater DS-CatalogAutoUpdate.exe, which cannot be had. It decodes the
''' Base64 payload that the upgrade offer passes, prints its "|"-separated fields, writes them to
''' DS-CatalogAutoUpdate.txt beside itself and exits. It updates nothing.
''' </summary>
Module Program
    Sub Main(args As String())
        Dim Campos() As String = System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(args(0))).Split("|"c)
        For Each Campo As String In Campos
            Console.WriteLine(Campo)
        Next
        ' The program starts it by a path written with "\", which Mono runs but does not split.
        Dim Pasta As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, IO.Path.DirectorySeparatorChar))
        IO.File.WriteAllLines(IO.Path.Combine(Pasta, "DS-CatalogAutoUpdate.txt"), Campos)
    End Sub
End Module
