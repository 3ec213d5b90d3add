Imports System.Drawing
Imports System.IO

Public Class MainTests
    Private ReadOnly w As Main = MainWindow()
    Private ReadOnly dir As String = Folder()

    Public Sub New()
        Run(Sub()
                w.tlv.Items.Clear()
                w.rbSame.Checked = True
            End Sub)
        Opened()
    End Sub

    Private Function Rows() As String()
        Return w.tlv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " | " & i.SubItems(1).Text & " | " & i.SubItems(2).Text).ToArray
    End Function

    <Fact>
    Public Sub StartShowsTrialTitleListAndDesktop()
        Run(Sub()
                Assert.Equal("PDF to HTML (30 Days Trial Version, 18 Day(s) Left)", w.Text)
                Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), w.tbPath.Text)
                Assert.Equal({"PDF File", "Size", "Result"}, w.tlv.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
            End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFilesListOnlyExistingPdfsOnce()
        File.WriteAllBytes(dir & "/a.PDF", New Byte(1535) {})
        MakePdf(dir & "/b.pdf", "b")
        File.WriteAllText(dir & "/c.txt", "c")
        Dim messages = Run(Sub() Drop(dir & "/a.PDF", dir & "/c.txt", dir & "/gone.pdf", dir & "/b.pdf", dir & "/a.PDF"), "OK")
        Assert.Equal({"'" & dir & "/a.PDF' already exists, it will be skipped."}, messages)
        Run(Sub()
                Assert.Equal({dir & "/a.PDF | 2 KB | Ready to Convert", dir & "/b.pdf | 1 KB | Ready to Convert"}, Rows)
                Assert.True(w.tlv.Items(0).Selected)
                Assert.True(w.bOpenPDF.Visible)
                Assert.False(w.bOpenResult.Visible)
            End Sub)
    End Sub
End Class
