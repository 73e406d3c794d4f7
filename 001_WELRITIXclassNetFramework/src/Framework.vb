' Installs three font files on the local machine. Each file is first copied from the Install
' folder under the roaming application data directory into the Windows Fonts folder. It is then
' given a value under the machine-wide Fonts registry key. Every copy and every registry write
' sits in its own Try block. A failure is logged through Log.setLog with its own code from 2005 to
' 2010, and the remaining steps still run.
Imports System.IO
Imports Microsoft.VisualBasic
Imports Microsoft
Public Class Framework

    Public Shared Sub Instalar_Fonts()

        Try
            ' myriadpro-regular-webfont.ttf
            IO.File.Copy(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\Install\myriadpro-regular-webfont.ttf", System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Windows), "Fonts", "myriadpro-regular-webfont.ttf"))
        Catch ex As Exception
            ' Semicolons in the exception text are turned into commas because setLog separates its
            ' fields with "; ", which keeps the number of fields on each log line fixed.
            Log.setLog(Log.Tipo.ERRO, "WELRITIX.classNetFramework", "Instalar_Fonts", 2005, "IO.File.Copy", "myriadpro-regular-webfont.ttf", ex.Message.Replace(";", ","))
        End Try

        Try
            'MyriadPro-Bold.otf
            IO.File.Copy(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\Install\MyriadPro-Bold.otf", System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Windows), "Fonts", "MyriadPro-Bold.otf"))
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "WELRITIX.classNetFramework", "Instalar_Fonts", 2006, "IO.File.Copy", "MyriadPro-Bold.otf", ex.Message.Replace(";", ","))
        End Try

        Try
            ' MyriadPro-Semibold.otf
            IO.File.Copy(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\Install\MyriadPro-Semibold.otf", System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Windows), "Fonts", "MyriadPro-Semibold.otf"))
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "WELRITIX.classNetFramework", "Instalar_Fonts", 2007, "IO.File.Copy", "MyriadPro-Semibold.otf", ex.Message.Replace(";", ","))
        End Try

        Try
            'myriadpro-regular-webfont.ttf
            Dim registryKey As Microsoft.Win32.RegistryKey
            ' CreateSubKey opens the key if it exists and creates it otherwise. The value name and
            ' its data are both the bare file name. SetValue replaces an existing value, so this
            ' step can be repeated, and it runs even if the matching copy above failed.
            registryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Fonts")
            registryKey.SetValue("myriadpro-regular-webfont.ttf", "myriadpro-regular-webfont.ttf")
            registryKey.Close()
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "WELRITIX.classNetFramework", "Instalar_Fonts", 2008, "RegistryKey", "myriadpro-regular-webfont.ttf", ex.Message.Replace(";", ","))
        End Try

        Try
            'MyriadPro-Bold.otf
            Dim registryKey As Microsoft.Win32.RegistryKey
            registryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Fonts")
            registryKey.SetValue("MyriadPro-Bold.otf", "MyriadPro-Bold.otf")
            registryKey.Close()
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "WELRITIX.classNetFramework", "Instalar_Fonts", 2009, "RegistryKey", "MyriadPro-Bold.otf", ex.Message.Replace(";", ","))
        End Try

        Try
            ' MyriadPro-Semibold.otf
            Dim registryKey As Microsoft.Win32.RegistryKey
            registryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Fonts")
            registryKey.SetValue("MyriadPro-Semibold.otf", "MyriadPro-Semibold.otf")
            registryKey.Close()
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "WELRITIX.classNetFramework", "Instalar_Fonts", 2010, "RegistryKey", "MyriadPro-Semibold.otf", ex.Message.Replace(";", ","))
        End Try

    End Sub

End Class
