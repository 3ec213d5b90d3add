' The form lets a user collect PDF files in the list view tlv, choose where output goes, convert
' each file to an HTML page, and then open either the source or the result. The third cell of each
' row (SubItems(2)) is the shared state. It holds one of three status strings, or after a
' successful conversion the output file name, with the full output path kept in its Tag. AddFiles
' creates rows. bDo_Click checks the output folder, asks whether to redo converted rows, shows the
' trial prompts and calls Convert, which writes results back into those cells. Menus and shortcuts
' call the button handlers directly, and most handlers skip errors silently unless
' Declarer.startPath ends in "Debug".
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Runtime.InteropServices
Imports TSSIFL.Utility
Imports System.IO
Imports System.Security.Permissions

Partial Public Class Main
    ''' <summary>
    ''' Holds the answer to the "convert again" prompt in bDo_Click, and Convert reads it. It is Yes
    ''' by default, and only No makes Convert skip rows that already show an output name; Cancel
    ''' stops before Convert runs.
    ''' </summary>
    Private _convertAgain As MsgBoxResult
    Private Sub tlv_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tlv.MouseDoubleClick
        ' The Like pattern "*Debug" matches any start path ending in "Debug". Every other path
        ' turns on resume-next, so a failing statement is skipped and the handler carries on. The
        ' same guard opens most handlers below.
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        If tlv.SelectedItems.Count < 1 Then Exit Sub
        ' The row's main text is the full PDF path set by AddFiles, so a double-click opens the
        ' source PDF, not the output.
        If FileIO.FileSystem.FileExists(tlv.SelectedItems(0).Text) Then
            TFile.ExecFileFolder(tlv.SelectedItems(0).Text, AppWinStyle.NormalFocus)
        Else
            MsgBox("'" & tlv.SelectedItems(0).Text & "' no longer exists.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub tlv_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tlv.DragEnter
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Accepts every effect for any dragged data; only tlv_DragDrop and AddFiles filter what is
        ' kept.
        e.Effect = DragDropEffects.All
    End Sub

    Private Sub tlv_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tlv.DragDrop
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Only shell file drops are used; other dragged formats are ignored.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Holds full paths, which may include folders or non-PDF files; AddFiles drops those.
            Dim fn() As String = e.Data.GetData(DataFormats.FileDrop)
            AddFiles(fn)
        End If
    End Sub

    Private Sub tlv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tlv.SelectedIndexChanged
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' The two overlay buttons are placed only for a single selection; no selection or several
        ' selected rows hide both.
        If tlv.SelectedItems.Count = 1 Then

            Dim lvi As ListViewItem = tlv.SelectedItems.Item(0)
            bOpenPDF.Visible = True
            ' Puts bOpenPDF 21 pixels inside the right edge of the first column, on the selected
            ' row's Y offset, so it looks like an in-row button; for example tlv.Left 10 and a
            ' 300-pixel column give Left = 289.
            bOpenPDF.Left = tlv.Left + tlv.Columns.Item(0).Width - 21
            bOpenPDF.Top = tlv.Top + lvi.Position.Y
            bOpenPDF.BringToFront()

            ' These three strings mean no output exists yet, and any other text is an output name,
            ' so the result button is shown only then. bDo_Click and Convert test the same list,
            ' so a status text must be changed in all three places.
            If General.InStrings(lvi.SubItems(2).Text, {"Ready to Convert", "PDF Does Not Exist", "Need Password/Error Occurred"}) Then
                bOpenResult.Visible = False
            Else
                bOpenResult.Visible = True
                ' Aligns with the right edge of the third column (the sum of the first three
                ' widths minus 21), over the status cell.
                bOpenResult.Left = tlv.Left + tlv.Columns.Item(0).Width + tlv.Columns.Item(1).Width + tlv.Columns.Item(2).Width - 21
                bOpenResult.Top = tlv.Top + lvi.Position.Y
                bOpenResult.BringToFront()
            End If
        Else
            bOpenResult.Visible = False
            bOpenPDF.Visible = False
        End If
    End Sub

    Private Sub bOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOpen.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Dim fn() As String
        Dim objOFD As New System.Windows.Forms.OpenFileDialog
        objOFD.Filter = "Adobe PDF Files (*.pdf)|*.pdf"
        objOFD.Multiselect = True
        ' The dialog result is not checked; after Cancel, FileNames is an empty array and AddFiles
        ' returns at once on length 0.
        objOFD.ShowDialog()
        fn = objOFD.FileNames
        AddFiles(fn)
    End Sub

    Private Sub bDo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDo.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        If tlv.Items.Count < 1 Then
            MsgBox("No available PDF file for converting, please add some first.", MsgBoxStyle.Information)
            Exit Sub
        Else
            If rbCustomize.Checked Then
                If Not FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
                    MsgBox("The custom output path '" & tbPath.Text & "' does not exist, please correct it.", MsgBoxStyle.Information)
                    tbPath.Focus()
                    Exit Sub
                End If
            End If

            ' Reset on every run so that, when no row is converted yet, the flag is not No and
            ' Convert processes every listed PDF that still exists.
            _convertAgain = MsgBoxResult.Yes
            ' Stops at the first row showing an output name and asks once for the whole batch;
            ' Cancel leaves without converting, and Yes or No is kept for Convert.
            For Each lvi As ListViewItem In tlv.Items
                If Not General.InStrings(lvi.SubItems(2).Text, {"Ready to Convert", "PDF Does Not Exist", "Need Password/Error Occurred"}) Then
                    _convertAgain = MsgBox("Some files have already been converted successfully." & vbNewLine & vbNewLine & "Do you want to convert them again?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question)
                    If _convertAgain = MsgBoxResult.Cancel Then
                        Exit Sub
                    Else
                        Exit For
                    End If
                End If
            Next

            ' An empty licenseType means no registered license, so the trial checks run. At 30 or
            ' more used days the run stops after the prompt, whatever is answered. Under 30 the
            ' days left are shown (used_days 12 gives 18) and conversion goes on after any answer.
            If Declarer.licenseType.Length < 1 Then
                If Declarer.used_days >= 30 Then
                    If MsgBox("Dear user:" & vbNewLine & vbNewLine & "You are currently using the 30 days trial version, and it has expired!" & vbNewLine & vbNewLine & "Do you want to purchase a license now?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                        ' Reuses the license menu handler with the buy item to open the order
                        ' page.
                        cmsLicense_ItemClicked(Me, New System.Windows.Forms.ToolStripItemClickedEventArgs(Me.tsmiLBuy))
                    End If
                    Exit Sub
                Else
                    Select Case MsgBox("Dear user:" & vbNewLine & vbNewLine & "You are currently using the 30 days trial version, and it has only " & (30 - Declarer.used_days).ToString & " day(s) left!" & vbNewLine & vbNewLine & "Do you want to purchase a license now?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel)
                        Case MsgBoxResult.Yes
                            cmsLicense_ItemClicked(Me, New System.Windows.Forms.ToolStripItemClickedEventArgs(Me.tsmiLBuy))
                    End Select
                End If
            End If

            ' Reached only for a licensed user or a trial under 30 days.
            Convert()
        End If
    End Sub

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' The desktop is the default output folder, used only when rbCustomize is chosen.
        tbPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        If Declarer.licenseType.Length > 0 Then
            ' "SG" shows Single and any other non-empty value shows Team; cmsLicense_ItemClicked
            ' rebuilds the same title after a key is registered.
            Me.Text = "PDF to HTML (" & IIf(Declarer.licenseType = "SG", "Single", "Team").ToString & " License)"
        Else
            Me.Text = "PDF to HTML (30 Days Trial Version, " & (30 - Declarer.used_days).ToString & " Day(s) Left)"
        End If
    End Sub

    Private Sub rbCustomize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCustomize.CheckedChanged
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        If rbCustomize.Checked Then tbPath.Focus()
    End Sub

    Private Sub bSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSel.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Choosing a folder implies the custom output option, so the radio button is switched
        ' before the dialog opens.
        rbCustomize.Checked = True
        Dim objFBD As New Windows.Forms.FolderBrowserDialog
        objFBD.Description = "Select Output Folder"
        objFBD.ShowDialog()
        ' An empty SelectedPath, as after a cancelled dialog with nothing preselected, leaves the
        ' current path unchanged.
        If objFBD.SelectedPath.Length < 1 Then Exit Sub
        tbPath.Text = objFBD.SelectedPath
    End Sub

    Private Sub bView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bView.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        If FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
            ' Opens the folder in Explorer; the quotes keep a path with spaces as one argument.
            Shell("explorer """ & tbPath.Text & """", AppWinStyle.NormalFocus)
        Else
            MsgBox("'" & tbPath.Text & "' does not exist, please correct it.", MsgBoxStyle.Information)
            tbPath.Focus()
        End If
    End Sub

    Private Sub tbPath_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPath.GotFocus
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Any focus on the path box, including the Focus calls in bDo_Click and bView_Click,
        ' selects the custom output option.
        rbCustomize.Checked = True
    End Sub

    ''' <summary>
    ''' Converts rows in list order and updates each status cell, then offers to open all outputs.
    ''' It has no resume-next guard; failures for one file are caught by the Try block below, so the
    ''' loop continues with the next row.
    ''' </summary>
    Private Sub Convert()
        Dim fi As IO.FileInfo
        Dim fn As String
        fn = String.Empty
        For Each lvi As ListViewItem In tlv.Items
            ' A PDF deleted since it was listed gets the red missing status and is skipped.
            If Not FileIO.FileSystem.FileExists(lvi.Text) Then
                lvi.SubItems(2).Text = "PDF Does Not Exist"
                lvi.SubItems(2).ForeColor = Color.Red
            Else
                ' A row is converted when it has no output yet, or when the user did not answer
                ' No; the stored answer only matters for rows that already show an output name.
                If General.InStrings(lvi.SubItems(2).Text, {"Ready to Convert", "PDF Does Not Exist", "Need Password/Error Occurred"}) OrElse _convertAgain <> MsgBoxResult.No Then
                    fi = New FileInfo(lvi.Text)
                    Dim pureASCII As Boolean = True
                    ' Any character with code above 128, or code 0, counts as non-ASCII. Such a
                    ' file is written as output.html, and the numbering below keeps several of
                    ' them apart.
                    For Each chr As Char In fi.Name
                        If AscW(chr) > 128 Or AscW(chr) < 1 Then
                            pureASCII = False
                            Exit For
                        End If
                    Next
                    If pureASCII Then
                        ' Drops the last four characters, which AddFiles ensured are ".pdf";
                        ' "report.pdf" becomes "report.html".
                        fn = fi.Name.Substring(0, fi.Name.Length - 4) & ".html"
                    Else
                        fn = "output.html"
                    End If

                    ' Output goes beside the source when rbSame is checked; otherwise it goes into
                    ' tbPath, whose existence bDo_Click checked when rbCustomize is on.
                    If rbSame.Checked Then
                        fn = fi.DirectoryName & "\" & fn
                    Else
                        fn = tbPath.Text & "\" & fn
                    End If

                    ' An existing output is not overwritten while a free name remains. The first
                    ' unused name from name-0.html to name-9999.html is taken; with report.html
                    ' and report-0.html present, report-1.html is used. If all 10000 exist, fn
                    ' stays on the existing file.
                    If FileIO.FileSystem.FileExists(fn) Then
                        ' Strips the five characters of ".html" so the number goes before the
                        ' extension.
                        Dim fnWithoutExt As String = fn.Substring(0, fn.Length - 5)
                        For i As Integer = 0 To 9999
                            If Not FileIO.FileSystem.FileExists(fnWithoutExt & "-" & i.ToString & ".html") Then
                                fn = fnWithoutExt & "-" & i.ToString & ".html"
                                Exit For
                            End If
                        Next
                    End If

                    ' Disables the form and shows the label for each file; AfterPrompt re-enables
                    ' it only once, after the loop.
                    WaitPrompt("Converting now, please wait...")
                    Try
                        SelfService.PDF_to_HTML_VB6(lvi.Text, fn)

                        ' Success is judged by the output file existing afterwards. The Tag keeps
                        ' the full path so the open actions need not rebuild it from the displayed
                        ' name.
                        If FileIO.FileSystem.FileExists(fn) Then
                            lvi.SubItems(2).Text = New FileInfo(fn).Name
                            lvi.SubItems(2).Tag = fn
                            lvi.SubItems(2).ForeColor = Color.Blue
                        Else
                            lvi.SubItems(2).Text = "Need Password/Error Occurred"
                            lvi.SubItems(2).ForeColor = Color.Red
                            ' Clearing the Tag stops the open actions from reaching the output of
                            ' an earlier run.
                            lvi.SubItems(2).Tag = Nothing
                        End If
                    Catch ex As Exception
                        lvi.SubItems(2).Text = "Need Password/Error Occurred"
                        lvi.SubItems(2).ForeColor = Color.Red
                        lvi.SubItems(2).Tag = Nothing
                    End Try
                End If
            End If
        Next
        AfterPrompt()
        If MsgBox("The conversion is complete!" & vbNewLine & "Do you want to view the output file(s) now?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            For Each lvi As ListViewItem In tlv.Items
                ' Opens every row whose stored output still exists, including outputs from earlier
                ' runs that were not converted again.
                If Not lvi.SubItems(2).Tag Is Nothing AndAlso FileIO.FileSystem.FileExists(lvi.SubItems(2).Tag.ToString) Then TFile.ExecFileFolder(lvi.SubItems(2).Tag.ToString, AppWinStyle.NormalFocus)
            Next
        End If
    End Sub

    Private Sub bRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemove.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Set only when at least one row was selected, so an empty selection produces the message.
        Dim b As Boolean
        For Each lvi As ListViewItem In tlv.SelectedItems
            lvi.Remove()
            b = True
        Next
        If Not b Then
            MsgBox("No available item for removing or you have not selected any item.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub WaitPrompt(ByVal prompt As String)
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        With Me
            .Enabled = False
            .lProgress.Visible = True
            .lProgress.Text = prompt
            ' Centres the label in the client area; a 600 by 400 client and a 200 by 20 label give
            ' (200, 190).
            .lProgress.Location = New Point((.ClientSize.Width - .lProgress.Width) / 2, (.ClientSize.Height - .lProgress.Height) / 2)
            .lProgress.BringToFront()
            ' Convert runs on the UI thread, so without an immediate repaint the label would not
            ' appear until the work ends.
            .Refresh()
        End With
    End Sub

    Private Sub AfterPrompt()
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        With Me
            .lProgress.Visible = False
            ' Must follow each WaitPrompt, or the form stays disabled.
            .Enabled = True
        End With
    End Sub

    Private Sub bOpenResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOpenResult.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Only a row converted successfully has a Tag; otherwise the click does nothing.
        If Not tlv.SelectedItems(0).SubItems(2).Tag Is Nothing Then
            If FileIO.FileSystem.FileExists(tlv.SelectedItems(0).SubItems(2).Tag.ToString) Then
                TFile.ExecFileFolder(tlv.SelectedItems(0).SubItems(2).Tag.ToString, AppWinStyle.NormalFocus)
            Else
                MsgBox("'" & tlv.SelectedItems(0).SubItems(2).Tag.ToString & "' no longer exists.", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub bOpenPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOpenPDF.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        If FileIO.FileSystem.FileExists(tlv.SelectedItems(0).Text) Then
            TFile.ExecFileFolder(tlv.SelectedItems(0).Text, AppWinStyle.NormalFocus)
        Else
            MsgBox("'" & tlv.SelectedItems(0).Text & "' no longer exists.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub bEmpty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bEmpty.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' The overlay buttons are hidden too, since they would otherwise stay at the position of a
        ' row that no longer exists.
        tlv.Items.Clear()
        bOpenResult.Visible = False
        bOpenPDF.Visible = False
    End Sub

    Private Sub bViewOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bViewOutput.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Dim b As Boolean
        ' Opens the output of each selected row that still exists; b is set only when at least one
        ' was opened.
        For Each lvi As ListViewItem In tlv.SelectedItems
            If Not lvi.SubItems(2).Tag Is Nothing AndAlso FileIO.FileSystem.FileExists(lvi.SubItems(2).Tag.ToString) Then
                TFile.ExecFileFolder(lvi.SubItems(2).Tag.ToString, AppWinStyle.NormalFocus)
                b = True
            End If
        Next
        If Not b Then MsgBox("No available converted item for viewing or you have not selected any converted item.", MsgBoxStyle.Information)
    End Sub

    Private Sub cms_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cms.ItemClicked
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Hides the menu before acting, so dialogs opened by the chosen item are not covered by
        ' it.
        cms.Visible = False
        ' Items are matched by their designer Name, so renaming a menu item silently disables its
        ' case.
        Select Case e.ClickedItem.Name
            Case "tsmiAdd"
                bOpen_Click(Me, New System.EventArgs)
            Case "tsmiRemove"
                bRemove_Click(Me, New System.EventArgs)
            Case "tsmiEmpty"
                bEmpty_Click(Me, New System.EventArgs)
            Case "tsmiPDF"
                Dim b As Boolean
                For Each lvi As ListViewItem In tlv.SelectedItems
                    If FileIO.FileSystem.FileExists(lvi.Text) Then
                        TFile.ExecFileFolder(lvi.Text, AppWinStyle.NormalFocus)
                        b = True
                    End If
                Next
                If Not b Then MsgBox("No available PDF file for viewing or you have not selected any item.", MsgBoxStyle.Information)
            Case "tsmiOutput"
                bViewOutput_Click(Me, New System.EventArgs)
        End Select
    End Sub

    Private Sub Me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete is ignored while the path box is active, so the key edits text instead of
                ' removing rows.
                If ActiveControl.Name <> "tbPath" Then bRemove_Click(Me, New System.EventArgs)
            Case Keys.F5
                bDo_Click(Me, New System.EventArgs)
        End Select
        ' Ctrl keys are checked after the plain ones, so Ctrl+Delete or Ctrl+F5 still run the
        ' plain Delete or F5 actions above.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.O
                    bOpen_Click(Me, New System.EventArgs)
                Case Keys.E
                    bEmpty_Click(Me, New System.EventArgs)
                Case Keys.W
                    bViewOutput_Click(Me, New System.EventArgs)
            End Select
        End If
    End Sub

    Private Sub bHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bHelp.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Opens the menu from the button's lower-right corner.
        cmsHelp.Show(bHelp, bHelp.Width, bHelp.Height)
    End Sub

    Private Sub cmsHelp_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmsHelp.ItemClicked
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        cmsHelp.Visible = False
        Select Case e.ClickedItem.Name
            Case "tsmiHHelp"
                ' A web address passed to explorer opens in the default browser.
                Shell("explorer ""http://www.convertersoft.example/pdf-to-html/help.htm""", AppWinStyle.NormalFocus)
            Case "tsmiHRecommend"
                ' %0A is the encoded line break the mail client turns into new lines in the body.
                System.Diagnostics.Process.Start("mailto:?subject=Recommend software - PDF to HTML: Converts PDF to HTML Web Pages in Batch Mode (from '" & "your name here" & "')&body=" & _
                                                 "Hi," & "%0A" & _
                                                 "%0A" & _
                                                 "I'm using PDF to HTML, it is used to quickly convert PDF files to HTML web pages in batch mode, works without Adobe Acrobat or Adobe Reader, and has friendly interface, small size, accurate and fast conversion ability." & "%0A" & _
                                                 "%0A" & _
                                                 "You should have a test!" & "%0A" & _
                                                 "%0A" & _
                                                 "Official website: http://www.convertersoft.example/pdf-to-html/" & "%0A" & _
                                                 "Direct download: http://www.convertersoft.example/files/pdf-to-html.zip")
            Case "tsmiHSupport"
                System.Diagnostics.Process.Start("mailto:support@convertersoft.example?subject=Support request for PDF to HTML&body=Hi," & _
                                               " I have several questions about using PDF to HTML as below, and want to get your support as soon as possible, thank you.")
            Case "tsmiHHome"
                Shell("explorer ""http://www.convertersoft.example/pdf-to-html/""", AppWinStyle.NormalFocus)
            Case "tsmiHPH"
                Shell("explorer ""http://www.convertersoft.example/""", AppWinStyle.NormalFocus)
            Case "tsmiHTSSI"
                Shell("explorer ""http://www.softhouse.example/""", AppWinStyle.NormalFocus)
            Case "tsmiHLatest"
                ' The check runs synchronously between WaitPrompt and AfterPrompt, and the form
                ' stays disabled until it returns.
                WaitPrompt("Checking the latest version, please wait...")
                SelfService.CheckLatestVer(False)
                AfterPrompt()
            Case "tsmiHFB"
                Shell("explorer ""http://www.facebook.com/pages/ExampleSoft/000000000000000""", AppWinStyle.NormalFocus)
            Case "tsmiHTwitter"
                Shell("explorer ""https://twitter.com/ExampleSoft""", AppWinStyle.NormalFocus)
            Case "tsmiHGP"
                Shell("explorer ""https://plus.google.com/000000000000000000000""", AppWinStyle.NormalFocus)
            Case "tsmiHAbout"
                About.ShowDialog()
        End Select
    End Sub

    Private Sub Me_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Shell("explorer ""http://www.convertersoft.example/pdf-to-html/help.htm""", AppWinStyle.NormalFocus)
    End Sub

    Private Sub bLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bLicense.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        cmsLicense.Show(bLicense, bLicense.Width, bLicense.Height)
    End Sub

    Private Sub cmsLicense_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmsLicense.ItemClicked
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        cmsLicense.Visible = False
        Select Case e.ClickedItem.Name
            Case "tsmiLBuy"
                Shell("explorer ""http://www.convertersoft.example/order.htm""", AppWinStyle.NormalFocus)

            Case "tsmiLInput"
                Dim key As String
                ' Repeats until VerifyKey accepts the trimmed key; an empty entry or a cancelled
                ' box, which returns an empty string, leaves without changing anything. The code
                ' after the loop reads Declarer.licenseType to choose the name prompt and the
                ' title.
                While True
                    key = String.Empty
                    key = InputBox("If you have purchased a license, please input or paste the license key EXACTLY as shown in the license email.").Trim
                    If key.Length < 1 Then Exit Sub
                    If SelfService.VerifyKey(key, Declarer.licenseType) Then
                        Exit While
                    Else
                        MsgBox("Please input the correct license key.", MsgBoxStyle.Exclamation)
                    End If
                End While
                ' The key is set before the name is asked, but nothing is persisted until
                ' My.Settings.Save below.
                My.Settings.key = key
                ' Asks for a personal name for "SG" and a team name otherwise, then a matching
                ' confirmation. An empty first entry just asks again, so the loop ends only with a
                ' confirmed non-empty name.
                While True
                    If Declarer.licenseType = "SG" Then
                        My.Settings.user = InputBox("Please input your name:").Trim
                    Else
                        My.Settings.user = InputBox("Please input your organization/team name:").Trim
                    End If
                    If My.Settings.user.Length >= 1 Then
                        If My.Settings.user <> InputBox("Please input the name again (for confirmation):").Trim Then
                            MsgBox("Names do not match.", MsgBoxStyle.Information)
                        Else
                            Exit While
                        End If
                    End If
                End While

                ' Persists both the key and the user name in one save.
                My.Settings.Save()

                Me.Text = "PDF to HTML (" & IIf(Declarer.licenseType = "SG", "Single", "Team").ToString & " License)"
                MsgBox("Congratulation! Registered license successfully, thank you for your support!", MsgBoxStyle.Information)

            Case "tsmiLRetrieve"
                System.Diagnostics.Process.Start("mailto:support@convertersoft.example?subject=License key request for PDF to HTML&body=Hi, I am a paid user and lost the license key, some important information for identification as below:" & "%0A" & _
                                                 "%0A" & _
                                                 "Order/Transaction ID:" & "%0A" & _
                                                 "Version:" & "%0A" & _
                                                 "Name:" & "%0A" & _
                                                 "Company:" & "%0A" & _
                                                 "Address:" & "%0A" & _
                                                 "Phone No.:" & "%0A" & _
                                                 "Other useful information:" & "%0A" & _
                                                 "%0A" & _
                                                 "Please verify them and send the license key to me a.s.a.p, thank you.")
        End Select
    End Sub

    ''' <summary>
    ''' Adds only existing files whose path ends in ".pdf" in any case. A path already listed,
    ''' compared without case, is skipped with one message each. Each new row gets three cells: the
    ''' full path, the size in KB and the ready status read by bDo_Click and Convert.
    ''' </summary>
    Private Sub AddFiles(ByRef fn() As String)
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        If fn.Length < 1 Then Exit Sub
        For Each s As String In fn
            If Not IO.File.Exists(s) Then Continue For
            ' Requiring at least five characters keeps the four-character Substring valid and
            ' leaves a name before the extension.
            If s.Length >= 5 AndAlso s.Substring(s.Length - 4).ToLower = ".pdf" Then
                Dim alreadyListed As Boolean = False
                For Each existing As ListViewItem In tlv.Items
                    If s.ToLower = existing.Text.ToLower Then
                        MsgBox("'" & s & "' already exists, it will be skipped.", MsgBoxStyle.Information)
                        alreadyListed = True
                        Exit For
                    End If
                Next
                If alreadyListed Then Continue For
                Dim fi As New IO.FileInfo(s)
                Dim lvi As ListViewItem = tlv.Items.Add(fi.FullName)
                ' Lets each cell keep its own colour, so Convert can colour only the status cell.
                lvi.UseItemStyleForSubItems = False
                ' Size in whole KB with Math.Round's default half-to-even rounding: 1,536,000
                ' bytes gives 1500 KB, and 2560 bytes gives 2.5, which rounds to 2 KB.
                lvi.SubItems.Add(CStr(Math.Round(fi.Length / 1024)) & " KB")
                lvi.SubItems.Add("Ready to Convert")
            End If
        Next
        ' Selecting the first row fires tlv_SelectedIndexChanged, which places the overlay
        ' buttons, and the focus call gives the list the keyboard.
        If tlv.Items.Count > 0 Then
            tlv.Items(0).Selected = True
            tlv.Focus()
        End If
    End Sub
End Class
