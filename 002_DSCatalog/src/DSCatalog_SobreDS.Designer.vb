<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DSCatalog_SobreDS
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
        Me.picSobre = New System.Windows.Forms.PictureBox()
        Me.picFAIXA = New System.Windows.Forms.PictureBox()
        CType(Me.picSobre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFAIXA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSobre
        '
        Me.picSobre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSobre.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.picSobre.Location = New System.Drawing.Point(-1, 179)
        Me.picSobre.Name = "picSobre"
        Me.picSobre.Size = New System.Drawing.Size(788, 245)
        Me.picSobre.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSobre.TabIndex = 1
        Me.picSobre.TabStop = False
        '
        'picFAIXA
        '
        Me.picFAIXA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFAIXA.Location = New System.Drawing.Point(0, 0)
        Me.picFAIXA.Name = "picFAIXA"
        Me.picFAIXA.Size = New System.Drawing.Size(784, 173)
        Me.picFAIXA.TabIndex = 0
        Me.picFAIXA.TabStop = False
        '
        'DSCatalog_SobreDS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(782, 424)
        Me.Controls.Add(Me.picSobre)
        Me.Controls.Add(Me.picFAIXA)
        Me.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "DSCatalog_SobreDS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "DSCatalog_SobreDS"
        CType(Me.picSobre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFAIXA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picFAIXA As System.Windows.Forms.PictureBox
    Friend WithEvents picSobre As System.Windows.Forms.PictureBox
End Class
