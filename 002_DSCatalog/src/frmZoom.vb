''' <summary>
''' Zoom window for a picture: Escape closes it, double-clicking the picture maximizes it, and the
''' zoom button toggles between maximized and normal, so a double-click followed by the button
''' restores normal size.
''' </summary>
Public Class frmZoom

    Private Sub frmZoom_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = System.Windows.Forms.Keys.Escape Then Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picZoom_DoubleClick(sender As Object, e As System.EventArgs) Handles picZoom.DoubleClick
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub btnZoom_Click(sender As Object, e As System.EventArgs) Handles btnZoom.Click
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If

    End Sub

End Class
