<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DSCatalog_Splash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DSCatalog_Splash))
        Me.BackgroundWorkerLoad = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorkerRegister = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'BackgroundWorkerLoad
        '
        '
        'BackgroundWorkerRegister
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "DSCatalog_Splash"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackgroundWorkerLoad As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorkerRegister As System.ComponentModel.BackgroundWorker
End Class
