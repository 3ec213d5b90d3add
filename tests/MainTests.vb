Imports System.Drawing
Imports System.IO
Imports System.Reflection

''' <summary>
''' xUnit builds a new instance for every test, but all of them share the one window from
''' MainWindow, so rows, options and path text left by one test reach the next unless reset here or
''' restored in Finally.
''' </summary>
Public Class MainTests
    Private ReadOnly w As Main = MainWindow()
    ''' <summary>
    ''' Each test gets its own new empty folder, so names like a.pdf never collide between tests.
    ''' </summary>
    Private ReadOnly dir As String = Folder()

    Public Sub New()
        ' Empties the list and selects the same-folder output option on the UI thread, then
        ' deletes the explorer log so Opened reports only what this test causes.
        Run(Sub()
                w.tlv.Items.Clear()
                w.rbSame.Checked = True
            End Sub)
        File.Delete(explorerLog)
    End Sub

    Private Function Rows() As String()
        ' Flattens each row to "path | size | result" from the text and the next two sub-items, so
        ' one Assert.Equal checks the whole list.
        Return w.tlv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " | " & i.SubItems(1).Text & " | " & i.SubItems(2).Text).ToArray
    End Function

    <Fact>
    Public Sub StartShowsTrialTitleListAndDesktop()
        Run(Sub()
                ' The harness records the first start 12 days back, so the 30-day trial shows 30 -
                ' 12 = 18 days left.
                Assert.Equal("PDF to HTML (30 Days Trial Version, 18 Day(s) Left)", w.Text)
                Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), w.tbPath.Text)
                Assert.Equal({"PDF File", "Size", "Result"}, w.tlv.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
            End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFilesListOnlyExistingPdfsOnce()
        ' A 1536-byte file of zeros: it is listed although it is no real PDF, and its 1.5 KB shows
        ' as 2 KB in the expected row.
        File.WriteAllBytes(dir & "/a.PDF", New Byte(1535) {})
        MakePdf(dir & "/b.pdf", "b")
        File.WriteAllText(dir & "/c.txt", "c")
        ' Of the five drops, only the second a.PDF raises a message, which "OK" answers; c.txt and
        ' the missing gone.pdf are passed over silently, and the upper-case .PDF extension is
        ' accepted.
        Dim messages = Run(Sub() Drop(dir & "/a.PDF", dir & "/c.txt", dir & "/gone.pdf", dir & "/b.pdf", dir & "/a.PDF"), "OK")
        Assert.Equal({"'" & dir & "/a.PDF' already exists, it will be skipped."}, messages)
        Run(Sub()
                Assert.Equal({dir & "/a.PDF | 2 KB | Ready to Convert", dir & "/b.pdf | 1 KB | Ready to Convert"}, Rows)
                ' After a drop the first row is selected and the open-PDF button appears; the
                ' open-result button stays hidden because nothing has been converted yet.
                Assert.True(w.tlv.Items(0).Selected)
                Assert.True(w.bOpenPDF.Visible)
                Assert.False(w.bOpenResult.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesSelectedRowsButNotInThePathBox()
        MakePdf(dir & "/a.pdf", "a")
        MakePdf(dir & "/b.pdf", "b")
        Run(Sub() Drop(dir & "/a.pdf", dir & "/b.pdf"))
        Run(Sub()
                ' Delete with the path box focused must leave the rows alone. With the list
                ' focused it removes the selected row, here a.pdf, which the drop selected.
                w.ActiveControl = w.tbPath
                Handler("Me_KeyUp", w, New KeyEventArgs(Keys.Delete))
                Assert.Equal(2, w.tlv.Items.Count)
                w.ActiveControl = w.tlv
                Handler("Me_KeyUp", w, New KeyEventArgs(Keys.Delete))
                Assert.Equal({dir & "/b.pdf"}, w.tlv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            End Sub)
        ' The remaining row is not selected after the deletion, so Remove shows its warning, and
        ' "OK" closes it.
        Dim messages = Run(Sub() w.bRemove.PerformClick(), "OK")
        Assert.Equal({"No available item for removing or you have not selected any item."}, messages)
    End Sub

    <Fact>
    Public Sub CtrlEEmptiesTheList()
        MakePdf(dir & "/a.pdf", "a")
        Run(Sub() Drop(dir & "/a.pdf"))
        Run(Sub()
                ' Ctrl+E clears every row and hides the open-PDF button along with them.
                Handler("Me_KeyUp", w, New KeyEventArgs(Keys.Control Or Keys.E))
                Assert.Equal(0, w.tlv.Items.Count)
                Assert.False(w.bOpenPDF.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ConvertAllWritesHtmlBesideTheSourceAndNumbersItAgain()
        ' Report.pdf has two pages, and its first line contains angle brackets to test HTML
        ' encoding; Résumé.pdf has a non-ASCII name.
        MakePdf(dir & "/Report.pdf", "First page <one>" & vbLf & "line two", "Second page")
        MakePdf(dir & "/Résumé.pdf", "Curriculum")
        Run(Sub() Drop(dir & "/Report.pdf", dir & "/Résumé.pdf"))
        ' "No" answers the trial reminder (messages(0)); "Yes" answers the completion box, and
        ' that opens both output files in explorer.
        Dim messages = Run(Sub() w.bDo.PerformClick(), "No", "Yes")
        Assert.Contains("it has only 18 day(s) left!", messages(0))
        Assert.StartsWith("The conversion is complete!", messages(1))
        Dim html As String = File.ReadAllText(dir & "/Report.html")
        Assert.Contains("<title>Report.pdf</title>", html)
        ' Lines from one page end in <br> plus Environment.NewLine from AppendLine, and < and >
        ' come out encoded.
        Assert.Contains("First page &lt;one&gt;<br>" & Environment.NewLine & "line two<br>", html)
        Assert.Contains("Second page", html)
        ' The non-ASCII source name is written as output.html rather than as Résumé.html.
        Assert.Contains("Curriculum", File.ReadAllText(dir & "/output.html"))
        ' Sorted ordinally, so the check does not depend on which file explorer was asked to open
        ' first.
        Assert.Equal({dir & "\Report.html", dir & "\output.html"}, Opened.OrderBy(Function(l) l, StringComparer.Ordinal))
        Run(Sub()
                Assert.Equal({dir & "/Report.pdf | 1 KB | Report.html", dir & "/Résumé.pdf | 1 KB | output.html"}, Rows)
                ' A successful result cell shows the output file name in blue.
                Assert.Equal(Color.Blue, w.tlv.Items(0).SubItems(2).ForeColor)
            End Sub)

        ' F5 converts again. "Yes" accepts the already-converted prompt, "No" skips the trial
        ' reminder and "No" declines opening the results; because Report.html exists, the new
        ' output becomes Report-0.html.
        messages = Run(Sub() Handler("Me_KeyUp", w, New KeyEventArgs(Keys.F5)), "Yes", "No", "No")
        Assert.StartsWith("Some files have already been converted successfully.", messages(0))
        Assert.True(File.Exists(dir & "/Report-0.html"))
        Run(Sub() Assert.Equal("Report-0.html", w.tlv.Items(0).SubItems(2).Text))
    End Sub

    <Fact>
    Public Sub ConvertAllMarksDamagedAndMissingPdfsRed()
        ' The file has a PDF header but nothing readable after it, so opening it throws. gone.pdf
        ' is listed and then deleted, so the conversion finds it missing.
        File.WriteAllText(dir & "/damaged.pdf", "%PDF-1.4 not really")
        MakePdf(dir & "/gone.pdf", "gone")
        Run(Sub() Drop(dir & "/damaged.pdf", dir & "/gone.pdf"))
        File.Delete(dir & "/gone.pdf")
        ' The two "No" answers go to the trial reminder and the completion box.
        Run(Sub() w.bDo.PerformClick(), "No", "No")
        Assert.False(File.Exists(dir & "/damaged.html"))
        Run(Sub()
                ' Each failure has its own result text, and both are shown in red.
                Assert.Equal({"Need Password/Error Occurred", "PDF Does Not Exist"}, w.tlv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
                Assert.Equal(Color.Red, w.tlv.Items(0).SubItems(2).ForeColor)
                Assert.Equal(Color.Red, w.tlv.Items(1).SubItems(2).ForeColor)
            End Sub)
    End Sub

    <Fact>
    Public Sub CustomOutputFolderMustExistAndReceivesTheHtml()
        ' Saved so Finally can restore the shared path box for the tests that follow.
        Dim desktop As String = w.tbPath.Text
        Dim target As String = Folder()
        MakePdf(dir & "/a.pdf", "a")
        Try
            Run(Sub()
                    Drop(dir & "/a.pdf")
                    w.rbCustomize.Checked = True
                    w.tbPath.Text = target & "/missing"
                End Sub)
            ' A custom path that does not exist stops the run with one warning; once it points at
            ' a real folder, the HTML goes there and not beside the source.
            Dim messages = Run(Sub() w.bDo.PerformClick(), "OK")
            Assert.Equal({"The custom output path '" & target & "/missing' does not exist, please correct it."}, messages)
            Run(Sub() w.tbPath.Text = target)
            Run(Sub() w.bDo.PerformClick(), "No", "No")
            Assert.True(File.Exists(target & "/a.html"))
            Assert.False(File.Exists(dir & "/a.html"))
        Finally
            Run(Sub() w.tbPath.Text = desktop)
        End Try
    End Sub

    <Fact>
    Public Sub ViewFolderOpensAnExistingOutputFolderOnly()
        Dim desktop As String = w.tbPath.Text
        Try
            Run(Sub()
                    w.tbPath.Text = dir
                    w.bView.PerformClick()
                End Sub)
            ' An existing folder is passed to explorer unchanged; a missing one only produces the
            ' warning.
            Assert.Equal({dir}, Opened)
            Dim messages = Run(Sub()
                                   w.tbPath.Text = dir & "/missing"
                                   w.bView.PerformClick()
                               End Sub, "OK")
            Assert.Equal({"'" & dir & "/missing' does not exist, please correct it."}, messages)
        Finally
            Run(Sub() w.tbPath.Text = desktop)
        End Try
    End Sub

    <Fact>
    Public Sub ViewPdfFilesHandsTheSelectedPdfToExplorer()
        MakePdf(dir & "/a.pdf", "a")
        Run(Sub()
                Drop(dir & "/a.pdf")
                ' Calls the context-menu handler directly with the PDF item as the clicked item;
                ' it opens the selected row, the first one after the drop.
                Handler("cms_ItemClicked", w.cms, New ToolStripItemClickedEventArgs(w.tsmiPDF))
            End Sub)
        Assert.Equal({dir & "/a.pdf"}, Opened)
    End Sub

    <Fact>
    Public Sub HelpMenuOpensOnlineHelpAndAbout()
        Run(Sub() Handler("cmsHelp_ItemClicked", w.cmsHelp, New ToolStripItemClickedEventArgs(w.tsmiHHelp)))
        ' The help item opens the online help page; About is a modal form, and Answer reads its
        ' label text because it has no msgbox_text field.
        Assert.Equal({"http://www.convertersoft.example/pdf-to-html/help.htm"}, Opened)
        Dim messages = Run(Sub() Handler("cmsHelp_ItemClicked", w.cmsHelp, New ToolStripItemClickedEventArgs(w.tsmiHAbout)), "OK")
        Assert.Equal({"PDF to HTML" & vbNewLine & "Version 1.0.0.0"}, messages)
    End Sub

    <Fact>
    Public Sub MadeUpKeyIsRefusedAndAskedAgainUntilEmpty()
        ' "MADE-UP-KEY" goes into the first input box, "OK" closes the refusal, and "" typed into
        ' the second box ends the loop, so three dialogs appear.
        Dim messages = Run(Sub() Handler("cmsLicense_ItemClicked", w.cmsLicense, New ToolStripItemClickedEventArgs(w.tsmiLInput)), "MADE-UP-KEY", "OK", "")
        Assert.Equal(3, messages.Count)
        Assert.StartsWith("If you have purchased a license", messages(0))
        Assert.Equal("Please input the correct license key.", messages(1))
        Assert.Equal(messages(0), messages(2))
        ' The refused key leaves the licence type and the saved key empty, so the title still
        ' shows the trial.
        Assert.Equal("", Declarer.licenseType)
        Assert.Equal("", My.Settings.key)
        Run(Sub() Assert.Equal("PDF to HTML (30 Days Trial Version, 18 Day(s) Left)", w.Text))
    End Sub

    <Fact>
    Public Sub ExpiredTrialConvertsNothingAndOffersPurchase()
        MakePdf(dir & "/a.pdf", "a")
        Try
            ' With 30 days used the trial is over: converting shows only the expiry box, "Yes"
            ' opens the order page and no HTML is written. Finally goes back to 12 so later tests
            ' still see 18 days left.
            Restart(30)
            Dim messages = Run(Sub()
                                   Drop(dir & "/a.pdf")
                                   w.bDo.PerformClick()
                               End Sub, "Yes")
            Assert.Contains("trial version, and it has expired!", messages.Single)
            Assert.Equal({"http://www.convertersoft.example/order.htm"}, Opened)
            Assert.False(File.Exists(dir & "/a.html"))
        Finally
            Restart(12)
        End Try
    End Sub

    ''' <summary>Runs the program's start-up again with its first start recorded daysBack days ago.</summary>
    Private Sub Restart(ByVal daysBack As Integer)
        My.Settings.firstStart = Now.AddDays(-daysBack)
        ' Invokes the private Startup handler by reflection with null sender and arguments, which
        ' checks the key again and recomputes used_days; firstStart is already set, so it is kept.
        GetType(My.MyApplication).GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(My.Application, {Nothing, Nothing})
    End Sub

    <Fact>
    Public Sub CheckLatestVersionTellsNewerSameOrFailed()
        Dim check As Action = Sub() Handler("cmsHelp_ItemClicked", w.cmsHelp, New ToolStripItemClickedEventArgs(w.tsmiHLatest))
        ' One server reports 99.0 and the other the running version, so the check finds first a
        ' newer version and then an equal one.
        Using newer As Process = UpdateServer("99.0", 8766), same As Process = UpdateServer(My.Application.Info.Version.ToString, 8767)
            Try
                My.Settings("updateUrl") = "http://127.0.0.1:8766/version.txt"
                Assert.StartsWith("A newer version (99.0) of PDF to HTML is available.", Run(check, "Yes").Single)
                Assert.Equal({"http://www.convertersoft.example/pdf-to-html/"}, Opened)
                My.Settings("updateUrl") = "http://127.0.0.1:8767/version.txt"
                ' An equal version is not greater, and this menu-driven check still reports being
                ' up to date.
                Assert.Equal({"You are using the latest version of PDF to HTML."}, Run(check, "OK"))
                My.Settings("updateUrl") = "http://127.0.0.1:1/version.txt"
                ' Port 1 is expected to refuse the connection, so the download throws and the
                ' failure message appears.
                Assert.Equal({"Failed to check the latest version, please try again later."}, Run(check, "OK"))
            Finally
                ' The servers are killed in Finally so their ports are freed even when an
                ' assertion fails.
                newer.Kill()
                same.Kill()
            End Try
        End Using
    End Sub
End Class
