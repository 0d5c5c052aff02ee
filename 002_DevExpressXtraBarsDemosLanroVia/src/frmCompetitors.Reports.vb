' Exports one PDF per distinct keyword among the form's SERPCollector processes, and redraws
' charts on request. For each new keyword a rptKeywordGraphs report is bound to that collector
' alone. Its Google, MSN and Yahoo charts are bound to the collector's graph data only when the
' project enables that engine. A second button hands lastGraphKey to BuildCharts.
Imports DevExpress.XtraEditors
Imports System
Imports DevExpress.XtraBars
Imports System.Collections
Imports System.Windows.Forms
Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraCharts
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmCompetitors

    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        Dim ht As New Hashtable()
        Dim s As SERPCollector
        Dim rptChild As rptKeywordGraphs
        Dim alone As ArrayList
        For Each s In processes
            ' Only the first collector seen for each keyword is exported. Later collectors with
            ' the same keyword are skipped, so their data never reaches a PDF.
            If ht.ContainsKey(s.Keyword) = False Then
                rptChild = New rptKeywordGraphs()
                rptChild.txtKey.Text = s.Keyword
                alone = New ArrayList
                alone.Add(s)
                ' A one-item list as the data source makes the report render just this collector.
                rptChild.DataSource = alone
                ht.Add(s.Keyword, s)
                'GOOGLE
                If Utilities.TheProject.isGoogle Then
                    ' Once the series are cleared, the chart builds one series per distinct Site
                    ' value from the template, with Date as the argument and Position as the
                    ' value.
                    rptChild.googleCh.Series.Clear()
                    rptChild.googleCh.DataSource = s.GoogleGraphData
                    rptChild.googleCh.SeriesDataMember = "Site"
                    rptChild.googleCh.SeriesTemplate.ArgumentDataMember = "Date"
                    rptChild.googleCh.SeriesTemplate.ValueDataMembers.AddRange(New String() {"Position"})
                End If
                'MSN
                If Utilities.TheProject.isMSN Then
                    rptChild.MSNCh.Series.Clear()
                    rptChild.MSNCh.DataSource = s.MSNGraphData
                    rptChild.MSNCh.SeriesDataMember = "Site"
                    rptChild.MSNCh.SeriesTemplate.ArgumentDataMember = "Date"
                    rptChild.MSNCh.SeriesTemplate.ValueDataMembers.AddRange(New String() {"Position"})
                End If
                'YAHOO
                If Utilities.TheProject.isYahoo Then
                    rptChild.YahooCh.Series.Clear()
                    rptChild.YahooCh.DataSource = s.YahooGraphData
                    rptChild.YahooCh.SeriesDataMember = "Site"
                    rptChild.YahooCh.SeriesTemplate.ArgumentDataMember = "Date"
                    rptChild.YahooCh.SeriesTemplate.ValueDataMembers.AddRange(New String() {"Position"})
                End If

                ' CreateDirectory does nothing when the folder already exists, so it is safe to
                ' repeat on every keyword.
                IO.Directory.CreateDirectory("c:\keywords")
                ' Characters that are invalid in file names are removed by splitting on them and
                ' joining with underscores, so "a/b" becomes "a_b.pdf".
                rptChild.ExportToPdf("c:\keywords\" & String.Join("_", s.Keyword.Split(IO.Path.GetInvalidFileNameChars())) & ".pdf")
                ' Each report is disposed right after export, before the next keyword is
                ' processed.
                rptChild.Dispose()

            End If
        Next

    End Sub

    Private Sub g1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        BuildCharts(lastGraphKey)
    End Sub

    Private Sub g1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles g1.Click

    End Sub
End Class
