Imports DevExpress.Xpo

Public Class PaidLinksTests
    ''' <summary>
    ''' Clicks five pixels into the first cell of the given row, halfway down, on the DataGridView
    ''' held in the grid's "table" field, but raises the event on the grid itself so selection goes
    ''' through the grid's own mouse-down handling. The row must be on screen, since
    ''' GetCellDisplayRectangle gives an empty rectangle for a cell that is not displayed.
    ''' </summary>
    Private Shared Sub ClickRow(ByVal grid As DevExpress.XtraGrid.GridControl, ByVal row As Integer)
        Dim table As DataGridView = FieldOf(grid, "table")
        Dim cell As Rectangle = table.GetCellDisplayRectangle(0, row, False)
        Raise(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + cell.Height \ 2, 0))
    End Sub

    Private Shared Sub AddLink(ByVal user As User, ByVal window As frmManageLinks, ByVal name As String, ByVal price As String, ByVal expires As Integer)
        user.OnForm(Of AddPaidLink)(Sub(a)
                                        a.txtSiteName.Text = name
                                        a.txtAnchor.Text = "cheap shop"
                                        a.txtSiteUrl.Text = "www." & name.ToLower() & ".example"
                                        a.txtprice.Text = price
                                        a.txtto.Text = "owner"
                                        a.paydate.DateTime = Today
                                        a.expdate.DateTime = Today.AddDays(expires)
                                        a.SimpleButton1.PerformClick()
                                    End Sub)
        window.SimpleButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Uses the current culture's currency format, so Paid(50) is "$50.00" under en-US and the
    ''' expected text matches on any machine.
    ''' </summary>
    Private Shared Function Paid(ByVal amount As Double) As String
        Return "Total paid :  " & amount.ToString("C")
    End Function

    <Fact>
    Public Sub PaidLinksKeepSitesLinksAndPaymentsWithTheirTotals()
        NewStore()
        Using main As New frmMain, user As New User
            main.Show()
            user.OnForm(Of frmLoadLinks)(
                Sub(l)
                    ' The first two clicks stop at an empty field and add the first two messages
                    ' checked below; the third click saves the site.
                    user.OnForm(Of frmNewLinkedSite)(Sub(n)
                                                         n.SimpleButton1.PerformClick()
                                                         n.txtName.Text = "My shop"
                                                         n.SimpleButton1.PerformClick()
                                                         n.txtURL.Text = "www.myshop.example"
                                                         n.SimpleButton1.PerformClick()
                                                     End Sub)
                    ' Opens the new-site dialog, then selects the only site and opens it with the
                    ' third button.
                    l.SimpleButton1.PerformClick()
                    l.lbProj.SelectedIndex = 0
                    l.SimpleButton3.PerformClick()
                End Sub)
            main.mnuPaidLinks.PerformClick()
            Dim window As frmManageLinks = main.MdiChildren.OfType(Of frmManageLinks).Single()
            Assert.Equal("Manage links for My shop - www.myshop.example", window.Text)

            ' The target starts out as the site's URL. Each click adds one message for the first
            ' missing or invalid field, and "ten" fails the numeric check. The payment date is
            ' never touched.
            user.OnForm(Of AddPaidLink)(Sub(a)
                                            Assert.Equal("www.myshop.example", a.txtTarget.Text)
                                            a.SimpleButton1.PerformClick()
                                            a.txtSiteName.Text = "Blog"
                                            a.SimpleButton1.PerformClick()
                                            a.txtAnchor.Text = "cheap shop"
                                            a.SimpleButton1.PerformClick()
                                            a.txtSiteUrl.Text = "www.seoblog.example"
                                            a.txtprice.Text = "ten"
                                            a.SimpleButton1.PerformClick()
                                            a.txtprice.Text = "30"
                                            a.SimpleButton1.PerformClick()
                                            a.txtto.Text = "owner"
                                            a.expdate.DateTime = Today.AddDays(335)
                                            a.SimpleButton1.PerformClick()
                                        End Sub)
            window.SimpleButton1.PerformClick()
            Assert.Equal({"Please provide the site name", "Please provide the site URL", "Please select a name for the linking site",
                          "Please select the link anchor text", "Please select the URL for the linking site",
                          "Please select a numeric value for the paid amount", "Please write who received the payment"}, user.Messages)
            ' Guide's 20 plus Blog's 30 makes the total for all links 50.
            AddLink(user, window, "Guide", "20", 100)
            Assert.Equal(Paid(50), window.fulltot.Text)

            ' Row 0 is Blog, and tot shows only that link's 30.
            ClickRow(window.g1, 0)
            Assert.Equal("Blog", window.selLink.Name)
            Assert.Equal(Paid(30), window.tot.Text)
            Dim shownDate As String = Nothing
            user.OnForm(Of addPayment)(Sub(a)
                                           shownDate = a.paydate.Text
                                           ' The amount is typed in currency form and must still
                                           ' read as 15. Its 700-day expiry is later than the
                                           ' link's 335.
                                           a.txtprice.Text = 15.ToString("C")
                                           a.txtto.Text = "owner"
                                           a.expdate.DateTime = Today.AddDays(700)
                                           a.SimpleButton1.PerformClick()
                                       End Sub)
            window.SimpleButton3.PerformClick()
            ' 30 plus 15 gives 45, and the link now expires with the newer payment.
            Assert.Equal(Paid(45), window.tot.Text)
            Assert.Equal(Today.AddDays(700), window.selLink.ExpireDate)
            ' The untouched payment date showed no date, and none is stored.
            Assert.Equal("", shownDate.Trim())
            Assert.Equal(Date.MinValue, New XPCollection(GetType(LinkPayment), Nothing).Cast(Of LinkPayment).Single(Function(p) p.Price = 15).PaymentDate)

            ' Yes confirms the delete. Payments row 1 is the 15 payment, so the total drops back
            ' to 30 and the expiry returns to the remaining payment's 335 days.
            user.MessageAnswer = DialogResult.Yes
            ClickRow(window.GridPayments, 1)
            window.SimpleButton4.PerformClick()
            Assert.Equal(30.0, window.selLink.TotalPaid)
            Assert.Equal(Today.AddDays(335), window.selLink.ExpireDate)

            ' Row 1 is Guide. Deleting it takes its 20 payment too, leaving 30 in all and only one
            ' stored payment, Blog's.
            ClickRow(window.g1, 1)
            window.SimpleButton2.PerformClick()
            Assert.Equal(Paid(30), window.fulltot.Text)
            Assert.Equal(1, New XPCollection(GetType(LinkPayment), Nothing).Count)
            ' The deleted link is no longer selected for a payment.
            user.OnForm(Of addPayment)(Sub(a) a.Close())
            window.SimpleButton3.PerformClick()
            Assert.Equal("Select a link to add a payment", user.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub DeletingASiteDeletesItsLinksAndPayments()
        ' The site is saved straight to the store and given to the window through theSite before
        ' Show, without the load dialog.
        Dim store As String = NewStore()
        Dim site As New SiteLinked
        site.Name = "My shop"
        site.URL = "www.myshop.example"
        site.Save()
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Using window As New frmManageLinks, user As New User
            window.theSite = site
            window.Show()
            AddLink(user, window, "Blog", "30", 10)
            ClickRow(window.g1, 0)
            ' File-dialog index 2 writes tab-separated text. It has a header row and one line per
            ' payment, each ending in CRLF. Dates use their default ToString format and the price
            ' uses currency format.
            user.OnFileDialog(Path.Combine(folder, "payments.txt"), 2)
            window.SimpleButton6.PerformClick()
            Assert.Equal("Payment Date" & vbTab & "Expires on" & vbTab & "Price" & vbCrLf &
                         Today.ToString() & vbTab & Today.AddDays(10).ToString() & vbTab & 30.0.ToString("C") & vbCrLf,
                         File.ReadAllText(Path.Combine(folder, "payments.txt")))
        End Using

        ' A fresh session reads the store file, so the counts come from what was saved.
        Session.DefaultSession = New Session(store)
        Using f As New frmLoadLinks, user As New User
            f.Show()
            Assert.Equal(1, CType(f.lbProj.Items(0), SiteLinked).Links.Count)
            ' Yes confirms the site delete. The empty collections that follow show its link and
            ' payment were removed with it.
            user.MessageAnswer = DialogResult.Yes
            f.lbProj.SelectedIndex = 0
            f.SimpleButton2.PerformClick()
            Assert.Equal(0, f.lbProj.Items.Count)
        End Using
        Session.DefaultSession = New Session(store)
        Assert.Equal(0, New XPCollection(GetType(PaidLink), Nothing).Count)
        Assert.Equal(0, New XPCollection(GetType(LinkPayment), Nothing).Count)
    End Sub
End Class
