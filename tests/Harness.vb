Imports System.Reflection
Imports System.Threading
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

''' <summary>
''' Starts the program once through its own entry point on a UI thread, with the first start
''' recorded 12 days back and an explorer first on PATH that logs what it is asked to open, and
''' drives it there.
''' </summary>
Friend Module Harness
    Private window As Main
    Private ReadOnly work As String = IO.Path.Combine(IO.Path.GetTempPath(), "pdf2html-tests")
    Friend ReadOnly explorerLog As String = IO.Path.Combine(work, "explorer.log")

    Function MainWindow() As Main
        If window IsNot Nothing Then Return window
        If IO.Directory.Exists(work) Then IO.Directory.Delete(work, True)
        IO.Directory.CreateDirectory(work)
        IO.File.WriteAllText(IO.Path.Combine(work, "explorer"), "#!/bin/sh" & vbLf & "echo ""$*"" >> """ & explorerLog & """" & vbLf)
        Process.Start("chmod", "+x """ & IO.Path.Combine(work, "explorer") & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", work & ":" & Environment.GetEnvironmentVariable("PATH"))
        My.Settings.firstStart = Now.AddDays(-12)
        Dim ui As New Thread(Sub() My.MyApplication.Main(New String() {})) With {.IsBackground = True}
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        For i As Integer = 1 To 300
            Thread.Sleep(100)
            window = Application.OpenForms.OfType(Of Main).FirstOrDefault(Function(f) f.Visible)
            If window IsNot Nothing Then Return window
        Next
        Throw New TimeoutException("The main window did not come up.")
    End Function

    ''' <summary>
    ''' Runs act on the UI thread. Each dialog it opens is answered in turn from answers: the text of
    ''' the button to press, or for an input box the text to type before OK. Returns the dialogs'
    ''' messages; a dialog left without an answer is cancelled and shows as "(unanswered)".
    ''' </summary>
    Function Run(ByVal act As Action, ByVal ParamArray answers() As String) As List(Of String)
        Dim seen As New List(Of String)
        Dim done As IAsyncResult = window.BeginInvoke(act)
        Dim deadline As Date = Now.AddSeconds(60)
        Do Until done.IsCompleted
            If Now > deadline Then Throw New TimeoutException(String.Join(" | ", seen))
            Thread.Sleep(150)
            window.Invoke(Sub() Answer(seen, answers))
        Loop
        window.EndInvoke(done)
        Return seen
    End Function

    Private Sub Answer(ByVal seen As List(Of String), ByVal answers() As String)
        Dim dialog As Form = Application.OpenForms.OfType(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing Then Exit Sub
        Dim text As FieldInfo = dialog.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        seen.Add(If(text IsNot Nothing, CStr(text.GetValue(dialog)), String.Join(vbLf, dialog.Controls.OfType(Of Label).Select(Function(l) l.Text))))
        Dim reply As String = If(seen.Count <= answers.Length, answers(seen.Count - 1), Nothing)
        Dim box As TextBox = dialog.Controls.OfType(Of TextBox).FirstOrDefault
        If box IsNot Nothing AndAlso reply IsNot Nothing Then
            box.Text = reply
            reply = "OK"
        End If
        Dim button As Button = dialog.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = reply)
        If button Is Nothing Then
            seen.Add("(unanswered)")
            dialog.DialogResult = DialogResult.Cancel
        Else
            button.PerformClick()
        End If
    End Sub

    ''' <summary>Calls one of Main's event handlers by name, on the UI thread (inside Run).</summary>
    Sub Handler(ByVal name As String, ByVal ParamArray args() As Object)
        GetType(Main).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(window, args)
    End Sub

    Sub Drop(ByVal ParamArray paths() As String)
        Handler("tlv_DragDrop", window.tlv, New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
    End Sub

    ''' <summary>What explorer was asked to open since the last call, a line each.</summary>
    Function Opened() As String()
        For i As Integer = 1 To 20
            If IO.File.Exists(explorerLog) Then Exit For
            Thread.Sleep(100)
        Next
        Thread.Sleep(300)
        If Not IO.File.Exists(explorerLog) Then Return New String() {}
        Dim lines() As String = IO.File.ReadAllLines(explorerLog)
        IO.File.Delete(explorerLog)
        Return lines
    End Function

    ''' <summary>A new empty folder.</summary>
    Function Folder() As String
        Folder = IO.Path.Combine(work, Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Folder)
    End Function

    ''' <summary>Writes a PDF with one page a text; a text's lines stand as lines on the page.</summary>
    Sub MakePdf(ByVal path As String, ByVal ParamArray pages() As String)
        Dim builder As New PdfDocumentBuilder
        Dim font As PdfDocumentBuilder.AddedFont = builder.AddStandard14Font(Standard14Font.Helvetica)
        For Each text As String In pages
            Dim page As PdfPageBuilder = builder.AddPage(UglyToad.PdfPig.Content.PageSize.A4)
            Dim y As Double = 700
            For Each line As String In text.Split(CChar(vbLf))
                page.AddText(line, 12, New PdfPoint(50, y), font)
                y -= 20
            Next
        Next
        IO.File.WriteAllBytes(path, builder.Build())
    End Sub

    ''' <summary>Starts stubs/update-server serving version on port, once it answers.</summary>
    Function UpdateServer(ByVal version As String, ByVal port As Integer) As Process
        Dim script As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/update-server")
        UpdateServer = Process.Start("sh", """" & script & """ " & version & " " & port)
        For i As Integer = 1 To 100
            Try
                Using web As New Net.WebClient
                    If web.DownloadString("http://127.0.0.1:" & port & "/version.txt").Trim = version Then Exit Function
                End Using
            Catch ex As Net.WebException
                Thread.Sleep(100)
            End Try
        Next
        Throw New TimeoutException("The update server did not answer.")
    End Function
End Module
