Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.DocumentLayoutAnalysis.TextExtractor

Public Module SelfService
    ''' <summary>
    ''' Writes the PDF at fpi as one HTML page at fpo: each page's text in reading order, line by
    ''' line. A PDF that cannot be read (damaged, or protected by a password) throws and nothing is
    ''' written.
    ''' </summary>
    Public Sub PDF_to_HTML_VB6(ByVal fpi As String, ByVal fpo As String)
        Dim html As New Text.StringBuilder
        html.AppendLine("<!DOCTYPE html>")
        html.AppendLine("<html><head><meta charset=""utf-8""><title>" & Net.WebUtility.HtmlEncode(IO.Path.GetFileName(fpi)) & "</title></head><body>")
        Using pdf As PdfDocument = PdfDocument.Open(fpi)
            For Each page As Content.Page In pdf.GetPages()
                html.AppendLine("<div class=""page"">")
                For Each line As String In ContentOrderTextExtractor.GetText(page).Split({vbCrLf, vbLf}, StringSplitOptions.None)
                    html.AppendLine(Net.WebUtility.HtmlEncode(line) & "<br>")
                Next
                html.AppendLine("</div>")
            Next
        End Using
        html.AppendLine("</body></html>")
        IO.File.WriteAllText(fpo, html.ToString, Text.Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' The licence check. Its key scheme is not in these sources, so this stand-in refuses every
    ''' key and leaves licenseType as it is.
    ''' </summary>
    Public Function VerifyKey(ByVal key As String, ByRef licenseType As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Reads the latest version number from My.Settings.updateUrl and tells the user whether a
    ''' newer one exists; a quiet check says nothing unless it does.
    ''' </summary>
    Public Sub CheckLatestVer(ByVal quiet As Boolean)
        Dim latest As Version
        Try
            Using web As New Net.WebClient
                latest = New Version(web.DownloadString(My.Settings.updateUrl).Trim)
            End Using
        Catch ex As Exception
            If Not quiet Then MsgBox("Failed to check the latest version, please try again later.", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        If latest > My.Application.Info.Version Then
            If MsgBox("A newer version (" & latest.ToString & ") of PDF to HTML is available." & vbNewLine & vbNewLine & "Do you want to visit the product homepage now?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Shell("explorer ""http://www.convertersoft.example/pdf-to-html/""", AppWinStyle.NormalFocus)
            End If
        ElseIf Not quiet Then
            MsgBox("You are using the latest version of PDF to HTML.", MsgBoxStyle.Information)
        End If
    End Sub
End Module
