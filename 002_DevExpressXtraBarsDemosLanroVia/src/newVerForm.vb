''' <summary>
''' Shows a new version reported by a VersionChecker and offers to launch the updater from the
''' startup folder and end the application, or just close.
''' </summary>
Public Class newVerForm
    ''' <summary>
    ''' Must be assigned before the form loads, because Load reads it without a null check.
    ''' </summary>
    Public ver As VersionChecker

    Private Sub newVerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "New version " & ver.newVersion & " available!"
        img1.Load(ver.imageURL)
        label1.Text = ver.description
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Try
            ' If starting the updater throws, End is skipped and the message is shown instead.
            System.Diagnostics.Process.Start(Application.StartupPath & "\ryhabupdate.exe")
            End

        Catch
            MessageBox.Show("Updater non disponibile, reinstallare LanroVia")
        End Try
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub
End Class
