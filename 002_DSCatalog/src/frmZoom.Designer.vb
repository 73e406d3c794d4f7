<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZoom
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
        Me.btnZoom = New System.Windows.Forms.Button()
        Me.picZoom = New System.Windows.Forms.PictureBox()
        CType(Me.picZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnZoom
        '
        Me.btnZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZoom.BackColor = System.Drawing.Color.Transparent
        Me.btnZoom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZoom.FlatAppearance.BorderSize = 0
        Me.btnZoom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnZoom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.btnZoom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZoom.Image = My.Resources.Resources.Zoom30x30
        Me.btnZoom.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnZoom.Location = New System.Drawing.Point(574, 452)
        Me.btnZoom.Name = "btnZoom"
        Me.btnZoom.Size = New System.Drawing.Size(39, 38)
        Me.btnZoom.TabIndex = 1
        Me.btnZoom.UseVisualStyleBackColor = False
        '
        'picZoom
        '
        Me.picZoom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picZoom.Location = New System.Drawing.Point(0, 0)
        Me.picZoom.Name = "picZoom"
        Me.picZoom.Size = New System.Drawing.Size(614, 491)
        Me.picZoom.TabIndex = 0
        Me.picZoom.TabStop = False
        '
        'frmZoom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(614, 491)
        Me.Controls.Add(Me.btnZoom)
        Me.Controls.Add(Me.picZoom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmZoom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zoom"
        CType(Me.picZoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picZoom As System.Windows.Forms.PictureBox
    Friend WithEvents btnZoom As System.Windows.Forms.Button
End Class
