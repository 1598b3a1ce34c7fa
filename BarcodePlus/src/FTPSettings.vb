''' <summary>
''' Dialog form whose Button4 saves My.Settings and then closes with an OK result; if saving fails,
''' ReportErrors is called and the form stays open.
''' </summary>
Public Class FTPSettings

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            My.Settings.Save()
            ' A caller that opened this form with ShowDialog gets OK back, which tells it the save
            ' succeeded.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            Call ReportErrors("Settings", "Button 4", ex.Message)
        End Try
    End Sub

    Private Sub FTPSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
