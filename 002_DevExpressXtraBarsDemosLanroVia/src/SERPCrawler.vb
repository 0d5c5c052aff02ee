' Collects up to 1000 Google results for the keyword in lblKey and lists the gathered links in
' lbGoogle, painting each row itself. Button1 sets up the one shared collector and starts it. When
' the collector raises DataReaded, its Links are bound to the list and a message box appears. The
' three brushes are form fields reused by every DrawItem call.
Imports DevExpress
Imports System.Drawing
Imports System.Windows.Forms

Public Class SERPCrawler
    Dim collector As New SERPCollector
    Dim backBrush1 As New SolidBrush(Color.FromArgb(230, 230, 230))
    Dim backBrush2 As New SolidBrush(Color.FromArgb(255, 255, 255))
    Dim backBrush3 As New SolidBrush(Color.FromArgb(253, 192, 47))
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        collector.refProject = Utilities.TheProject
        collector.name = "1000 siti"
        collector.Engine = "google"
        collector.Keyword = lblKey.Text
        collector.Language = "it"
        collector.ExitWhenFound = False
        collector.StoreResults = True
        collector.SiteToCheck = ""
        collector.ResultLimit = 1000
        collector.isPR = False
        ' Removing the handlers before adding them keeps one subscription per event across
        ' repeated clicks. Without this, each click would add another handler, and DataReaded
        ' would run several times.
        RemoveHandler collector.ProgressChanged, AddressOf RefreshResults
        RemoveHandler collector.DataReaded, AddressOf DataReaded
        AddHandler collector.ProgressChanged, AddressOf RefreshResults
        AddHandler collector.DataReaded, AddressOf DataReaded
        collector.Start()
    End Sub
    Sub RefreshResults(ByVal sender As Object)

    End Sub
    Sub DataReaded(ByVal sender As Object)

        ' RefreshResults is empty, so the list stays unbound until the collector raises
        ' DataReaded.
        lbGoogle.DataSource = collector.Links
        MessageBox.Show("finito")
    End Sub

    Private Sub SERPCrawler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub lbGoogle_DrawItem(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.ListBoxDrawItemEventArgs) Handles lbGoogle.DrawItem
        Dim l As String = lbGoogle.GetItemText(e.Index)
        ' Selected rows get the orange brush, a 3D border and bold text. Other rows alternate:
        ' index 0 is gray, index 1 is white. Every row shows a 1-based number, so index 0 reads
        ' "1) …".
        If (e.State And DrawItemState.Selected) Then
            e.Cache.FillRectangle(backBrush3, e.Bounds)

            ControlPaint.DrawBorder3D(e.Graphics, e.Bounds)
            ' Using disposes the bold font that is created on each paint of a selected row.
            Using bold As New System.Drawing.Font(e.Appearance.Font.Name, e.Appearance.Font.Size, FontStyle.Bold)
                e.Cache.DrawString((e.Index + 1).ToString & ") " & l, bold, System.Drawing.Brushes.Black, e.Bounds, e.Appearance.GetStringFormat())
            End Using
            ' Setting Handled stops the default drawing from painting over this row.
            e.Handled = True
        Else
            If (e.Index Mod 2 = 0) Then
                e.Cache.FillRectangle(backBrush1, e.Bounds)
            Else
                e.Cache.FillRectangle(backBrush2, e.Bounds)
            End If
            e.Cache.DrawString((e.Index + 1).ToString & ") " & l, e.Appearance.Font, System.Drawing.Brushes.Black, e.Bounds, e.Appearance.GetStringFormat())
            e.Handled = True
        End If


    End Sub
End Class
