' Seeds a per-user installation: it writes default settings under the current user's registry key
' when that key is absent. When the catalog database is missing from the user's application-data
' folder, it creates the folders and copies fonts, libraries, executables and the database there
' from the Install folder beside the application. The registry check and the file check sit in
' separate Try blocks, so a failure in the first does not skip the second. Each failure is logged
' with its own code from 99001 to 99010 and is not rethrown.
Imports Microsoft.Win32
Imports WELRITIX.classIntegration
Imports WELRITIX.classIntegration.Log
Imports System.IO

Public Class Rebuild
    ''' <summary>
    ''' On a start where both the key and the database already exist, the only effect is opening and
    ''' closing the key.
    ''' </summary>
    Public Shared Sub check_Install()
        Try
            Dim mKey As RegistryKey
            ' Opened writable; a result of Nothing means the key is absent, which is the only case
            ' that writes defaults.
            mKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\WELRITIX_DSCatalog\\", True)
            If mKey Is Nothing Then
                ' SetValue creates the key on its first call, so the later calls add values to the
                ' same key.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\WELRITIX_DSCatalog", "WELRITIX_CultureUI", "pt-BR", Microsoft.Win32.RegistryValueKind.String)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\WELRITIX_DSCatalog", "WELRITIX_Font", "NOK", Microsoft.Win32.RegistryValueKind.String)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\WELRITIX_DSCatalog", "WELRITIX_IdClient", "0", Microsoft.Win32.RegistryValueKind.String)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\WELRITIX_DSCatalog", "WELRITIX_Setup", "NOK", Microsoft.Win32.RegistryValueKind.String)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\WELRITIX_DSCatalog", "WELRITIX_SetupLocal", "NOK", Microsoft.Win32.RegistryValueKind.String)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\WELRITIX_DSCatalog", "WELRITIX_Version", "2.18.10.1", Microsoft.Win32.RegistryValueKind.String)
                ' Under Mono the values reach the readers' own key path only once written out.
                Registry.CurrentUser.OpenSubKey("Software\WELRITIX_DSCatalog").Flush()
            Else
                ' An existing key is left as it is, even if some of these values are missing from
                ' it; only the handle is released.
                mKey.Close()
            End If
        Catch exc As Exception
            ' Semicolons in the message become commas, so the message cannot add that character to
            ' the log entry.
            setLog(Log.Tipo.ERRO, "UserInterface", "Rebuild", 99001, "check_Install", "Check Fonts", exc.Message.Replace(";", ","))
        End Try

        Try
            ' Only the database file decides whether the copy step runs, so missing fonts or
            ' libraries are not restored while the database exists.
            If Not System.IO.File.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\WELRITIX_DSCatalog.db") Then
                If Not System.IO.Directory.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog") Then
                    System.IO.Directory.CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog")
                End If

                ' Only the fonts go into this Install subfolder; the libraries, executables and
                ' database go into its parent.
                If Not System.IO.Directory.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\Install") Then
                    System.IO.Directory.CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\Install")
                End If

                ' Each copy has its own Try, so a missing source file stops only that copy.
                ' Without the overwrite flag, File.Copy throws if the target already exists. A
                ' file left by an earlier partial run is therefore logged as an error here, not
                ' replaced.
                Try
                    File.Copy(My.Application.Info.DirectoryPath & "\Install\MyriadPro-Bold.otf", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\Install\MyriadPro-Bold.otf")
                Catch exc As Exception
                    setLog(Log.Tipo.ERRO, "UserInterface", "Rebuild", 99002, "check_Install", "Fail Copy Fonte", exc.Message.Replace(";", ","))
                End Try

                Try
                    File.Copy(My.Application.Info.DirectoryPath & "\Install\myriadpro-regular-webfont.ttf", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\Install\myriadpro-regular-webfont.ttf")
                Catch exc As Exception
                    setLog(Log.Tipo.ERRO, "UserInterface", "Rebuild", 99003, "check_Install", "Fail Copy Fonte", exc.Message.Replace(";", ","))
                End Try

                Try
                    File.Copy(My.Application.Info.DirectoryPath & "\Install\MyriadPro-Semibold.otf", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\Install\MyriadPro-Semibold.otf")
                Catch exc As Exception
                    setLog(Log.Tipo.ERRO, "UserInterface", "Rebuild", 99004, "check_Install", "Fail Copy Fonte", exc.Message.Replace(";", ","))
                End Try

                Try
                    File.Copy(My.Application.Info.DirectoryPath & "\Install\WELRITIX.classNetFramework.dll", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\WELRITIX.classNetFramework.dll")
                Catch exc As Exception
                    setLog(Log.Tipo.ERRO, "UserInterface", "Rebuild", 99005, "check_Install", "Fail Copy classNetFramework.dll", exc.Message.Replace(";", ","))
                End Try

                Try
                    ' The overwrite flag is True, so this executable and the updater below replace
                    ' any copy already present.
                    File.Copy(My.Application.Info.DirectoryPath & "\Install\DS-CatalogFramework.exe", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\DS-CatalogFramework.exe", True)
                Catch exc As Exception
                    setLog(Log.Tipo.ERRO, "UserInterface", "Rebuild", 99006, "check_Install", "Fail Copy CatalogFramework.exe", exc.Message.Replace(";", ","))
                End Try

                Try
                    File.Copy(My.Application.Info.DirectoryPath & "\Install\DS-CatalogAutoUpdate.exe", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\DS-CatalogAutoUpdate.exe", True)
                Catch exc As Exception
                    setLog(Log.Tipo.ERRO, "UserInterface", "Rebuild", 99007, "check_Install", "Fail Copy CatalogAutoUpdate.exe", exc.Message.Replace(";", ","))
                End Try
                Try
                    File.Copy(My.Application.Info.DirectoryPath & "\Install\ICSharpCode.SharpZipLib.dll", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\ICSharpCode.SharpZipLib.dll")
                Catch exc As Exception
                    setLog(Log.Tipo.ERRO, "UserInterface", "Rebuild", 99008, "check_Install", "Fail Copy SharpZipLib.dll", exc.Message.Replace(";", ","))
                End Try

                Try
                    ' The database is copied last. If this copy fails, the file is still absent,
                    ' so the next call repeats the whole step.
                    File.Copy(My.Application.Info.DirectoryPath & "\Install\WELRITIX_DSCatalog.db", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\WELRITIX_DSCatalog\WELRITIX_DSCatalog.db")
                Catch exc As Exception
                    setLog(Log.Tipo.ERRO, "UserInterface", "Rebuild", 99009, "check_Install", "Fail Copy DataBase", exc.Message.Replace(";", ","))
                End Try
            End If
        Catch exc As Exception
            ' Catches failures from the folder checks or from folder creation; after such a
            ' failure no further copies are attempted.
            setLog(Log.Tipo.ERRO, "UserInterface", "Rebuild", 99010, "check_Install", "Check DataBase", exc.Message.Replace(";", ","))
        End Try
    End Sub
End Class
