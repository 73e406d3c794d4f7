''' <summary>
''' DS-CatalogFramework.exe: the setup screen runs it to install the catalogue's fonts.
''' </summary>
Module Program
    Sub Main()
        WELRITIX.classNetFramework.Framework.Instalar_Fonts()
    End Sub
End Module
