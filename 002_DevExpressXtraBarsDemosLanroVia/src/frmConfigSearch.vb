''' <summary>
''' Fills three text boxes from the stored search query settings on load; SimpleButton1 writes them
''' back and persists them, and SimpleButton2 closes without saving.
''' </summary>
Public Class frmConfigSearch

    Private Sub frmConfigSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.GoogleQuery.Text = My.Settings.GoogleQuery
        Me.MSNQuery.Text = My.Settings.MSNQuery
        Me.YahooQuery.Text = My.Settings.YahooQuery

    End Sub

    ''' <summary>
    ''' Closes without writing to My.Settings, so any edits in the boxes are discarded.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        My.Settings.GoogleQuery = Me.GoogleQuery.Text
        My.Settings.MSNQuery = Me.MSNQuery.Text
        My.Settings.YahooQuery = Me.YahooQuery.Text
        ' Save persists the values, and Reload then re-reads the stored settings.
        My.Settings.Save()
        My.Settings.Reload()
        Me.Close()
    End Sub
End Class
