' Installer component that, once an installation is committed, starts DS-Catalog.exe from the
' folder holding this assembly. Install, Commit and Rollback only pass through to the base
' Installer, which raises the Committing and Committed events handled below.
Imports System.Configuration.Install
Imports System.ComponentModel

Namespace OffLine.Installer
''' <summary>
''' RunInstaller(True) lets installer tools, such as InstallUtil or a setup custom action, find and
''' run this class.
''' </summary>
<RunInstaller(True)> _
Public Class InstallerClass
    Inherits System.Configuration.Install.Installer

    Public Sub New()
        MyBase.New()
    End Sub

    Private Sub MyInstaller_Committing(ByVal sender As Object, _
                                       ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.Committing

    End Sub

    Private Sub MyInstaller_Committed(ByVal sender As Object, _
                                      ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.Committed
        ' Any exception from changing directory or starting the program is discarded, so such a
        ' failure goes unreported.
        Try
            ' The working directory is set to the assembly folder first, so the started program
            ' resolves relative paths there.
            System.IO.Directory.SetCurrentDirectory(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location))
            System.Diagnostics.Process.Start(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location), "DS-Catalog.exe"))

        Catch
        End Try
    End Sub

    Public Overrides Sub Install(ByVal savedState As System.Collections.IDictionary)
        MyBase.Install(savedState)
    End Sub

    Public Overrides Sub Commit(ByVal savedState As System.Collections.IDictionary)
        MyBase.Commit(savedState)
    End Sub

    Public Overrides Sub Rollback(ByVal savedState As System.Collections.IDictionary)
        MyBase.Rollback(savedState)
    End Sub

End Class
End Namespace
