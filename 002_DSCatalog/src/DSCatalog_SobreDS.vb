' Builds the second about window after applying the culture stored for the current user, the same
' way the other about form's constructor does.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports System.Globalization
Imports System.Configuration.Install
Imports Microsoft.Win32
Imports System.Threading
Imports System.Xml.Serialization

Public Class DSCatalog_SobreDS

    Public Sub New()
        ' A missing key or value throws here and is swallowed, so the form builds under the
        ' default thread culture.
        Try
            Dim reg As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\")
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(reg.GetValue("WELRITIX_CultureUI").ToString(), True)
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(reg.GetValue("WELRITIX_CultureUI").ToString(), True)
            reg = Nothing
        Catch ex As Exception

        End Try

        InitializeComponent()
    End Sub
End Class
