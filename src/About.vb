''' <summary>
''' Fills lInfo with the product name and assembly version on load.
''' </summary>
Public Class About
    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lInfo.Text = "PDF to HTML" & vbNewLine & "Version " & My.Application.Info.Version.ToString
    End Sub
End Class
