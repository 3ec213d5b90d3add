' Stand-in for TSSIFL, the maker's framework library, which cannot be had: only the members
' that the program calls, compiled into the program.
Namespace TSSIFL.Utility
    Public Class General
        ''' <summary>True when text equals one of the values.</summary>
        Public Shared Function InStrings(ByVal text As String, ByVal values() As String) As Boolean
            Return Array.IndexOf(values, text) >= 0
        End Function
    End Class

    Public Class TFile
        ''' <summary>Opens a file or folder with its program, the way Main.vb opens folders and pages.</summary>
        Public Shared Sub ExecFileFolder(ByVal path As String, ByVal style As AppWinStyle)
            Shell("explorer """ & path & """", style)
        End Sub
    End Class
End Namespace

Namespace TSSIFL.UIControl
    ''' <summary>The list the designer places: a plain ListView.</summary>
    Public Class TListView
        Inherits ListView
    End Class
End Namespace
